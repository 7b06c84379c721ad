Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Web
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Downloads web-store orders for one store at a time, where every per-store control list is
    ''' indexed by ThisStoreNdx, which is also the selected tab. Logical_Form_Load reads settings
    ''' once, builds the cart's download URL from frmMain's base URL and cart path, and copies
    ''' prefixes, last-order labels and store names from frmMain. It then either runs
    ''' DocmdGoAndImport unattended when bDoingAllDownloads is set or waits for staff to pick a
    ''' range. CommonValidate checks that range, and Save copies values back to frmMain before
    ''' persisting them. Closing by the user hides the form instead of disposing it, so its control
    ''' values survive to the next load.
    ''' </summary>

    ''' <summary>
    ''' Answering No (7) keeps the form open; any other answer closes through CloseEnd without
    ''' saving.
    ''' </summary>
    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        fnDebug("Web Download QUIT", 5, False, True, True, False, False, 100000, 10000000L)

        ssTabWebs.Visible = True
        WB.Visible = False

        retB = MyMsgBox("Are you sure you want to Quit and not save the settings", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
        If retB = MsgBoxResult.No Then
            Exit Sub
        End If


        CloseEnd()
    End Sub

    ''' <summary>
    ''' Returns True on a finished load, on a blocked re-entry, or after a successful unattended
    ''' download. It returns False after a handled error or a cancelled unattended download, and
    ''' also on the trial-expired exits, which leave the default False.
    ''' </summary>
    Public Function Logical_Form_Load(Optional ByVal pDoCode As Boolean = False) As Boolean
        Dim i As Short
        Dim n As Short
        Dim sAns As String
        Dim Visible1 As Boolean
        Dim CX As Short
        Dim Tabn As Short
        Dim Tabn1 As Short
        Dim tmpx As String
        On Error GoTo eFormLoad

        fnDebug("WEBD, Entered " & ThisStoreNdx, 5, False, True, True, False, False, 100000, 10000000L)
        ' Designer extensions, control collections and the ini read run once per form instance.
        If Not iniRead Then
            DesignerExtensions()
            CreateCtlCollection(Me, -3)
            ReadIni(Me, True, True, Nothing, "")
            iniRead = True
        End If
        i = FormWebDownload.ssTabWebs.TabPages.Count


        Visible1 = Me.Visible
        ' When the chkMakeVisibleDTPBug option is checked, the form is shown for a moment and then
        ' put back to its earlier visibility. CommonValidate repeats the same toggle.
        If frmSpecial.chkMakeVisibleDTPBug.Checked Then
            Me.Visible = True
            Me.Visible = Visible1
        End If

        WhereAT = "WEBD, Enter "
        Me.Visible = False
        Me.Hide()

        ' This Static flag persists across calls and is never cleared here. The first call without
        ' pDoCode sets it, and every later call without pDoCode returns True at once, while
        ' pDoCode True always runs the full load.
        Static DoingLogical As Boolean
        If pDoCode Then
        Else
            If DoingLogical Then
                Return True
            End If
            DoingLogical = True
        End If

        fnDebug("WEBD, Entered DoCode " & ThisStoreNdx, 5, False, True, True, False, False, 100000, 10000000L)
        WhereAT = "WEBD, Enter DoCode "

        ssTabWebs.SelectedIndex = 0

        lblCopyRight.Text = My.Application.Info.Copyright
        ' A trial-expired caption on frmMain stops the load with the form hidden and returns
        ' False.
        If InStr(frmMain.Text, " Trial Expired") > 0 Then
            Me.Hide()
            Exit Function
        End If

        ' This Static guard means the pickers are reset to today and midnight only on the first
        ' pass through this code.
        Static DoingCode As Boolean
        If Not DoingCode Then
            DoingCode = True

            For i = 0 To dtpFromLast.Count - 1
                ' Resume Next lets a failing date assignment continue the loop, with the error
                ' kept in Ern/Erd. The eFormLoad handler is restored at the end of each iteration.
                On Error Resume Next
                dtpFromLast(i).Value = Today
                dtpFromLastTime(i).Value = #12:00:00 AM#
                dtpFromLast(i).Value = Today
                Ern = Err.Number
                Erd = Err.Description
                If Ern <> 0 Then
                    i = i
                End If
                dtpFromLastTime(i).Value = CDate("00:00:00")
                Ern = Err.Number
                Erd = Err.Description
                If Ern <> 0 Then
                    i = i
                End If
                sAns = CStr(FormWebDownload._dtpFromLastTime_0.Value)
                Ern = Err.Number
                Erd = Err.Description
                If Ern <> 0 Then
                    i = i
                End If
                On Error GoTo eFormLoad
            Next
            i = i
            For i = 0 To dtpFromLast.Count - 1
                Ern = 0
                On Error Resume Next
                WhereAT = "WBLFL, 1111 "
                Ern = Err.Number
                Erd = Err.Description
                If Ern <> 0 Then
                    i = i
                End If
                WhereAT = "WBLFL, 1111BB "
                WhereAT = "WBLFL, 1111CC "
                Ern = 0
                Ern = Err.Number
                Erd = Err.Description
                If Ern <> 0 Then
                    i = i
                End If
                WhereAT = "WBLFL, 1111DDD"
                On Error GoTo eFormLoad
            Next
        End If

        If InStr(frmMain.Text, " Trial Expired") > 0 Then
            Me.Hide()
            Exit Function
        End If

        WDIgnoreEvents = True
        ssTabWebs.Visible = True
        WB.Visible = False
        cmdGo.Enabled = True
        ' Each login control's tooltip gets " (For Testing Only)" appended to its current text.
        For Each CHK In chkStoreLoginActive
            ToolTip1.SetToolTip(CHK, ToolTip1.GetToolTip(CHK) & " (For Testing Only)")
        Next
        For Each TXT In txtStoreLoginTabs
            ToolTip1.SetToolTip(TXT, ToolTip1.GetToolTip(TXT) & " (For Testing Only)")
        Next
        For Each TXT In txtStoreLoginTabsUser2Pwd
            ToolTip1.SetToolTip(TXT, ToolTip1.GetToolTip(TXT) & " (For Testing Only)")
        Next

        ' Falls back to frmMain's selected store, then to store 0 when nothing is selected (-1).
        If ThisStoreNdx < 0 Then
            ThisStoreNdx = frmMain.cboStoreCurrent.SelectedIndex
        End If
        If ThisStoreNdx < 0 Then
            ThisStoreNdx = 0
        End If

        ssTabWebs.SelectedIndex = ThisStoreNdx

        WB.Visible = False
        ssTabWebs.Visible = True
        WBiniChanged = True
        With frmMain
            ssTabWebs.Visible = True
            WB.Visible = False

            ' Strips the document-number prefix from the last order. For example, prefix "WEB" and
            ' last order "WEB1042" leave "1042". The "*" test keeps a lone "*" as it is even when
            ' the prefix itself is "*".
            If Len(UseDocNumPrefix) > 0 And Len(txtLastOrder(ThisStoreNdx).Text) > 0 And VB.Left(txtLastOrder(ThisStoreNdx).Text, Len(UseDocNumPrefix)) = UseDocNumPrefix Then
                If Not txtLastOrder(ThisStoreNdx).Text = "*" Then
                    txtLastOrder(ThisStoreNdx).Text = Mid(txtLastOrder(ThisStoreNdx).Text, Len(UseDocNumPrefix) + 1)
                End If
            End If

            .txtBaseURL(ThisStoreNdx).Text = Trim(frmMain.txtBaseURL(ThisStoreNdx).Text)
            .txtCartPath(ThisStoreNdx).Text = Trim(.txtCartPath(ThisStoreNdx).Text)
            ' The join is adjusted only for a non-empty, non-ODBC cart path that does not start
            ' with FILE:. When the base ends with "/" and the path starts with "/", the base's
            ' slash is dropped, so "shop/" plus "/get.php" gives "shop/get.php". A missing slash
            ' on both sides is not added.
            If Len(.txtCartPath(ThisStoreNdx).Text) > 0 And InStr(frmMain.cboCart(ThisStoreNdx).Text, "{ODBC}") = 0 And InStr(frmMain.cboCart(ThisStoreNdx).Text, "{ODBC}") = 0 And UCase(VB.Left(frmMain.txtCartPath(ThisStoreNdx).Text, Len("FILE:"))) <> "FILE:" Then
                If VB.Right(frmMain.txtBaseURL(ThisStoreNdx).Text, 1) = "/" Or VB.Left(.txtCartPath(ThisStoreNdx).Text, 1) = "/" Then
                    If VB.Right(frmMain.txtBaseURL(ThisStoreNdx).Text, 1) = "/" And VB.Left(.txtCartPath(ThisStoreNdx).Text, 1) = "/" Then
                        frmMain.txtBaseURL(ThisStoreNdx).Text = VB.Left(frmMain.txtBaseURL(ThisStoreNdx).Text, Len(frmMain.txtBaseURL(ThisStoreNdx).Text) - 1)
                    End If
                End If
            End If
            ' A FILE: cart path replaces the path with an ExecSQL query on the base URL, with
            ' TheSQLString appended directly.
            If UCase(VB.Left(frmMain.txtCartPath(ThisStoreNdx).Text, Len("FILE:"))) = "FILE:" Then
                txtURL.Text = frmMain.txtBaseURL(ThisStoreNdx).Text & "?action=ExecSQL&SQL=" & TheSQLString
            Else
                txtURL.Text = frmMain.txtBaseURL(ThisStoreNdx).Text & frmMain.txtCartPath(ThisStoreNdx).Text
            End If

            ' For osCommerce, a URL with no ".php" in it gets "/AaaTeXdownload.php" appended to
            ' base plus path.
            If frmMain.cboCart(ThisStoreNdx).Text = "osCommerce" Then
                If InStr(txtURL.Text, ".php") = 0 Then
                    txtURL.Text = frmMain.txtBaseURL(ThisStoreNdx).Text & frmMain.txtCartPath(ThisStoreNdx).Text & "/AaaTeXdownload.php"
                End If
            End If

            ' The %dbprefix% placeholder is filled from DBNamePrefix, and the label shows the
            ' final URL.
            txtURL.Text = Replace(txtURL.Text, "%dbprefix%", DBNamePrefix)
            lblURL.Text = txtURL.Text
            If WebDownloadCaptionOrig = "" Then WebDownloadCaptionOrig = Text
            i = ssTabWebs.TabPages.Count
            If i = 0 Then
                i = i
            End If
            ' The caption is the original caption, then " from ", the cart name and the current
            ' tab's title.
            Text = WebDownloadCaptionOrig & " from " & frmMain.cboCart(ThisStoreNdx).Text & " " & ssTabWebs.TabPages.Item(ThisStoreNdx).Text
            ' The loop bound comes from frmMain's prefix list, so this form's prefix and label
            ' lists need at least as many entries.
            For i = 0 To frmMain.txtTrnsNoPrefix.Count - 1
                txtTrnsNoPrefix(i).Text = frmMain.txtTrnsNoPrefix(i).Text
                sAns = .lblLastOrder(i).Text
                lblLastOrder(i).Text = .lblLastOrder(i).Text
            Next
            Tabn1 = frmMain.SSTab1.TabPages.Count
            Tabn = ssTabWebs.TabPages.Count
            CX = 0
            n = frmMain.cboStoreCurrent.Items.Count - 1
            ' Renames tabs from the store list, with tab n = i - TabWebEn. With TabWebEn = 5 and 3
            ' stores, i = 5, 6 and 7 rename tabs 0 to 2, and i = 8 (n = 3) exits. When the store
            ' list is empty, no tab is renamed.
            For i = TabWebEn To TabWebLastEn
                n = i - TabWebEn
                If n > FormMain.cboStoreCurrent.Items.Count - 1 AndAlso FormMain.cboStoreCurrent.Items.Count > 0 Then
                    Exit For
                End If

                WhereAT = "WEBD,bWebEn To TabWebLastEn " & i
                On Error GoTo eFormLoad

                If FormMain.cboStoreCurrent.Items.Count > 0 Then
                    sAns = FormMain.cboStoreCurrent.Items.Item(i - TabWebEn).ToString
                    ssTabWebs.TabPages.Item(i - TabWebEn).Text = sAns
                End If
            Next
            On Error GoTo eFormLoad
            i = i
            ssTabWebs.Visible = True
            ssTabWebs.SelectedIndex = ThisStoreNdx
            WhereAT = "WEBD, B4 Do Enable Reset "
            DoEnableReset()
            WhereAT = "WEBD, after Do Enable Reset "
            SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)
            WhereAT = "WEBD, bDoing AllDownloads " & bDoingAllDownloads
            ' Unattended mode: if DocmdGoAndImport fails and retB is 2 (Cancel), the function
            ' returns False. Otherwise the form is hidden and the function goes on to return True.
            If bDoingAllDownloads Then
                lblMsg.Text = "Doing All Downloads"
                WhereAT = "WEBD,Doing All Download "
                If Not DocmdGoAndImport("") Then
                    If retB = 2 Then
                        Return False
                    End If
                End If
                WhereAT = "WEBD,back from Doing All Download "
                Me.Hide()
            Else
                lblMsg.Text = "Select the selection type (i.e. Date Range, etc) and value, then Go, followed by Close and Import"

            End If
            WDIgnoreEvents = False
        End With

        Return True
' Reports the error number in decimal and hex, its text and the WhereAT marker. Under MyTesting it
' stops and retries the failing line, and a Cancel answer (retB = 2) is shown in both forms'
' labels.
eFormLoad:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "frm Web Download Logical Form Load Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd & " " & WhereAT
        If MyTesting Then Stop : Resume
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            lblMsg.Text = "Canceled (FWDLFL0602)"
            frmMain.lblMsg.Text = lblMsg.Text
        End If
        If MyTesting Then Stop : Resume
        Return False
    End Function

    ''' <summary>
    ''' Returns True only when the range is rejected, after a message is shown. A valid range, an
    ''' out-of-range store index or a handled error all return False.
    ''' </summary>
    Public Function CommonValidate() As Boolean
        On Error GoTo eCommValidE

        WhereAT = "ComVal  Entry "

        ' A store index past the list leaves without any checks and returns False.
        If ThisStoreNdx >= txtLastOrder.Count Then
            Exit Function
        End If

        ' Only the Last and From order boxes are trimmed; the To box is compared as typed.
        txtLastOrder(ThisStoreNdx).Text = Trim(txtLastOrder(ThisStoreNdx).Text)
        txtFromOrder(ThisStoreNdx).Text = Trim(txtFromOrder(ThisStoreNdx).Text)
        If frmSpecial.chkMakeVisibleDTPBug.Checked Then
            B = Me.Visible
            Me.Visible = True
            Me.Visible = B
        End If
        ' Equal From and To dates pass; only a From date later than the To date is rejected.
        If optDateRange(ThisStoreNdx).Checked Then
            WhereAT = "WDCV, 1111 "
            If dtpFrom(ThisStoreNdx).Value > dtpTo(ThisStoreNdx).Value Then Msg = "From Date > To Date" : GoTo eCommValid
        Else
            ' Order numbers are checked only when validation is ticked and both boxes are filled.
            ' When both are numeric they are compared with Val, so "9" against "10" passes.
            ' Otherwise they are compared as text, so "B9" against "B10" is rejected because '9'
            ' sorts after '1'.
            If optOrderRange(ThisStoreNdx).Checked Then
                If chkValidateOrderNoRange(ThisStoreNdx).Checked Then
                    If Len(txtFromOrder(ThisStoreNdx).Text) > 0 And Len(txtToOrder(ThisStoreNdx).Text) > 0 Then
                        If IsNumeric(txtFromOrder(ThisStoreNdx).Text) And IsNumeric(txtToOrder(ThisStoreNdx).Text) Then
                            If Val(txtFromOrder(ThisStoreNdx).Text) > Val(txtToOrder(ThisStoreNdx).Text) Then Msg = "From Order> To Order" : GoTo eCommValid
                        Else
                            If txtFromOrder(ThisStoreNdx).Text > txtToOrder(ThisStoreNdx).Text Then Msg = "From Order > To Order (alpha)" : GoTo eCommValid
                        End If
                    Else
                    End If
                End If
            End If
        End If

        WhereAT = "ComVal  exit  "

        Exit Function
eCommValid:
        fnDebug("Common Validate " & Msg, 5, False, True, True, False, False, 100000, 10000000L)
        MyMsgBox(Msg, MsgBoxStyle.Information, "VelmeLor", Nothing, Nothing, Nothing)
        Return True
' Error 5 with "not a legal oleaut date" resumes at the next statement, which skips the failing
' check. Any other error is reported and returns False.
eCommValidE:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Common Validate Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd & " " & WhereAT
        If MyTesting Then Stop : Resume
        If Ern = 5 And InStr(LCase(Erd), "not a legal oleaut date") > 0 Then Resume Next
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            lblMsg.Text = "Canceled (FWDLFL0602)"
            frmMain.lblMsg.Text = lblMsg.Text
        End If
        Return False
    End Function

    ''' <summary>
    ''' Resets only the current store: both pickers go to today, all order fields are cleared and
    ''' "not set" is selected before the enables are refreshed.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReset.Click
        dtpFrom(ThisStoreNdx).Value = Today
        dtpTo(ThisStoreNdx).Value = Today
        txtLastOrder(ThisStoreNdx).Text = ""
        txtFromOrder(ThisStoreNdx).Text = ""
        txtToOrder(ThisStoreNdx).Text = ""
        txtLastOrderID(ThisStoreNdx).Text = ""
        txtFromOrderID(ThisStoreNdx).Text = ""
        txtToOrderID(ThisStoreNdx).Text = ""
        optNotSet(ThisStoreNdx).Checked = True
        DoEnableReset()
        lblMsg.Text = "Reset"
    End Sub

    ''' <summary>
    ''' CopyToMain runs first so the saved settings include this form's values. The button stays
    ''' disabled while SaveSettings runs.
    ''' </summary>
    Private Sub cmdSaveSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveSettings.Click
        CopyToMain()
        cmdSaveSettings.Enabled = False
        iniChanged = True
        SaveSettings(Nothing, "")
        cmdSaveSettings.Enabled = True
        lblMsg.Text = "Settings Saved"
    End Sub

    ''' <summary>
    ''' Acts as a toggle on the shared bStop flag. If it is already set, the flag is cleared at
    ''' once; otherwise it is set after confirmation, and No (7) cancels.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStop.Click
        If bStop Then
            MsgBox("Stopped Removed")
            bStop = False
            Exit Sub
        End If


        retB = MyMsgBox("Confirm Stop", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
        If retB = MsgBoxResult.No Then
            Exit Sub
        End If

        bStop = True
        fnDebug("Web Download Cmd Stop entered " & bStop, 5, False, True, True, False, False, 100000, 10000000L)

    End Sub

    ''' <summary>
    ''' A click on the form body runs validation, and its result is ignored.
    ''' </summary>
    Private Sub frmWebDownLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Click
        CommonValidate()
    End Sub

    Private Sub frmWebDownLoad_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        fnDebug("Web Download - Dispose Form ", 5, False, True, True, False, False, 100000, 10000000L)
    End Sub

    Private Sub frmWebDownLoad_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        fnDebug(Me.Name & " Closed ", 5, False, True, True, False, False, 100000, 10000000L)

    End Sub

    ''' <summary>
    ''' A user close of the shown form clears FileToImport; the end of the dialog that Hide gives
    ''' (Close and Import) does not. Windows shutdown or the owner closing lets the close go
    ''' ahead and disposes the form; an application exit goes ahead too. User and unspecified closes are
    ''' cancelled and the form is hidden, so the instance and its control values are kept; the other forms get back the
    ''' input that the shown dialog took from them (Mono gives it back only when a dialog closes).
    ''' </summary>
    Private Sub frmWebDownLoad_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        fnDebug("Web Download -Closing Form ", 5, False, True, True, False, False, 100000, 10000000L)
        If e.CloseReason = CloseReason.UserClosing AndAlso Visible Then
            FileToImport = ""
        End If
        If e.CloseReason = CloseReason.WindowsShutDown Or e.CloseReason = CloseReason.FormOwnerClosing Then
            Me.Dispose()
        ElseIf e.CloseReason = CloseReason.FormOwnerClosing _
            Or e.CloseReason = CloseReason.UserClosing Or e.CloseReason = CloseReason.None Then
            e.Cancel = True
            For Each OtherForm As Form In Application.OpenForms
                If OtherForm IsNot Me Then OtherForm.Enabled = True
            Next
            Me.Hide()
        End If

    End Sub

    ''' <summary>
    ''' The set-up of Logical_Form_Load, which the callers run before showing the form, once.
    ''' </summary>
    Private Sub frmWebDownLoad_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        fnDebug("Web Download - Load Form " & ThisStoreNdx, 5, False, True, True, False, False, 100000, 10000000L)
        If Not iniRead Then
            DesignerExtensions()
            CreateCtlCollection(Me, -3)
            ReadIni(Me, True, True, Nothing, "")
            iniRead = True
        End If
    End Sub

    ''' <summary>
    ''' The per-store lists are indexed by ThisStoreNdx, which is the selected tab: the tab of an
    ''' interface in the list, picked while the form is shown (not while Logical_Form_Load fills it),
    ''' becomes the store, named in the caption as Logical_Form_Load names it.
    ''' </summary>
    Private Sub ssTabWebs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ssTabWebs.SelectedIndexChanged
        If WDIgnoreEvents OrElse Not Visible OrElse ssTabWebs.SelectedIndex < 0 OrElse ssTabWebs.SelectedIndex >= frmMain.cboStoreCurrent.Items.Count Then Exit Sub
        ThisStoreNdx = ssTabWebs.SelectedIndex
        Text = WebDownloadCaptionOrig & " from " & frmMain.cboCart(ThisStoreNdx).Text & " " & ssTabWebs.SelectedTab.Text
    End Sub

    ''' <summary>
    ''' Like a click on the form body, a double-click on the tabs checks the store's range.
    ''' </summary>
    Private Sub ssTabWebs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ssTabWebs.DoubleClick
        CommonValidate()
    End Sub

End Class
