Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "202" while the site asked for a login (WebRCLogin) on the last download, else "".
    ''' </summary>
    Private EntryErrorStrg As String = ""
    ''' <summary>
    ''' Result of the last EIS item parse.
    ''' </summary>
    Private rVal As Boolean

    ''' <summary>
    ''' True means idle: default cursor and the download, import, reset, save and close buttons
    ''' enabled. False shows the wait cursor and disables them, so a second run cannot start while
    ''' one is busy; Stop Download stays enabled.
    ''' </summary>
    Public Sub SetCtls(Optional ByVal pTF As Boolean = True)
        If pTF Then
            Cursor.Current = Cursors.Default
        Else
            Cursor.Current = Cursors.WaitCursor
        End If
        cmdGo.Enabled = pTF
        cmdGoAndImport.Enabled = pTF
        cmdDataBaseReset.Enabled = pTF
        cmdSaveSettings.Enabled = pTF
        cmdClose.Enabled = pTF
        cmdCloseNoImport.Enabled = pTF
        cmdQuit.Enabled = pTF
    End Sub

    ''' <summary>
    ''' Refreshes every store's order-filter boxes so that only those of its chosen option can be
    ''' typed in.
    ''' </summary>
    Public Sub DoEnableReset()
        For i As Integer = 0 To optNotSet.Count - 1
            EnableStoreFilter(i)
        Next
    End Sub

    ''' <summary>
    ''' Last order: txtLastOrder; last ID: txtLastOrderID; order range: from/to order; ID range:
    ''' from/to ID; date range: from/to dates; last order date: its date and time.
    ''' </summary>
    Private Sub EnableStoreFilter(ByVal pNdx As Integer)
        If pNdx < 0 Then Exit Sub
        EnableAt(txtLastOrder, pNdx, optLastOrder)
        EnableAt(txtLastOrderID, pNdx, optLastID)
        EnableAt(txtFromOrder, pNdx, optOrderRange)
        EnableAt(txtToOrder, pNdx, optOrderRange)
        EnableAt(txtFromOrderID, pNdx, optIDRange)
        EnableAt(txtToOrderID, pNdx, optIDRange)
        EnableAt(dtpFrom, pNdx, optDateRange)
        EnableAt(dtpTo, pNdx, optDateRange)
        EnableAt(dtpFromLast, pNdx, optLastOrderDate)
        EnableAt(dtpFromLastTime, pNdx, optLastOrderDate)
    End Sub

    Private Sub EnableAt(ByVal pCtls As IList, ByVal pNdx As Integer, ByVal pOpts As List(Of RadioButton))
        If pNdx < pCtls.Count AndAlso pNdx < pOpts.Count Then CType(pCtls(pNdx), Control).Enabled = pOpts(pNdx).Checked
    End Sub

    Private Sub optLastOrderDate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        EnableStoreFilter(GetCTLIndex(sender))
    End Sub
    Private Sub optOrderRange_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        EnableStoreFilter(GetCTLIndex(sender))
    End Sub
    Private Sub optLastOrder_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        EnableStoreFilter(GetCTLIndex(sender))
    End Sub
    Private Sub optLastID_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        EnableStoreFilter(GetCTLIndex(sender))
    End Sub
    Private Sub optIDRange_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        EnableStoreFilter(GetCTLIndex(sender))
    End Sub
    Private Sub optDateRange_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        EnableStoreFilter(GetCTLIndex(sender))
    End Sub

    ''' <summary>
    ''' The transaction-OK SQL file is only used while its box is checked.
    ''' </summary>
    Private Sub chkSQLTransOK_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Short = GetCTLIndex(sender)
        If i > -1 AndAlso i < txtTrnsOKSQLStringFFN.Count Then txtTrnsOKSQLStringFFN(i).Enabled = chkSQLTransOK(i).Checked
    End Sub

    ''' <summary>
    ''' Keeps the main window's prefix box of the same store in step; CopyToMain does the same for
    ''' all stores when the form closes.
    ''' </summary>
    Private Sub txtTrnsNoPrefix_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Short = GetCTLIndex(sender)
        If WDIgnoreEvents OrElse i < 0 OrElse i >= frmMain.txtTrnsNoPrefix.Count Then Exit Sub
        frmMain.txtTrnsNoPrefix(i).Text = txtTrnsNoPrefix(i).Text
    End Sub

    ''' <summary>
    ''' The last and from order numbers are trimmed; the store's range is checked by CommonValidate
    ''' when Go runs (or the form is clicked), so the To box can still be typed after the From box.
    ''' </summary>
    Private Sub txtLastOrder_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If WDIgnoreEvents Then Exit Sub
        sender.Text = Trim(sender.Text)
    End Sub
    Private Sub txtFromOrder_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If WDIgnoreEvents Then Exit Sub
        sender.Text = Trim(sender.Text)
    End Sub

    Private Sub txtLimitRecords_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        sender.Text = Trim(sender.Text)
    End Sub

    ''' <summary>
    ''' The login tab counts are read with Val, so only a number (or nothing) is taken.
    ''' </summary>
    Private Sub txtStoreLoginTabs_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        e.Cancel = Not TabCountOK(sender)
    End Sub
    Private Sub txtStoreLoginTabsUser2Pwd_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        e.Cancel = Not TabCountOK(sender)
    End Sub

    Private Function TabCountOK(ByVal pTxt As TextBox) As Boolean
        pTxt.Text = Trim(pTxt.Text)
        If pTxt.Text = "" OrElse IsNumeric(pTxt.Text) Then Return True
        MyMsgBox("The number of tabs must be a number: " & pTxt.Text)
        Return False
    End Function

    ''' <summary>
    ''' The SQL file names are trimmed; a name without a folder is looked for in SQLPath, as
    ''' GetResetSQLRecords and GetSQLRecordsOther do, and a missing file is shown in lblMsg.
    ''' </summary>
    Private Sub txtResetSQLFile_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        SQLFileCheck(sender)
    End Sub
    Private Sub txtTrnsOKSQLStringFFN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        SQLFileCheck(sender)
    End Sub

    Private Sub SQLFileCheck(ByVal pTxt As TextBox)
        Dim lFFn As String
        pTxt.Text = Trim(pTxt.Text)
        If pTxt.Text = "" Then Exit Sub
        lFFn = pTxt.Text
        If InStr(lFFn, "\") = 0 Then lFFn = SQLPath & lFFn
        If Not My.Computer.FileSystem.FileExists(lFFn) Then lblMsg.Text = "SQL file not found " & lFFn
    End Sub
End Class
