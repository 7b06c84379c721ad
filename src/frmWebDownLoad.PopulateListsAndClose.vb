Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

#Region "Upgrade Support"

    ''' <summary>
    ''' Runs at setup to clamp the window to the primary screen, build the per-store control lists,
    ''' fill the date-picker lists, attach handlers and apply resize settings, in that order. Any
    ''' runtime error jumps to Err_Renamed.
    ''' </summary>
    Private Sub PopulateListOfs()
        On Error GoTo Err_Renamed
        ' Shrinks only, never grows. For example, a width of 1400 on a 1366-pixel-wide screen
        ' becomes 1366, while a width of 1000 is left alone. Height is clamped the same way on the
        ' next line.
        If Me.Width > Screen.PrimaryScreen.Bounds.Width Then Me.Width = Screen.PrimaryScreen.Bounds.Width
        If Me.Height > Screen.PrimaryScreen.Bounds.Height Then Me.Height = Screen.PrimaryScreen.Bounds.Height
        ' Recorded after the clamping, so LastSize holds the size the window actually has.
        LastSize = Me.Size

        ' Every call has the same shape: the store-0 control of a set, the list to fill,
        ' aaaBase.MaxNoOfStores, this form, and the same three flags. A new per-store set is added
        ' by copying one of these lines.
        CommonM.MakeCtlArray(_chkValidateOrderNoRange_0, chkValidateOrderNoRange, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_chkSQLFileOK_0, chkSQLFileOK, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_chkSQLFileErr_0, chkSQLFIleErr, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_chkSQLTransErr_0, chkSQLTransErr, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_chkSQLTransOK_0, chkSQLTransOK, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_chkStoreInActive_0, chkStoreInActive, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_chkStoreLoginActive_0, chkStoreLoginActive, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_chkLastDateIsGMT_0, chkLastDateIsGMT, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_chkOrderFlagIgnore_0, chkOrderFlagIgnore, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_fraOrderFilter_0, fraOrderFilter, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_fraStoreLogin_0, fraStoreLogin, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_fraTransIDs_0, fraTransIDs, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_lblLastOrder_0, lblLastOrder, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_optDateRange_0, optDateRange, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_optDownloadItemsOnly_0, optDownloadItemsOnly, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_optIDRange_0, optIDRange, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_optLastID_0, optLastID, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_txtLimitRecords_0, txtLimitRecords, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_txtTrnsOKSQLStringFFN_0, txtTrnsOKSQLStringFFN, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_txtTrnsNoPrefix_0, txtTrnsNoPrefix, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_txtTrnsErrQLStringFFN_0, txtTrnsErrQLStringFFN, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_txtToOrderID_0, txtToOrderID, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_txtToOrder_0, txtToOrder, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_txtStoreLoginTabsUser2Pwd_0, txtStoreLoginTabsUser2Pwd, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_txtStoreLoginTabs_0, txtStoreLoginTabs, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_txtResetSQLFile_0, txtResetSQLFile, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_txtLastOrderID_0, txtLastOrderID, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_txtLastOrder_0, txtLastOrder, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_txtFromOrder_0, txtFromOrder, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_txtFromOrderID_0, txtFromOrderID, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_txtFileOKSQLStringFFN_0, txtFileOKSQLStringFFN, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_txtFileERRSQLStringFFN_0, txtFileERRSQLStringFFN, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_optOrderRange_0, optOrderRange, aaaBase.MaxNoOfStores, Me, False, False, True)

        CommonM.MakeCtlArray(_optNotSet_0, optNotSet, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_optNoParms_0, optNoParms, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_optLastOrderDate_0, optLastOrderDate, aaaBase.MaxNoOfStores, Me, False, False, True)
        CommonM.MakeCtlArray(_optLastOrder_0, optLastOrder, aaaBase.MaxNoOfStores, Me, False, False, True)

        ' The date-picker lists are filled only after every MakeCtlArray call. AddHandlers and
        ' CommonM.DoSetResize follow, in that order.
        LoadDTPFromListOF()
        AddHandlers()
        CommonM.DoSetResize(Me)


        ' Keeps the normal path from falling into the error handler below.
        Exit Sub
Err_Renamed:
        ' Stores the error number and description in CommonM's shared fields and builds the log
        ' message from them.
        CommonM.Ern = Err.Number : CommonM.Erd = Err.Description : CommonM.Msg = "Main Populate List OFs Err=" & CommonM.Ern & " " & CommonM.Erd
        ' In testing mode, Stop breaks into the debugger and Resume retries the statement that
        ' failed.
        If CommonM.MyTesting Then
            Stop
            Resume
        End If
        ' Outside testing, the error is logged through fnDebug. Resume Next then carries on with
        ' the statement after the one that failed, so one failing call does not stop the rest of
        ' the setup.
        CommonM.fnDebug(CommonM.Msg, 5, False, True, True, False, False, 100000, 10000000L)
        Resume Next
        AddHandlers()
    End Sub
    ''' <summary>
    ''' Only delegates, so all setup work is in PopulateListOfs.
    ''' </summary>
    Private Sub DesignerExtensions()
        ' Populate Listofs
        PopulateListOfs()
    End Sub


#End Region

    ''' <summary>
    ''' Unlike the other per-store sets, each date-picker list is built by hand with exactly six
    ''' entries, indexes 0 to 5. Index i is the picker for store i in all four lists.
    ''' </summary>
    Private Sub LoadDTPFromListOF()
        ' A new list replaces any earlier one, so calling this again does not double the entries.
        dtpFrom = New List(Of DateTimePicker)
        dtpFrom.Add(_dtpFrom_0)
        dtpFrom.Add(_dtpFrom_1)
        dtpFrom.Add(_dtpFrom_2)
        dtpFrom.Add(_dtpFrom_3)
        dtpFrom.Add(_dtpFrom_4)
        dtpFrom.Add(_dtpFrom_5)

        dtpTo = New List(Of DateTimePicker)
        dtpTo.Add(_dtpTo_0)
        dtpTo.Add(_dtpTo_1)
        dtpTo.Add(_dtpTo_2)
        dtpTo.Add(_dtpTo_3)
        dtpTo.Add(_dtpTo_4)
        dtpTo.Add(_dtpTo_5)


        dtpFromLast = New List(Of DateTimePicker)
        dtpFromLast.Add(_dtpFromLast_0)
        dtpFromLast.Add(_dtpFromLast_1)
        dtpFromLast.Add(_dtpFromLast_2)
        dtpFromLast.Add(_dtpFromLast_3)
        dtpFromLast.Add(_dtpFromLast_4)
        dtpFromLast.Add(_dtpFromLast_5)

        dtpFromLastTime = New List(Of DateTimePicker)
        dtpFromLastTime.Add(_dtpFromLastTime_0)
        dtpFromLastTime.Add(_dtpFromLastTime_1)
        dtpFromLastTime.Add(_dtpFromLastTime_2)
        dtpFromLastTime.Add(_dtpFromLastTime_3)
        dtpFromLastTime.Add(_dtpFromLastTime_4)
        dtpFromLastTime.Add(_dtpFromLastTime_5)
    End Sub

    ''' <summary>
    ''' Closes with import. aaaBase.FileToImport is logged and kept, so the downloaded file stays
    ''' queued. The form hides only when aaaBase.bDoingAllDownloads is False, so it stays visible
    ''' while all stores are being downloaded.
    ''' </summary>
    Private Sub cmdClose_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdClose.Click
        CommonM.fnDebug("Web Download Close file=" & aaaBase.FileToImport, 5, False, True, True, False, False, 100000, 10000000L)
        ssTabWebs.Visible = True
        WB.Visible = False
        CopyToMain()
        If Not aaaBase.bDoingAllDownloads Then Me.Hide()
    End Sub

    ''' <summary>
    ''' CopyToMain runs first, so prefixes and last orders reach the main window even though
    ''' FileToImport is then cleared and nothing is imported. Unlike cmdClose, this always hides the
    ''' form.
    ''' </summary>
    Private Sub cmdCloseNoImport_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdCloseNoImport.Click
        CopyToMain()
        aaaBase.FileToImport = ""
        CommonM.fnDebug("Web Download Close no import", 5, False, True, True, False, False, 100000, 10000000L)
        ssTabWebs.Visible = True
        WB.Visible = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Overwrites, for every store, the main window's order-number prefix and last-order label with
    ''' the values on this form.
    ''' </summary>
    Public Sub CopyToMain()
        Dim s As String
        With frmMain
            ' The loop bound comes from frmMain's list. If the main window has six prefix boxes,
            ' indexes 0 to 5 are read here, so this form's txtTrnsNoPrefix and lblLastOrder lists
            ' must have at least that many entries.
            For i As Int16 = 0 To frmMain.txtTrnsNoPrefix.Count - 1
                .txtTrnsNoPrefix(i).Text = txtTrnsNoPrefix(i).Text
                s = frmMain.lblLastOrder(i).Text
                .lblLastOrder(i).Text = lblLastOrder(i).Text
            Next i
        End With
    End Sub

End Class
