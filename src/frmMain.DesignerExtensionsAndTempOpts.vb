Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports System.Web
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Net.Http.Headers
Imports System.Windows.Forms.ListBox
Imports Microsoft.Win32
Imports Interop.qbposfc4

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the lists before calling MakeCtlsSame, which receives pOutReason ByRef so that any
    ''' reason it sets reaches the caller.
    ''' </summary>
    Private Sub DesignerExtensions(
        Optional ByRef pOutReason As String = ""
    )

        PopulateListOfs()


        If Not MakeCtlsSame(pOutReason) Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Clears the shared aaaBase transaction fields, then copies each selection to its Temp control
    ''' and records the matching tender type and transaction. It returns False only when the special
    ''' process fails, and True otherwise, even when no transaction is selected.
    ''' </summary>
    Public Function SetUpOptTempFromOpts() As Boolean

        CommonM.WhereAT = "Set Up Opt Temp From Opts Type Enter "

        ' When no transaction option is checked, none of the branches below runs, so this leaves
        ' optTempDynamic as the last Temp option this method checks.
        optTempDynamic.Checked = True

        aaaBase.DoingTrns = ""
        ' -3 marks "not chosen yet", and it stays that way unless a branch below assigns 1, 2, 3
        ' or 4.
        aaaBase.DoingTrnsNdx = -3 'dummy start
        aaaBase.DoingTrnsFull = ""
        aaaBase.DoingTrnsFormChar = ""

        ' The special process hook runs only when SpecialProcess is non-empty. If it fails, the
        ' method returns before any control or tender value is copied, so the reset values above
        ' are what remain.
        If aaaBase.SpecialProcess <> "" Then
            If Not aaaBase.FormSettings.DoSpecialProcessB4SetUpOpts() Then
                Return False
            End If
        End If

        cboTempSOStatus.Text = cboSOStatus.Text

        ' The first checked tender option wins. If none is checked, UseTenderType keeps whatever
        ' value it had before this call.
        If optTenderAccnt.Checked Then
            optTempTenderAccnt.Checked = True
            aaaBase.UseTenderType = ENTenderType.qbposFCOtherTender
        ElseIf optTenderCash.Checked Then
            optTempTenderCash.Checked = True
            aaaBase.UseTenderType = ENTenderType.qbposFCCash
        ElseIf optTenderCreditCard.Checked Then
            optTempTenderCreditCard.Checked = True
            aaaBase.UseTenderType = ENTenderType.qbposFCCreditCard
        ElseIf optTenderCheck.Checked Then
            optTempTenderCheck.Checked = True
            aaaBase.UseTenderType = ENTenderType.qbposFCCheck
        End If


        ' Both sales receipt options give index 1 and "SalesReceipt", and they differ only in the
        ' form character: "i" for this one and "r" for the plain receipt.
        If optSalesReceiptIfPaid.Checked Then

            aaaBase.DoingTrnsNdx = 1

            optTempSalesReceiptIfPaid.Checked = True
            aaaBase.DoingTrns = "SalesReceipt"
            aaaBase.DoingTrnsFull = "Sales Receipt"
            aaaBase.DoingTrnsFormChar = "i"

        ElseIf optSalesReceipt.Checked Then

            aaaBase.DoingTrnsNdx = 1
            optTempSalesReceipt.Checked = True
            aaaBase.DoingTrns = "SalesReceipt"
            aaaBase.DoingTrnsFull = "Sales Receipt"
            aaaBase.DoingTrnsFormChar = "r"

        ElseIf optEstimate.Checked Then

            ' DoingTrnsFormChar is not assigned for estimates, so it keeps the empty value set by
            ' the reset above.
            aaaBase.DoingTrnsNdx = 3

            optTempEstimate.Checked = True
            aaaBase.DoingTrnsFull = "Estimate"
            aaaBase.DoingTrns = "Estimate" ' value just to make it get into the process

        ElseIf optSalesOrder.Checked Then

            aaaBase.DoingTrnsNdx = 2
            optTempSalesOrder.Checked = True
            aaaBase.DoingTrns = "SalesOrder"
            aaaBase.DoingTrnsFull = "Sales Order"
            aaaBase.DoingTrnsFormChar = "s"

        ElseIf optPurchaseOrder.Checked Then

            ' Purchase orders use index 4 and set the form character to empty explicitly.
            aaaBase.DoingTrnsNdx = 4
            optTempPurchaseOrder.Checked = True
            aaaBase.DoingTrns = "PurchaseOrder"
            aaaBase.DoingTrnsFull = "Purchase Order"
            aaaBase.DoingTrnsFormChar = ""

        Else
            ' With nothing selected, DoingTrns stays empty and the index stays -3. After the
            ' message is handled, execution carries on to the deposit copy and the True return.
            CommonM.Msg = "Transaction not selected "
            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "INFO" & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, True, False, True, vbOK, True, Nothing)
        End If

        ' The deposit flag is copied whatever transaction type was chosen, including when none
        ' was.
        chkTempSalesOrderDeposit.Checked = chkSalesOrderDeposit.Checked

        Return True

    End Function

End Class
