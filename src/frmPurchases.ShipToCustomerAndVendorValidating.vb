Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmPurchases
    Inherits System.Windows.Forms.Form

    Private Sub chkPOShipToCustomer_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkPOShipToCustomer.CheckStateChanged
        ' This static flag keeps its value between calls and is shared by every index, so while
        ' one entry is being handled, events from all entries are ignored.
        Static InCheckPOShipToCustomerCheckStateChanged As Boolean

        Dim Index As Short = chkPOShipToCustomer.GetIndex(eventSender)
        ' Nothing is tested or changed until MainComplete is True.
        If Not MainComplete Then Exit Sub
        If InCheckPOShipToCustomerCheckStateChanged Then Exit Sub

        ' Setting CheckState below raises this event again; the flag makes that nested call return
        ' at once instead of showing the warning twice.
        InCheckPOShipToCustomerCheckStateChanged = True
        If optPOAs1PerVendorPerDownload(Index).Checked And chkPOShipToCustomer(Index).Checked Then
            Msg = "1 PO per download is mutually exclusive with PO Ship To Customer "
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            ' Clearing the box undoes the ship-to choice and leaves the download option as the
            ' user set it.
            chkPOShipToCustomer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
            chkPOShipToCustomer(Index).Focus()

        ElseIf chkPOShipToCustomer(Index).Checked Then
            ' A ship-to entry with no conflict is moved to one PO per vendor per order.
            optPOAs1PerVendPerOrd(Index).Checked = True
            optPOAs1PerVendPerOrd(Index).Focus()
        End If
        InCheckPOShipToCustomerCheckStateChanged = False
    End Sub


    Private Sub chkPOShipToCustomer_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles chkPOShipToCustomer.Validating
        Static InchkPOShipToCustomerValidating As Boolean
        ' Starting from the incoming value keeps a cancel set earlier when no conflict is found
        ' here.
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Index As Short = chkPOShipToCustomer.GetIndex(eventSender)
        ' These early exits leave eventArgs.Cancel as it arrived.
        If Not MainComplete Then Exit Sub
        If InchkPOShipToCustomerValidating Then Exit Sub

        InchkPOShipToCustomerValidating = True
        If optPOAs1PerVendorPerDownload(Index).Checked And chkPOShipToCustomer(Index).Checked Then
            Msg = "1 PO per download is mutually exclusive with PO Ship To Customer "
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            ' A cancelled Validating event keeps focus on this check box until the conflict is
            ' resolved.
            Cancel = True
        End If
        InchkPOShipToCustomerValidating = False
        eventArgs.Cancel = Cancel

    End Sub

    ''' <summary>
    ''' This runs the same test from the option button's side, so the conflict is caught whichever
    ''' control loses focus.
    ''' </summary>
    Private Sub optPOAs1PerVendorPerDownload_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles optPOAs1PerVendorPerDownload.Validating
        Static InoptPOAs1PerVendorPerDownloadValidating As Boolean
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Index As Short = optPOAs1PerVendorPerDownload.GetIndex(eventSender)
        If Not MainComplete Then Exit Sub
        If InoptPOAs1PerVendorPerDownloadValidating Then Exit Sub

        InoptPOAs1PerVendorPerDownloadValidating = True
        If optPOAs1PerVendorPerDownload(Index).Checked And chkPOShipToCustomer(Index).Checked Then
            Msg = "1 PO per download is mutually exclusive with PO Ship To Customer "
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            Cancel = True
        End If
        InoptPOAs1PerVendorPerDownloadValidating = False
        eventArgs.Cancel = Cancel

    End Sub

End Class
