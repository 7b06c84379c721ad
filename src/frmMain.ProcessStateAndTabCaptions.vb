Imports Interop.qbposfc4

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields of the current row that ProcessIt compares with the next row (the n... ones, read
    ''' from nxtFlds) to find where one order ends: order ID, document number, date and names.
    ''' </summary>
    Dim tName As String = "", tFirNm As String = "", tLstNm As String = "", tUseName As String = ""
    Dim nName As String = "", nFirNm As String = "", nLstNm As String = "", nUseName As String = ""
    Dim tOrderID As String = "", nOrderID As String = "", nDocNumRaw As String = ""
    Dim tTrnDateRaw As String = "", nTrnDateRaw As String = ""
    ''' <summary>
    ''' The record last taken, and the customer of the last order, so that the next record of the
    ''' same customer skips the customer lookup.
    ''' </summary>
    Dim SaveRec As String = "", SaveCust As String = ""
    Dim SaveType As String = ""
    Dim TypeCnt As Short
    ''' <summary>
    ''' Set once the current order has been checked for a duplicate in QBPOS.
    ''' </summary>
    Dim DupOrderChecked As Boolean
    ''' <summary>
    ''' Set after one template mismatch was reported, so the template is dropped for later records.
    ''' </summary>
    Dim ProcessItTemplatErr As Boolean
    Dim bDoQBOETax As Boolean
    ''' <summary>
    ''' Memo put on the lines of the current transaction.
    ''' </summary>
    Dim sMemo As String = ""
    ''' <summary>
    ''' Amount of the current line as text and number, worked out by GetPrices; LineAmtStrSave
    ''' keeps the text before a component item zeroes it.
    ''' </summary>
    Dim LineAmtStr As String = "", LineAmtDbl As Double, LineAmtStrSave As String = ""
    Dim PaymentAmtStr As String = ""
    ''' <summary>
    ''' Charge amounts of the current line (sLine...) and of the order (sHandlingAmt,
    ''' sDonationsAmt, in the order's currency), as text.
    ''' </summary>
    Dim sLineShipAmt As String = "", sLineShipExtra As String = "", sLineShipByOrderSize As String = ""
    Dim sLineHandlingAmt As String = "", sLineOtherAmt As String = "", sLineAnotherAmt As String = ""
    Dim sLineFeesTotalAmt As String = ""
    Dim sHandlingAmt As String = "", sDonationsAmt As String = ""
    Dim dTotalFeesForJE As Double
    ''' <summary>
    ''' Data extension types of the transaction (TheTDet) and of its lines (TheLDet).
    ''' </summary>
    Dim TheTDet As ENListDataExtType, TheLDet As ENListDataExtType
    ''' <summary>
    ''' The window caption and the online-edition box as they were at start-up.
    ''' </summary>
    Dim CaptionOrig As String = ""
    Dim OriginalchkOnlineEdition As CheckState
    Dim OnErrorGotoLabel As String = ""

    ''' <summary>
    ''' Captions each store's tab (at TabWebEn plus the store index) with the store's name from
    ''' cboStoreCurrent: the second part of a dotted name of three or more parts ("1.Main.com"
    ''' gives "Main"), else the whole name. pStoreNdx names one store; a negative one means all.
    ''' Tabs that are not store tabs are left alone.
    ''' </summary>
    Public Function DoTabCaptions(Optional ByVal pStoreNdx As Short = -3) As Boolean
        Dim j As Integer, lLast As Integer = cboStoreCurrent.Items.Count - 1
        Dim lName As String, lParts() As String

        For j = If(pStoreNdx < 0, 0, pStoreNdx) To If(pStoreNdx < 0, lLast, Math.Min(pStoreNdx, lLast))
            If j + TabWebEn >= SSTab1.TabPages.Count Then Exit For
            If Not SSTab1.TabPages(j + TabWebEn).Name.StartsWith("TabStore") Then Continue For
            lName = cboStoreCurrent.Items(j).ToString
            lParts = Split(lName, ".")
            If UBound(lParts) > 1 Then lName = lParts(1)
            SSTab1.TabPages(j + TabWebEn).Text = lName
        Next
        Return True
    End Function
End Class
