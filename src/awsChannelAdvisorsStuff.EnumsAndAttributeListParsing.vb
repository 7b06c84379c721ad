Imports System.Text.RegularExpressions

Partial Module awsChannelAdvisorsStuff
    ''' <summary>
    ''' Reason codes of the Channel Advisor calls. The negative ones stand where a store index is
    ''' expected and mean "no store given", so the called routine falls back to ThisStoreNdx;
    ''' IndexIsOutOfBound is VB's "Subscript out of range" error number.
    ''' </summary>
    Public Enum ErrReason
        IndexIsOutOfBound = 9
        NoPswUId = -2
        NoAuthCode = -3
        CADoError = -5
    End Enum

    ''' <summary>
    ''' XMLHTTP.readyState values: not yet opened, and the whole reply received.
    ''' </summary>
    Public Enum xmlReadyState
        UNINITIALIZED = 0
        COMPLETED = 4
    End Enum

    ''' <summary>
    ''' A store index that was not given; the housekeepers then use ThisStoreNdx.
    ''' </summary>
    Public Const UNDEFNDX As Short = -4
    ''' <summary>
    ''' Order status value that asks Channel Advisor to leave a status as it is.
    ''' </summary>
    Public Const CAOrderStatusNoChange As String = "NoChange"
    ''' <summary>
    ''' Err.Number when no error occurred.
    ''' </summary>
    Public Const LNOERROR As Integer = 0
    ''' <summary>
    ''' Marker that stands for a line break in a reply being scanned.
    ''' </summary>
    Public Const FPK As String = "¶"
    ''' <summary>
    ''' Separator between date and time in Channel Advisor's date-times, "2000-01-01T00:00:00".
    ''' </summary>
    Public Const CADateTimeSep As String = "T"
    ''' <summary>
    ''' Debug level of the Channel Advisor export-state trace.
    ''' </summary>
    Public Const debug__Level2 As Short = 2

    ''' <summary>
    ''' Reads the pTag blocks (Name and Value) of a GetInventoryItemAttributeList reply. Returns
    ''' the values of pNamesAR in that order ("" for a name the reply lacks). With pStore, the
    ''' SKU's attributes also go into pOutAllAR(ThisStoreNdx, row) as "Name" TAB "Value" entries
    ''' each ending in CAAttrSepCon, at the row pOutNdxAR(ThisStoreNdx), which then moves on by
    ''' one; pAllAttributes keeps every attribute there, otherwise only those in pNamesAR.
    ''' pIgnoreCase compares names without regard to case.
    ''' </summary>
    Public Function CAParseAttributeList(ByVal pXML As String, ByRef pOutAllAR(,) As String, ByRef pOutNdxAR() As Integer,
                                         ByVal pAllAttributes As Boolean, ByVal pNamesAR() As String,
                                         ByVal pIgnoreCase As Boolean, ByVal pStore As Boolean,
                                         Optional ByVal pTag As String = "AttributeInfo",
                                         Optional ByRef pOutReason As String = "") As String()
        Dim lValues(UBound(pNamesAR)) As String
        Dim lEntry As String = ""
        Dim lName As String, lValue As String
        Dim lRow As Integer, i As Integer
        Dim lCmp As StringComparison = If(pIgnoreCase, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal)
        Dim lBlock As String = "<(?:\w+:)?" & pTag & ">(.*?)</(?:\w+:)?" & pTag & ">"

        pOutReason = ""
        For i = 0 To UBound(lValues)
            lValues(i) = ""
        Next
        For Each lMatch As Match In Regex.Matches(pXML, lBlock, RegexOptions.Singleline)
            lName = Regex.Match(lMatch.Groups(1).Value, "<(?:\w+:)?Name>(.*?)</", RegexOptions.Singleline).Groups(1).Value
            lValue = Regex.Match(lMatch.Groups(1).Value, "<(?:\w+:)?Value>(.*?)</", RegexOptions.Singleline).Groups(1).Value
            i = Array.FindIndex(pNamesAR, Function(n) String.Equals(n, lName, lCmp))
            If i > -1 Then lValues(i) = lValue
            If pAllAttributes OrElse i > -1 Then lEntry &= lName & vbTab & lValue & CAAttrSepCon
        Next
        If pStore Then
            lRow = pOutNdxAR(ThisStoreNdx)
            If lRow >= pOutAllAR.GetLength(1) Then ReDim Preserve pOutAllAR(pOutAllAR.GetUpperBound(0), lRow + 200)
            pOutAllAR(ThisStoreNdx, lRow) = lEntry
            pOutNdxAR(ThisStoreNdx) = lRow + 1
        End If
        Return lValues
    End Function
End Module
