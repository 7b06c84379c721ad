Imports Interop.qbposfc4

Partial Module QBPOSCommon
    ''' <summary>
    ''' The program's own sales receipt kinds, held in UseSalesReceiptType beside the SDK's
    ''' ENSalesReceiptType values. They are negative and differ from PaymentTypeCon (-888) and
    ''' WriteOffTypeCon (-994), so no SDK value or other kind can be taken for them.
    ''' </summary>
    Public Const enQBPOSSalesOrder As ENSalesReceiptType = CType(-901, ENSalesReceiptType)
    Public Const enSalesReceiptAsSalesOrder As ENSalesReceiptType = CType(-902, ENSalesReceiptType)
    Public Const enAmazonSettlement2 As ENSalesReceiptType = CType(-903, ENSalesReceiptType)
    Public Const enItemizedAmazonSettlement2 As ENSalesReceiptType = CType(-904, ENSalesReceiptType)

    ''' <summary>
    ''' Called before the company record is read. The receipt kinds above are constants, so
    ''' there is nothing left to set up at run time.
    ''' </summary>
    Public Sub InitEnumsM()
    End Sub

    ''' <summary>
    ''' True for a UPC/EAN code: 8, 12, 13 or 14 digits whose last digit is the GS1 check digit
    ''' of the others (weights 3 and 1 from the right). "036000291452" passes; "036000291453"
    ''' fails and pOutReason says why.
    ''' </summary>
    Public Function isUPCValid(ByVal pUPC As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim lSum As Integer = 0, i As Integer, lDigit As Integer
        pOutReason = ""
        pUPC = Trim(pUPC)
        If Not System.Text.RegularExpressions.Regex.IsMatch(pUPC, "^(\d{8}|\d{12,14})$") Then
            pOutReason = "UPC must be 8, 12, 13 or 14 digits: " & pUPC
            Return False
        End If
        For i = Len(pUPC) - 1 To 1 Step -1
            lDigit = AscW(pUPC(i - 1)) - AscW("0"c)
            lSum += If((Len(pUPC) - i) Mod 2 = 1, lDigit * 3, lDigit)
        Next
        If (10 - lSum Mod 10) Mod 10 <> AscW(pUPC(Len(pUPC) - 1)) - AscW("0"c) Then
            pOutReason = "UPC check digit is wrong: " & pUPC
            Return False
        End If
        Return True
    End Function
End Module
