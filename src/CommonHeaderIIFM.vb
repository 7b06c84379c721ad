Option Strict Off
Option Explicit On

''' <summary>
''' Column map for the IIF cache files that QBCache reads: tab-separated rows, where a row whose
''' first field starts with "!" (for example "!INVITEM", "!CUST", "!CUSTITEMDICT") names the
''' columns of the rows that follow it. Like the pgmF... indexes of CommonHeadingsM, each fXXX
''' index below is a slot number; IIFNamesAR holds the IIF column name of each slot, and
''' sNdxAR/tNdxAR give the column the slot sits in (-1 when the heading lacks it).
''' </summary>
Module CommonHeaderIIFM
    ''' <summary>
    ''' IIF column name per slot, filled by CommonHeaderHouseKeeperIIF. QBCache sizes it (and the
    ''' two index arrays) to NameMax before the housekeeper runs.
    ''' </summary>
    Public IIFNamesAR() As String
    ''' <summary>
    ''' Column of each slot in the current data row: the heading's column, or -1 when the row
    ''' is too short to hold it. Set by DoCommonHdr and narrowed per row by GetDynaNdxAR.
    ''' </summary>
    Public sNdxAR() As Short
    ''' <summary>
    ''' Column of each slot in the last heading row, as DoCommonHdr found it.
    ''' </summary>
    Public tNdxAR() As Short

    Public fNAME As Short
    Public fListID As Short
    Public fINVITEMTYPE As Short
    Public fDESC As Short
    Public fPRICE As Short
    Public fCOST As Short
    Public fPREFVEND As Short
    Public fISPASSEDTHRU As Short
    Public fHIDDEN As Short
    Public fINDEX As Short
    Public fLABEL As Short
    Public fINUSE As Short
    ''' <summary>
    ''' CUSTFLD1 to CUSTFLD15 take consecutive slots, so a loop from fCUSTFLD1 to fCUSTFLD15
    ''' visits all fifteen custom fields.
    ''' </summary>
    Public fCUSTFLD1 As Short
    Public fCUSTFLD15 As Short

    ''' <summary>
    ''' Number of slots named in IIFNamesAR.
    ''' </summary>
    Dim IIFNamesCnt As Short

    ''' <summary>
    ''' Names every slot and clears both index arrays, so no heading is known yet.
    ''' </summary>
    Public Sub CommonHeaderHouseKeeperIIF()
        Dim Ndx As Short = 0
        Dim i As Short

        IIFNamesAR(Ndx) = "NAME" : fNAME = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "LISTID" : fListID = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "INVITEMTYPE" : fINVITEMTYPE = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "DESC" : fDESC = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "PRICE" : fPRICE = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "COST" : fCOST = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "PREFVEND" : fPREFVEND = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "ISPASSEDTHRU" : fISPASSEDTHRU = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "HIDDEN" : fHIDDEN = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "INDEX" : fINDEX = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "LABEL" : fLABEL = Ndx : Ndx += 1
        IIFNamesAR(Ndx) = "INUSE" : fINUSE = Ndx : Ndx += 1
        fCUSTFLD1 = Ndx
        For i = 1 To 15
            IIFNamesAR(Ndx) = "CUSTFLD" & i : Ndx += 1
        Next
        fCUSTFLD15 = Ndx - 1
        IIFNamesCnt = Ndx
        Resetflds()
    End Sub

    ''' <summary>
    ''' Marks every slot as absent (-1) in both index arrays, ahead of a new heading.
    ''' </summary>
    Public Sub Resetflds()
        Dim i As Short
        For i = 0 To UBound(sNdxAR)
            sNdxAR(i) = -1
            tNdxAR(i) = -1
        Next
    End Sub

    ''' <summary>
    ''' Reads the heading row held in CommonM.Flds: column 0 is the row type ("!INVITEM"), the
    ''' other columns are matched without regard to case against the slot names. The first
    ''' column with a slot's name wins. For "!INVITEM NAME LISTID PRICE", fNAME gets column 1 and
    ''' fPRICE column 3.
    ''' </summary>
    Public Sub DoCommonHdr()
        Dim Col As Short, f As Short
        Dim Nm As String

        For Col = 1 To iFlds
            Nm = UCase(Trim(Flds(Col)))
            For f = 0 To IIFNamesCnt - 1
                If IIFNamesAR(f) = Nm AndAlso tNdxAR(f) < 0 Then
                    tNdxAR(f) = Col
                    Exit For
                End If
            Next
        Next
        sNdxAR = CType(tNdxAR.Clone(), Short())
    End Sub

    ''' <summary>
    ''' Fits the heading's map to the data row held in CommonM.Flds, whose last real column is
    ''' iFlds: a slot whose heading column lies past the row's end gets -1, so a short row reads
    ''' those fields as absent rather than as the padding Flds was grown with.
    ''' </summary>
    Public Sub GetDynaNdxAR()
        Dim f As Short
        For f = 0 To UBound(tNdxAR)
            If tNdxAR(f) > iFlds Then
                sNdxAR(f) = -1
            Else
                sNdxAR(f) = tNdxAR(f)
            End If
        Next
    End Sub
End Module
