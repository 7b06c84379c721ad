Imports System.Data.SqlClient
Imports System.Management
Imports System.Web
Imports System.Xml.XPath

Imports WooCommerceNET.WooCommerce.v2

Imports System.Net.Http

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Imports QBPOSXMLRPLib
Imports Microsoft.VisualBasic.ApplicationServices
Imports Microsoft.VisualBasic.CallType
Imports Microsoft.VisualBasic.Logging
Imports Microsoft.VisualBasic.Devices

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Record counter for the current transaction, reset to zero by ClearAllFldsAfterBreak.
    ''' </summary>
    Private TrnsRecCnt As Integer
    Private sTotalFees As String
    ''' <summary>
    ''' Order-number and date bounds for skipping orders; ClearAllFldsAfterBreak empties them
    ''' between transactions.
    ''' </summary>
    Public SkipOrderNoFrom As String
    Public SkipOrderNoTo As String
    Public SkipOrderFromDate As Date
    Public SkipOrderToDate As Date

    ''' <summary>
    ''' Reads the vendor field from the current record, looks it up with GetVendorNdx and, on a
    ''' match, stores the vendor's ListID and name for later use; any failure text comes back
    ''' through pOutReason.
    ''' </summary>
    Private Function ProcessItVendorName(Optional ByRef pOutReason As String = "") As Boolean
        Dim Reason As String = ""

        ' Cleared first so that a non-empty reason afterwards means the vendor check failed, which
        ' is what triggers the error report below.
        pOutReason = ""

        GetFldIfThere(Vendor, pgmFName, False, 0, False, Nothing, True)

        If Vendor = "" Then
            pOutReason = "Vendor Name Blank "
        Else
            ' A negative index means no match, and the "not found" text then replaces any reason
            ' GetVendorNdx put in pOutReason.
            ThisVendorNdx = GetVendorNdx(Vendor, "", "", True, False, True, pOutReason)
            If ThisVendorNdx >= 0 Then
                'do to see what the list id should be
                ThisVendorListID = VendorRet.ListID.GetValue()
                TheName = Vendor
            Else
                pOutReason = "Vendor Name not found " & Vendor
            End If
        End If

        ' The log entry is tab-separated: "ERROR", the current record count, an empty column, then
        ' the reason.
        If pOutReason <> "" Then ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & InCntWorkingOn & vbTab & vbTab & pOutReason _
                , "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        ProcessItVendorName = (pOutReason = "")

        fnDebug("Process It Vendor Name exit " & ProcessItVendorName & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

    End Function

    ''' <summary>
    ''' Resets the per-transaction working fields in this form and in aaaBase so the next order
    ''' starts clean; it always returns True.
    ''' </summary>
    Public Function ClearAllFldsAfterBreak() As Boolean
        TrnsRecCnt = 0
        SkipOrderNoTo = ""
        SkipOrderNoFrom = ""
        ' Assigning Nothing to a Date sets it to Date.MinValue, not to an empty value.
        SkipOrderFromDate = Nothing
        SkipOrderToDate = Nothing

        aaaBase.SkipOrder = ""
        aaaBase.StoreCreditDbl = 0.0#
        aaaBase.ItIsTax = False
        aaaBase.ItIsShipping = False
        aaaBase.ItIsDiscount = False
        aaaBase.ItIsPayment = False
        aaaBase.dTransTaxFromQB = 0.0#
        aaaBase.dTotalTaxSetIn4Line = 0.0#
        aaaBase.sTransTaxFromQB = ""
        aaaBase.ItemLogicalType = ""
        aaaBase.ThisCustomerListID = ""
        aaaBase.ThisCustomerQueriedBol = False
        aaaBase.ThisTxnID = ""
        aaaBase.sTotalDiscount = ""
        sTotalFees = ""

        aaaBase.iAddedLines = 0 ' stored as 1 based

        PurchaseOrderAdd = Nothing

        Doing = "" 'trying 4/2/02
        TheSRFromLookUp = Nothing
        ThisCustomerRet = Nothing
        ClearAllFldsAfterBreak = True
    End Function
    ''' <summary>
    ''' Reallocates the pick arrays, then returns False when CommonM.retB is 2, before any customer
    ''' or skip state is cleared. For a retB outside 0 to 2 it returns False after clearing that
    ''' state. Otherwise it also clears the payment amount and returns True.
    ''' </summary>
    Private Function BreakRtnFailed() As Boolean
        aaaBase.PicksTempNdx = 0
        ' With PicksTempNdx just set to 0, each array is redimensioned to upper bound 100, which
        ' is 101 empty elements; without Preserve the old picks are dropped.
        ReDim aaaBase.PicksQtyThisOrderLngTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.PicksPtrToItemXTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.PicksItemThisOrderTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.PicksVendorOrderTempAR(aaaBase.PicksTempNdx + 100)
        If CommonM.retB = 2 Then
            BreakRtnFailed = False
            Exit Function
        End If
        aaaBase.ThisCustomerListID = ""
        aaaBase.ThisCustomerQueriedBol = False
        aaaBase.SkipName = ""
        aaaBase.SkipSPLs = False
        aaaBase.SkipOrder = ""
        aaaBase.AnyErrsThisTransBol = False
        If CommonM.retB <> 2 AndAlso CommonM.retB <> 0 AndAlso CommonM.retB <> 1 Then

            BreakRtnFailed = False
            Exit Function
        End If
        aaaBase.UsePaymentAmtStr = ""

        BreakRtnFailed = True
    End Function
    ''' <summary>
    ''' Finishes an order that had no picks: it empties the pick and per-line arrays, records the
    ''' order ID as the last one done, and clears the skip and error flags and queued requests.
    ''' </summary>
    Private Sub BreakRtnAfterNoPicks()

        aaaBase.PicksTempNdx = 0
        ReDim aaaBase.PicksQtyThisOrderLngTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.PicksPtrToItemXTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.PicksItemThisOrderTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.PicksVendorOrderTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.CFData1PerLineAR(20)
        aaaBase.CFLine1PerNdx = 0

        aaaBase.sLastOrderID = aaaBase.OrderIDStr 'setting last order ID so wont do this again

        aaaBase.SkipName = ""
        aaaBase.SkipSPLs = False
        aaaBase.SkipOrder = ""
        aaaBase.AnyErrsThisTransBol = False

        UpdateLastFields()
        ' Leaves TransDblsAR with a single element at index 0.
        ReDim TransDblsAR(0)

        aaaBase.ThisCustomerQueriedBol = False
        ' Drops requests already queued in the message set so they are not sent with the next
        ' order.
        RequestMsgSet.ClearRequests()

        aaaBase.iAddedLines = 0 ' stored as 1 based

        Doing = "" 'trying 4/2/02

        UsePaymentAmtStr = ""

    End Sub


End Class
