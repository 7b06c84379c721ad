Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VelmeLor.aaaBase
Imports VelmeLor.ODBCM
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the file dialog used by DoBrowse2; each time it opens, it starts in the folder that
    ''' filXLS currently shows.
    ''' </summary>
    Public CDOpen As System.Windows.Forms.OpenFileDialog
    Public CDSave As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Runs a download for every channel in cboStoreCurrent in turn. It moves the combo's selection
    ''' to each channel so that DoCmdDownload works on that channel, then restores the user's
    ''' selection at the end. It returns True only when the loop finishes. A cart setup failure ends
    ''' the whole run and returns False, with the reason in pOutReason.
    ''' </summary>
    Private Function DoCmdAllDownloads(Optional ByRef pOutReason As String = "") As Boolean
        Dim lstItem As Integer = 0
        Dim i As Integer = 0
        Dim TheStoreNdx As Integer = 0
        Dim IsUsingODBC As Integer = 0
        Dim useNdx As Integer = 0
        Dim X As Integer
        Dim OutFile As String = ""
        Dim StoreEmail As String = ""
        Dim PassWd As String = ""
        Dim bOK As Boolean = False

        On Error GoTo DoCmdAllDownloadsERR
        pOutReason = ""

        fnDebug("Do Cmd All Downloads entered ", 5, False, True, True, False, False, 100000, 10000000)

        ' bDoingAllDownloads stays set for the length of the run and is cleared on the normal and
        ' cancelled exit paths. The button is disabled so the run cannot be started a second time
        ' while it is going.
        bDoingAllDownloads = True
        cmdAllDownloads.Enabled = False
        ' Saves the selection the user had so it can be put back after the loop changes it for
        ' each channel.
        X = cboStoreCurrent.SelectedIndex
        ' ThisStoreNdx is not declared here, so it is the shared store index that other methods,
        ' such as CommonValidate, also index by. It is given back the saved index at the end.
        For ThisStoreNdx = 0 To cboStoreCurrent.Items.Count - 1
            ErrorLogHandling.WriteErr("INFO" & vbTab & "Processing Channel " & ThisStoreNdx, True)

            ' Cart setup runs for every row before any checks, including rows whose store name or
            ' cart is blank. One failure stops the remaining channels as well.
            If Not CartSetup(cboCart(ThisStoreNdx).Text, False, pOutReason) Then
                fnDebug("Do Cmd All Downloads - Cart Setup Failed " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
                GoTo DoCmdAllDownloadsOK
            End If
            If cboStoreCurrent.Items(ThisStoreNdx) <> "" Then
                If cboCart(ThisStoreNdx).Text <> "" Then
                    ' Changing the selection is what points DoCmdDownload at this channel.
                    cboStoreCurrent.SelectedIndex = ThisStoreNdx
                    ' Channels marked inactive on the web download form are only logged and shown
                    ' in lblMsg. Their download is skipped.
                    If frmWebDownLoad.chkStoreInActive(ThisStoreNdx).Checked Then
                        lblMsg.Text = "Interface " & ThisStoreNdx & " ( " & VB6.GetItemString(cboStoreCurrent, ThisStoreNdx) & ") In Action ANDALSO will be skipped"
                        fnDebug("cmd All Downloads " & lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                    Else
                        fnDebug("cmd All Downloads Doing Download for Interface " & VB6.GetItemString(cboStoreCurrent, ThisStoreNdx) & " " & ThisStoreNdx, 5, False, True, True, False, False, 100000, 10000000)
                        If Not DoCmdDownload() Then
                            fnDebug("Do Cmd Downloaded Failed ", 5, False, True, True, False, False, 100000, 10000000)
                            ' retB is a shared dialog result. When it holds Cancel after a failed
                            ' download, the whole run stops with bOK still False. Any other
                            ' failure is logged, and the loop moves on to the next channel.
                            If retB = VB.MsgBoxResult.Cancel Then
                                lblMsg.Text = "Cancelled - Polling stopped (DCAD13146) " & lblMsg.Text
                                GoTo DoCmdAllDownloadsOK
                            End If
                        End If
                    End If
                End If
            End If

            ' The database connection is closed after every channel, even a skipped one, so each
            ' channel starts without an open connection.
            ODBCM.DBClose()
        Next
        ' Pick tickets are written once, after all channels have been processed. They are not
        ' written when the run was cancelled, because that path jumps past this step.
        If FormSettings.optPickDoAfterAllStoreImports.Checked Then
            FormSettings.PickTicketsWrite()
        End If
        bOK = True
DoCmdAllDownloadsOK:
        bDoingAllDownloads = False
        cmdAllDownloads.Enabled = True
        ' Restores the selection saved in X, which moves the dependent screens back to the channel
        ' the user had chosen.
        ThisStoreNdx = X
        cboStoreCurrent.SelectedIndex = X 'back to the real store
        fnDebug("Do cmd All Downloads Exit " & bOK, 5, False, True, True, False, False, 100000, 10000000)

        Return bOK
DoCmdAllDownloadsERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Cmd All Downloads Err=" & CStr(Ern) & " " & Erd
        ' When MyTesting is set, execution breaks into the debugger and Resume retries the failing
        ' statement. Otherwise the error is logged and shown, and the function returns the default
        ' False.
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        lblMsg.Text = Msg
        bDoingAllDownloads = False
        cmdAllDownloads.Enabled = True
        cboStoreCurrent.SelectedIndex = X 'back to the real store
    End Function

    ''' <summary>
    ''' Toggles the shared bStop flag. The first click asks for confirmation and sets it; the next
    ''' click clears it without asking.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click
        ' Because cl is Static, it keeps the button caption from the first time a stop was set.
        ' That caption is written back to the button whenever the stop is removed.
        Static cl As String
        If bStop Then
            MsgBox("Stopped Removed")
            bStop = False
            cmdStop.Text = cl 'was stopped
        Else
            retB = MyMsgBox("Confirm Stop", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
            If retB = MsgBoxResult.No Then Exit Sub
            bStop = True
            If cl = "" Then
                cl = cmdStop.Text
            End If

            fnDebug("main Cmd Stop entered " & bStop, 5, False, True, True, False, False, 100000, 10000000)

        End If
    End Sub

    Public Sub mnuBarCoding_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBarCoding.Click
        frmCustomFlds.ShowDialog()
    End Sub
    ''' <summary>
    ''' The main form is hidden while the modal store editor is open and shown again after it
    ''' closes.
    ''' </summary>
    Public Sub mnuEditStores_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditStores.Click
        Me.Hide()
        frmStoresAdvanced.ShowDialog()
        Me.Show()
    End Sub
	Public Sub mnuPollingControls_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPollingControls.Click
        With frmWebRemote
            ' The polling dialog opens only when its load routine reports success.
            If .Logical_Form_Load() Then
                .ShowDialog()
            End If
        End With
	End Sub
	Public Sub mnuQBFileSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQBFileSettings.Click

	End Sub
	Public Sub mnuAssignWebStore_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAssignWebStore.Click
	End Sub
	Public Sub mnuCustomFields_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCustomFields.Click
        DoCustomFlds()
	End Sub
	Private Sub cmdCustomFlds_Click()
        DoCustomFlds()
	End Sub
	Private Sub fraItems_Click()
		ResetCBOAccnt()
	End Sub
	Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub
    ''' <summary>
    ''' Routes through cmdClose_Click so the menu gets the same confirmation, settings save and
    ''' shutdown as the button.
    ''' </summary>
    Public Sub mnuClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuClose.Click
        cmdClose_Click(cmdClose, New System.EventArgs())
    End Sub
    Public Sub mnuDownload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDownload.Click
        If Not MainComplete Then
            Exit Sub
        End If
        fnDebug("mnu Download Click Entered ", 5, False, True, True, False, False, 100000, 10000000)
        ' Manual downloads are refused while polling is on. cmdDownload_Click repeats this check,
        ' so calling it directly is refused as well.
        If PollingIsOn Then
            Msg = "Pollng in progress.  Manual download not allowed "
            ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "", MsgBoxStyle.Information, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
        Else
            cmdDownload_Click(cmdDownload, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Downloads for the selected channel. If files are selected in filXLS, the user is first
    ''' offered the choice of importing one of them instead.
    ''' </summary>
    Private Sub cmdDownload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDownload.Click
        Dim X, lstItem, TheStoreNdx, n, IsUsingODBC As Short
        Dim TheName, sFName, XFormat, msg2 As String

        If Not MainComplete Then
            Exit Sub
        End If
        fnDebug("cmd Download entered ", 5, False, True, True, False, False, 100000, 10000000)
        If PollingIsOn Then
            Msg = "Pollng is Active.  Manual download not allowed "
            ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "", MsgBoxStyle.Information, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            Exit Sub
        End If
        TheName = ""
        ' Refreshes the item-name lookup length from the current options before any work starts.
        DoItHouseKeeper(TheName)
        ErrorLogHandling.OpenErrLog("OUTPUT", True, True)
        With filXLS
            ' Every selected file gets its own prompt. Yes imports through GoStuff and stops,
            ' Cancel stops, and No goes on to the next selected file. If every answer is No, the
            ' download runs.
            For X = 0 To .Items.Count - 1
                If filXLS.GetSelected(X) = True Then
                    Msg = "A file was selected, did you mean to import that file?  If so Click on Yes, next time use the Import File button. No to bring up Download screen, Cancel to Return"
                    retB = MyMsgBox(Msg, VB.MsgBoxStyle.YesNoCancel, "", Nothing, Nothing, Nothing)
                    If retB = VB.MsgBoxResult.Yes Then
                        GoStuff()
                        GoTo cmdDownloadExit
                    ElseIf retB = VB.MsgBoxResult.Cancel Then
                        X = X
                        GoTo cmdDownloadExit
                    End If
                    X = X
                End If
            Next
        End With
        DoCmdDownload()

cmdDownloadExit:
        ' Controls are re-enabled on every path that gets past the polling check, whether the user
        ' imported, cancelled or downloaded.
        SetCtls(True)
    End Sub
    ''' <summary>
    ''' Downloads only the item list for the selected channel. It sets bDownloadItemsOnly and an
    ''' items map name for DoDownload to see, and resets both once DoDownload returns. The Channel
    ''' Advisor linker also runs it for each interface it links.
    ''' </summary>
    Public Sub cmdDownloadItems_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDownloadItems.Click
        Dim i As Integer
        Dim StoreEmail As String = ""
        Dim lstItem, TheStoreNdx, TheNdx, TheInterfaceNdx As Integer
        Dim TheCurrentStore As String = ""
        Dim TheStoreNames As String = ""
        Dim PassWd As String = ""
        Dim ThePath As String = ""
        Dim StoreDelimiter As String = ""
        Dim sFName As String = ""
        Dim XFormat As String = ""
        Dim msg2 As String = ""
        Dim ImpFileName As String = ""
        Dim lenExt As Integer
        Dim pyStartDate As String = ""
        Dim found As Object
        Dim TheOptionSetting As String = ""
        Dim lenStore As Integer
        Dim DoItImp As Boolean

        fnDebug("Downloading Items ", 5, False, True, True, False, False, 100000, 10000000)

        UseSysFileBol = False
        QBPOSCommon.CustTaxCategory = ""

        ' Both indexes are set to a fixed value before they are resolved from the selected
        ' interface, so stale values from an earlier channel are not carried in.
        ThisStoreNdx = -711
        ThisInterfaceNdx = -711
        txtResumeRecNo.Text = ""

        TheCurrentStore = Trim(cboStoreCurrent.Text)
        If TheCurrentStore = "" Then
            MyMsgBox("Interface not selected (3)", Nothing, "", Nothing, Nothing, Nothing)
            Exit Sub
        End If

        ThisStoreNdx = cboStoreCurrent.SelectedIndex
        ' GetInterfaceNdx resolves the interface index using the store index set on the line
        ' before, so the order of these two assignments matters.
        ThisInterfaceNdx = GetInterfaceNdx("", -3, TheOptionSetting)

        DoStoreTabs()

        bDownloadItemsOnly = True
        ' The cart profile is preferred; the cart combo text for this channel is used only when
        ' the profile is empty.
        TheCurrentStore = CartProfile
        If Len(TheCurrentStore) = 0 Then
            TheCurrentStore = cboCart(ThisStoreNdx).Text
        End If
        ' Anything from the first "{" onward is dropped. For example, "Shop{2}" becomes "Shop",
        ' which gives the map file ProdPath & "ShopItems.map".
        lenStore = InStr(TheCurrentStore, "{")
        If lenStore > 0 Then
            TheCurrentStore = VB.Left(TheCurrentStore, lenStore - 1)
        End If
        useMapName = OSCommon.ProdPath & TheCurrentStore & "Items.map"
        frmWebDownLoad.lblMsg.Text = "Click Go to Download "
        cmdDownloadItems.Enabled = False

        ' Clears the count and amount arrays for this run, leaving indexes 0 to 50 and 0 to 5.
        ReDim TheCountsAR(50)
        ReDim TheAmtsAR(5)
        If Not MainComplete Then GoTo DownloadItemsDone
        If Not SetUpOptTempFromOpts() Then GoTo DownloadItemsDone
        ThisCartNdx = cboCart(ThisStoreNdx).SelectedIndex

        ' The download result is not acted on here; the flags and button are reset either way.
        If Not DoDownload() Then
            i = i
        End If

DownloadItemsDone:
        bDownloadItemsOnly = False
        useMapName = ""
        cmdDownloadItems.Enabled = True
    End Sub
    Public Sub mnuQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuQuit.Click
        fnDebug("mnuQuit_Click Entered ", 5, False, True, True, False, False, 100000, 10000000)
        cmdQuit_Click(cmdQuit, New System.EventArgs())
    End Sub
    Public Sub mnuOpenQB_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpenQB.Click
        If Not MainComplete Then
            Exit Sub
        End If
        DoQBOpen()
    End Sub
    Private Sub mnuCloseQuickBooks_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCloseQB.Click
        fnDebug("Mnu Close QB ", 5, False, True, True, False, False, 100000, 10000000)
        QBPOSCommon.QBPOSClose("")
        mnuCloseQB.Enabled = False
        lblMsg.Text = "QuickBooks Point Of Sale® has been closed"
    End Sub
    ''' <summary>
    ''' Runs the settings save through the button handler, so it happens only after startup has
    ''' completed.
    ''' </summary>
    Public Sub mnuSaveSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveSettings.Click
        If Not MainComplete Then
            Exit Sub
        End If
        fnDebug("mnuSaveSettings_Click Entered ", 5, False, True, True, False, False, 100000, 10000000)
        cmdSaveSettings_Click(cmdSaveSettings, New System.EventArgs())
    End Sub
    Private Sub mnuGo_click()
        fnDebug("mnuGo_click Entered ", 5, False, True, True, False, False, 100000, 10000000)
        cmdGo_Click(cmdGo, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Sets QBPOSCommon.ItemFindNameMaxLen from the lookup option that is chosen. It first resets
    ''' the value, so when item lengths are turned off or no listed option applies, the reset value
    ''' stays.
    ''' </summary>
    Public Sub DoItHouseKeeper(Optional ByRef pOutReason As String = "")

        pOutReason = ""
        Try
            QBPOSCommon.ItemFindNameMaxLen = -991

            ' When the "don't do item lengths" box is checked, no option is applied.
            If Not FormSettingsBase.chkDontDoItemLens.Checked Then

                If optItemNameLookupALU.Checked = True Then
                    QBPOSCommon.ItemFindNameMaxLen = QBPOSCommon.ItemALUMaxLen
                ElseIf optItemNameLookupItemDesc1.Checked = True OrElse optItemNameLookupItemDesc2.Checked = True Then
                    QBPOSCommon.ItemFindNameMaxLen = QBPOSCommon.ItemDescMaxLen
                ElseIf optItemNameLookupItemUPC.Checked = True Then
                    QBPOSCommon.ItemFindNameMaxLen = QBPOSCommon.ItemUPCMaxLen
                ElseIf optItemNameLookupItemNo.Checked = True Then

                End If
            End If
        Catch ex As Exception
            ' Failures are returned in pOutReason, with the inner exception message added when
            ' there is one, and are also sent to the error log.
            pOutReason = "Do It House Keeper Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then
                Stop
            End If
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

    End Sub
    Private Sub cmdGo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGo.Click
        If Not MainComplete Then
            Exit Sub
        End If
        GoStuff()
    End Sub
    ''' <summary>
    ''' Merges (Yahoo) or parses (EIS{ODBC}) the downloaded files of the current interface in the
    ''' file folder, then shows the folder again.
    ''' </summary>
    Private Sub cmdMergeDownloadedFiles_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMergeDownloadedFiles.Click
        If Not MainComplete Then
            Exit Sub
        End If
        fnDebug("cmd Merge Downloaded Files Click Entered ", 5, False, True, True, False, False, 100000, 10000000)
        DoMergeDownloadedFiles("", "", "", "")
        filXLS.Refresh()
    End Sub
    ''' <summary>
    ''' Opens the upload form, from which the quantities and items go to the web interfaces.
    ''' </summary>
    Private Sub cmdUpload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpload.Click
        If Not MainComplete Then
            Exit Sub
        End If
        With FormWebUpload
            If .Logical_Form_Load() Then
                .ShowDialog()
            End If
        End With
    End Sub
    ''' <summary>
    ''' Imports the chosen file for the current channel. It refreshes the lookup length, clears
    ''' FileToImport, opens the OUTPUT log and runs general housekeeping, then validates the channel
    ''' and hands the import to DoTheFile.
    ''' </summary>
    Private Sub GoStuff()
        Dim TheName As String
        Dim ImpFileName As String = ""

        fnDebug("cmdGo_click Entered cart=" & ThisStoreNdx, 5, False, True, True, False, False, 100000, 10000000)

        TheName = ""
        DoItHouseKeeper(TheName) 'to reset ini values

        FileToImport = ""
        ErrorLogHandling.OpenErrLog("OUTPUT", True, True)
        GeneralHouseKeeper()
        ' This check has to come before CommonValidate, which indexes the per-channel text boxes
        ' by ThisStoreNdx and would fail on a negative index.
        If ThisStoreNdx < 0 Then
            Msg = "Interface Index is invalid " & ThisStoreNdx
            ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Exit Sub
        End If
        If Not MainComplete Then
            Exit Sub
        End If
        lblMsg.Text = "Going to process file"
        ' Processing stops only when CommonValidate returns True.
        If CommonValidate() Then
            Exit Sub
        End If

        TheName = ""
        ImpFileName = ""

        If Not DoTheFile(TheName, ImpFileName) Then
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Trims the accept and ignore status-code boxes for the current channel in place, so anything
    ''' that reads them later sees the values without surrounding spaces.
    ''' </summary>
    Private Function CommonValidate() As Boolean
        txtOrderStatusCodesAccept(ThisStoreNdx).Text = Trim(txtOrderStatusCodesAccept(ThisStoreNdx).Text)
        txtOrderStatusCodesIgnore(ThisStoreNdx).Text = Trim(txtOrderStatusCodesIgnore(ThisStoreNdx).Text)
        If Len(txtOrderStatusCodesIgnore(ThisStoreNdx).Text) > 0 Then
            If Len(txtOrderStatusCodesAccept(ThisStoreNdx).Text) > 0 Then
            End If
        End If
    End Function
    ''' <summary>
    ''' Because of On Error Resume Next, a failure while saving or shutting down does not stop the
    ''' remaining steps, and the form still closes.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        On Error Resume Next
        If Not MainComplete Then Exit Sub
        fnDebug("cmdClose_Click Entered ", 5, False, True, True, False, False, 100000, 10000000)
        retB = MyMsgBox("Are you sure you want to Close the program?", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
        If retB = MsgBoxResult.No Then Exit Sub
        ' MainComplete is checked again after the confirmation prompt, before anything is saved.
        If Not MainComplete Then Exit Sub
        ' The changed flag is set before SaveSettings runs, then CloseEnd runs, and the form
        ' closes last.
        iniChanged = True
        SaveSettings(Nothing, "")
        CloseEnd()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Unlike cmdClose_Click, this does not save settings and does not close the form itself; it
    ''' only calls CloseEnd after confirmation.
    ''' </summary>
    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        fnDebug("cmdQuit_Click Entered ", 5, False, True, True, False, False, 100000, 10000000)
        retB = MyMsgBox("Are you sure you want to Quit and not save the settings?", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
        If retB = MsgBoxResult.No Then Exit Sub
        On Error Resume Next

        CloseEnd()

    End Sub
    ''' <summary>
    ''' The file list is enabled and refreshed before the dialog opens, so that DoBrowse2 can set
    ''' its path and selection from the chosen file.
    ''' </summary>
    Private Sub cmdBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBrowse.Click

        filXLS.Enabled = True

        ShowFiles()

		DoBrowse2()

    End Sub
    ''' <summary>
    ''' Lets the user pick an import file, then points filXLS at that file's folder. It filters the
    ''' list to names that start like the chosen file and selects the file. It also updates Pth,
    ''' DataPath and lblPath.
    ''' </summary>
    Private Sub DoBrowse2(Optional ByRef pHow As String = "O", Optional ByRef pFilterIndex As Short = 0)
        Dim i, X, IsUsingODBC, R1, R2, lstItem, Pos1, TheStoreNdx As Integer
        Dim EndOfXX As Short
        Dim LenXX, XX As Integer
        Dim ss, SSFile As String
        Dim XX1TimeFile, TheFile, TheFName, ThePath As String
        Dim TheExtension, TheName, msg2 As String
        Dim BackUpPath, fPath As String
        Dim barWidth As Short

        On Error GoTo DoBrowse2ERR

        Dim aXX1TimeFile() As String
        Dim XFormat() As String

        fnDebug("cmdBrowse _Click Entered ", 5, False, True, True, False, False, 100000, 10000000)

        With CDOpen
            ' fPath starts empty, so it is always taken from the current selection in filXLS.
            If Len(fPath) = 0 Then
                fPath = filXLS.FileName
            End If

            ss = "Do Browse2 entered "
            fnDebug(ss, 5, False, True, True, False, False, 100000, 10000000)
            Pos1 = InStr(fPath, ".")
            If Pos1 > 0 Then
                ss = VB.Left(fPath, Pos1 - 1)
            End If
            .FileName = ""
            .InitialDirectory = filXLS.Path
            If CartProfile = "Yahoo" Then
                .Filter = "All tar (*.tar)|*.tar|All txt (*.txt)|*.txt|All xls* (*.xls*)|*.xls*|All files (*.*)|*.*"
            Else
                .Filter = "All cvs (*.csv)|*.csv|All tdt (*.tdt)|*.tdt|All txt (*.txt)|*.txt|All xml (*.xml)|*.xml|All xls* (*.xls*)|*.xls*|All files (*.*)|*.*"
            End If
            ' With no index passed, the last filter is chosen. Splitting on "All" gives one
            ' leading empty piece plus one piece per filter: six filters give UBound 6, and
            ' FilterIndex 6, which is one-based, is "All files". The Yahoo list works the same way
            ' and gives 4.
            If pFilterIndex > 0 Then
                .FilterIndex = pFilterIndex
            Else
                sAR = Split(.Filter, "All")
                sarCnt = UBound(sAR)
                .FilterIndex = sarCnt
            End If
            If pHow = "S" Then
                .ShowDialog()
            Else
                .ShowDialog()
            End If

            ss = "cmdCD_Click showopen returned " & fPath
            fnDebug(ss, 5, False, True, True, False, False, 100000, 10000000)

            ' Nothing changes when the dialog returns the file already shown, or a name containing
            ' a wildcard.
            If Pth & fPath = .FileName OrElse Microsoft.VisualBasic.InStr(.FileName, "*") > 0 Then

                Exit Sub
            End If

            fPath = .FileName
            If .FileName = "" Then Exit Sub
            lblMsg.Text = ""

            ss = "cmdCD_Click showopen returned OK " & fPath
            fnDebug(ss, 5, False, True, True, False, False, 100000, 10000000)

            ' Splits the path into folder and name. For "C:\Data\orders.csv", the last piece
            ' "orders.csv" becomes TheName. Blanking it and joining again gives "C:\Data\", with
            ' the trailing backslash coming from the empty last piece.
            sAR = Split(fPath, "\")
            sarCnt = UBound(sAR)
            If sarCnt < 0 Then
                Exit Sub
            End If

            TheName = sAR(sarCnt)
            sAR(sarCnt) = ""
            ss = Join(sAR, "\")
            XX1TimeFile = ss

            aXX1TimeFile = Split(fPath, "\")
            LenXX = UBound(aXX1TimeFile)
            If LenXX > 0 Then
                ' Splitting the name on "." gives ["orders", "csv"], so TheExtension is "csv" and
                ' TheFName is "orders". For "a.b.csv" only "b" is taken as the name part.
                XFormat = Split(aXX1TimeFile(LenXX), ".")
                XX = UBound(XFormat)
                TheExtension = XFormat(XX)
                If XX > 0 Then
                    TheFName = XFormat(XX - 1)
                End If
            End If
            If LenXX < 0 Then
                Exit Sub
            End If

            TheFile = aXX1TimeFile(LenXX)

            ' The folder becomes both Pth and DataPath. A backslash is added to Pth only if it is
            ' missing, and the join above normally supplies one already.
            Pth = ss
            DataPath = Pth
            If Microsoft.VisualBasic.Right(Pth, 1) <> "\" Then
                Pth = Pth & "\"
            End If
            filXLS.Path = Pth
            lblPath.Text = Pth

            Refresh()

        End With

        ' The pattern "orders*.csv" limits the list to files that begin like the chosen one and
        ' share its extension.
        filXLS.Pattern = TheFName & "*." & TheExtension
        filXLS.Path = ss

        filXLS.Refresh()

        With filXLS
            For X = 0 To .Items.Count - 1
                ' This pass matches the file name without regard to case, while the later pass
                ' needs an exact match. Either one leaves the chosen file selected.
                If UCase(.Items(X)) = UCase(TheFile) Then
                    .SetSelected(X, True)
                    Exit For
                End If
            Next
        End With
        filXLS.Refresh()

        ' The label is set again from the folder built when the path was split, with a trailing
        ' backslash added if it is missing.
        lblPath.Text = XX1TimeFile
        If Microsoft.VisualBasic.Right(lblPath.Text, 1) <> "\" Then
            lblPath.Text = lblPath.Text & "\"
        End If

        With filXLS
            For X = 0 To .Items.Count - 1
                If .Items(X) = TheName Then
                    .SetSelected(X, True)
                    Exit For
                End If
            Next
        End With

        Refresh()

        Exit Sub

DoBrowse2ERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Browse 2 Err=" & CStr(Ern) & " " & Erd
        ' When MyTesting is set, execution breaks into the debugger and retries the statement.
        ' Otherwise the error text is logged and shown in lblMsg.
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        lblMsg.Text = Msg

    End Sub

    Public Sub mnuXtraSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuXtraSettings.Click
        With FormSettings
            ' The extra settings dialog opens only when its load routine returns True.
            If .Logical_Form_Load(Nothing, "") Then
                FormSettings.ShowDialog()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Saves the settings now, as File > Save Settings and the Save Settings button ask.
    ''' </summary>
    Private Sub cmdSaveSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveSettings.Click
        If Not MainComplete Then Exit Sub
        cmdSaveSettings.Enabled = False
        iniChanged = True
        SaveSettings(Nothing, "")
        cmdSaveSettings.Enabled = True
        lblMsg.Text = "Settings Saved"
    End Sub

End Class
