Option Explicit On
Imports VelmeLor.CommonM
Imports VelmeLor.CommonHeadingsM
Imports System.IO
Imports VelmeLor.QBPOSCommon
Imports VelmeLor.OSCommon
Imports VelmeLor.aaaBase

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed through to GetReplFile by RepTrnsType when the transaction-type replacement table is
    ''' loaded.
    ''' </summary>
    Dim TabName As String
    ''' <summary>
    ''' Per-store currency boxes; GetPrice reads the entry at ThisStoreNdx, so that index must be
    ''' inside the list or the lookup raises.
    ''' </summary>
    Public cboCurrency As List(Of ComboBox)

    'IT13919 new logic 
    '11/20/2012
    'getprice function
    'broken out from main line to here to use the store locked here to get the correct currency
    'see output parameter 1/30/2022
    Private Function GetPrice(ByRef pToDbl As Double, Optional ByRef pOutReason As String = "") As Boolean
        Dim Ndx As Integer
        Dim PriceNdx As Integer
        Dim CNT As Integer
        Dim LastDateNdx As Integer
        Dim LastDateIDNdx As Integer
        Dim LastDate As String
        Dim UseDate As String
        Dim PriceList As String
        Dim PriceID As String
        Dim GroupNum As String
        Dim TNs As String
        Dim PriceUPC As String
        Dim CopyDate As Date
        Dim CopyToDir As String
        Dim PriceGroupAr() As String
        Dim DoCopied As Boolean

        ' The store currency is taken from the box for the store currently being worked on.
        If cboCurrency(ThisStoreNdx).Text <> "" Then
        End If

        ' Reaching this point means success; the error path below leaves the result False.
        GetPrice = True

GetPriceExit:
        Exit Function

' Builds Msg from the error number, description and WhereAT. Under MyTesting it stops in the
' debugger, except for the two listed error numbers, which resume at the next statement.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Price Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            If Ern = 438 OrElse Ern = -2147220725 Then Resume Next

            Stop
            Resume GetPriceExit
            Resume
        End If
        ' Logs the pending request XML, when one exists, to help trace the failure.
        If RequestMsgSet IsNot Nothing Then
            Call fnDebug(RequestMsgSet.ToXMLString())
        Else
            Call fnDebug("Do Flag Order Err - Request Msg Set is nothing")
        End If
        ' Outside testing the same two error numbers are skipped as well, so only other errors are
        ' logged and return False.
        If Ern = 438 OrElse Ern = -2147220725 Then Resume Next

        ' The message goes back through pOutReason and to the error log, which offers Yes to
        ' continue and No to terminate.
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume GetPriceExit
    End Function

    'get cost from line item
    Public Function GetCost(Optional ByRef pOffset As Short = 0) As String
        Dim index As Integer
        Dim nested As Integer
        Dim ChrNdx As Integer
        Dim NotUC As Integer
        Dim Nest2 As Integer
        Dim AnyNotUC As Integer
        Dim Fld As String
        Dim FldErr As String
        Dim FldTmp As String
        Dim TodoFI As String
        Dim FldUpperCase As String

        ' An empty result means none of the cost slots held anything, which differs from a total
        ' of zero.
        GetCost = ""
        ' D is shared state; it is reset here and holds the numeric total after the call.
        D = 0
        FldErr = ""
        FldTmp = ""

        'if combined field for more than one, check if there
        For nested = pgmFLineCost To pgmFLineCost + 2
            ' GetFldIfThere fills Fld by reference with the field at this index, or leaves it
            ' empty.
            Call GetFldIfThere(Fld, nested)

            If Fld <> "" Then
            End If

            'remove the currency code if there
            If Fld <> "" Then

                ' If FixVal turns the slot values into 3.5 and 1.25, with the middle slot empty, D
                ' ends at 4.75 and is formatted with FormatPrice.
                Fld = FixValRemoveCurrencyCode(Fld)
                D += FixVal(Fld)
                ' FldTmp is only used to tell whether any slot was non-empty.
                FldTmp = Trim(FldTmp & Fld)
            End If
        Next
        If FldTmp <> "" Then
            GetCost = Format(D, FormatPrice)
        End If
    End Function

    'IT14427
    Public Function GetCostAmt(Optional ByRef pOffset As Short = 0) As String
        Dim index As Integer
        Dim nested As Integer
        Dim ChrNdx As Integer
        Dim NotUC As Integer
        Dim Nest2 As Integer
        Dim AnyNotUC As Integer
        Dim Fld As String
        Dim FldErr As String
        Dim FldTmp As String
        Dim TodoFI As String
        Dim FldUpperCase As String

        ' Works the same way as GetCost, but over the three slots starting at pgmFLineCostAmt; it
        ' also overwrites the shared D.
        GetCostAmt = ""
        D = 0
        FldErr = ""
        FldTmp = ""

        'if combined field for more than one, check if there
        For nested = pgmFLineCostAmt To pgmFLineCostAmt + 2
            Call GetFldIfThere(Fld, nested)

            If Fld <> "" Then
            End If

            'remove the currency code if there
            If Fld <> "" Then

                Fld = FixValRemoveCurrencyCode(Fld)
                D += FixVal(Fld)
                FldTmp = Trim(FldTmp & Fld)
            End If
        Next
        ' If all three slots are empty, the result is an empty string rather than a formatted
        ' zero.
        If FldTmp <> "" Then
            GetCostAmt = Format(D, FormatPrice)
        End If
    End Function

    'IT14186
    Private Function DoInitCurrenciesNotUsed(Optional ByRef pOutReason As String = "") As Boolean
        Dim Ndx As Integer
        Dim CurrencyNum As Integer
        Dim CurrencyABBR As String
        Dim RetStatus As Boolean
        Dim LastTochedDate As String
        Dim NewestCurrencyRate As String
        Dim StoreDefaultCurrency As String
        Dim CurrencyName As String
        Dim CurrencySymbol As String
        Dim DoCopied As Boolean

        DoInitCurrenciesNotUsed = False
        ' Returns False without doing anything when thisPV is below 8.
        If thisPV < 8 Then
            Exit Function
        End If

        ' A CurrencyNdx of 0 means the currencies are not loaded yet. A failed query stores -44,
        ' so this block is not entered again, and success stores the upper bound of the name
        ' array.
        If CurrencyNdx = 0 Then
            If CurrencyQuerySub("", "", Nothing, CurrencyNameAR, CurrencyCodeAR, CurrencyDecPlacesIntAR, CurrencySymbolAR, Nothing, Nothing, CurrencyXRateAR, Nothing, Nothing, Nothing, "") = False Then
                CurrencyNdx = -44
            Else
                CurrencyNdx = UBound(CurrencyNameAR)
            End If
        End If

        ' The current status-label text is what gets passed to GetCurrencyForCountries.
        If GetCurrencyForCountries(lblMsg.Text) = False Then
            Ndx = Ndx
        End If
    End Function

    Private Sub lblPath_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPath.DoubleClick
        Dim Cmd As String

        ' Any failure to launch Explorer is ignored silently.
        On Error Resume Next

        ' Opens Explorer on the path shown in lblPath; the quotes keep a path with spaces in it as
        ' a single argument.
        Cmd = WinDir + "\Explorer.exe /e, """ & lblPath.Text & """"
        retB = Shell(Cmd, vbNormalFocus)

    End Sub

    'IT12357 new logic
    Private Sub ClearAuthorizationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAuthorizationsToolStripMenuItem.Click
        Dim StoreCnt As Short

        Msg = "Confirm clear of all Authorization Codes ANDALSO passwords for all Stores "
        retB = MsgBox(Msg, MsgBoxStyle.YesNo)
        ' Any answer other than Yes leaves everything untouched.
        If retB <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' Errors are ignored from here on, so a missing or locked file does not stop the boxes
        ' from being cleared.
        On Error Resume Next

        'IT16823 local product path vice NTWproductpath(always put Login and extra into local prodpath)
        AuthFFn = OSCommon.ProdPath & Replace(Replace(QBPOSCommon.QBCompanyName, "/", ""), "\", "") & "extra.dat"
        ' The file name is the local product path plus the company name with slashes and
        ' backslashes removed, followed by extra.dat. Resetting the attributes first lets Kill
        ' delete a read-only copy.
        SetAttr(AuthFFn, vbNormal)
        Kill(AuthFFn)

        ' MainComplete stays False while the boxes are blanked, so handlers that check it, such as
        ' chkSysTray_CheckedChanged, return at once.
        MainComplete = False
        'clear clear misc store settings
        For StoreCnt = 0 To FormStores.txtAuthCode.Count - 1
            FormStores.txtAuthCode(StoreCnt).Text = ""
        Next
        ' This form's own code boxes are cleared after the FormStores ones.
        For StoreCnt = 0 To txtAuthCode.Count - 1
            txtAuthCode.Item(StoreCnt).Text = ""
        Next

        'clear additional misc store settings
        For StoreCnt = 0 To FormStores.txtPW.Count - 1
            FormStores.txtPW(StoreCnt).Text = ""
        Next

        For StoreCnt = 0 To txtPW.Count - 1
            txtPW.Item(StoreCnt).Text = ""
        Next

        ' Passwords are only blanked on screen; the stored values remain until the settings are
        ' saved.
        lblMsg.Text = "Authorization codes have been cleared.  Save settings required to remove passwords"
        MainComplete = True
    End Sub

    Private Function PopulateAssociates(ByVal pCBOAR As List(Of ComboBox), Optional ByRef pOutReason As String = "") As Boolean
        Dim Ndx As Integer
        Dim CNT As Integer
        Dim LastDateNdx As Integer
        Dim LastDateIDNdx As Integer
        Dim LastDate As String
        Dim UseDate As String
        Dim PriceList As String
        Dim PriceID As String
        Dim GroupNum As String
        Dim TNs As String
        Dim PriceUPC As String
        Dim CopyDate As Date
        Dim CopyToDir As String
        Dim PriceGroupAr() As String
        Dim DoCopied As Boolean

        retB = 0
        pOutReason = ""
        'not used when incoming Assoc. from a Quickbooks link
        WhereAT = "Populate Associates Entry "

        ' Any error jumps to the handler below, which reports it and returns False.
        On Error GoTo Err_Renamed

        ' Associates.txt is read from the local product path.
        TheFFN = OSCommon.ProdPath & "Associates.txt"
        ' A missing file is not an error: the reason is recorded and a one-element empty array is
        ' used, so each combo gets just the blank entry and the result is still True.
        If My.Computer.FileSystem.FileExists(TheFFN) = False Then
            pOutReason = "File not found " & TheFFN
            PriceGroupAr = New String(0) {}
        Else
            ' The text is split on CR LF, so lines ending with a bare LF stay joined together.
            PriceGroupAr = Split(My.Computer.FileSystem.ReadAllText(TheFFN), vbNewLine)
        End If

        ' Each combo is reset with a leading blank entry and then given every non-blank trimmed
        ' line in file order, duplicates included. For example, "Ann", "", " Bob " gives the items
        ' "", "Ann", "Bob" and CNT=2.
        For Each CBO In pCBOAR
            CNT = 0

            CBO.Items.Clear()
            CBO.Items.Add("")
            For Ndx = 0 To PriceGroupAr.Length - 1
                PriceGroupAr(Ndx) = Trim(PriceGroupAr(Ndx))
                If PriceGroupAr(Ndx) = "" Then
                    Continue For
                End If
                CNT = CNT + 1

                'IT7631
                'now populate
                CBO.Items.Add(PriceGroupAr(Ndx))
            Next Ndx
        Next

        PopulateAssociates = True

PopulateAssociatesExit:
        ' CNT restarts for every combo, so the logged count is that of the last combo.
        Call fnDebug("Populate Associates " & PopulateAssociates & " " & pOutReason & " Cnt=" & CNT)
        WhereAT = "Populate Associates Exit "
        Exit Function

' The handler offers Yes to continue, No to terminate and Cancel to stop, then exits with False.
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Populate Associates err=" & Ern & " " & Erd & " file=" & TheFFN
        If MyTesting Then
            Stop
            Resume
        End If
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume PopulateAssociatesExit
    End Function

    '7/3/2009
    'IT12223
    Private Sub chkReplaceTransType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplaceTransType.CheckedChanged

        RepTrnsType()
    End Sub

    '7/3/2009
    'IT12223
    Private Sub RepTrnsType(Optional ByRef pForce As Boolean = False)

        ' pForce reloads the replacement table even when the box is unchecked.
        If chkReplaceTransType.Checked OrElse pForce = True Then
            ' GetReplFile fills the match array, the replacement array and the count by reference;
            ' on failure they are left as GetReplFile left them.
            If GetReplFile("TrnsType", RepTrnsTypeFndAR, RepTrnsTypeAR, RepTrnsTypeNdx, 0, Nothing, Nothing, TabName) = False Then

                Exit Sub
            End If
        ElseIf chkReplaceTransType.Checked = False AndAlso RepTrnsTypeNdx > 0 Then
            ' Unchecking the box with a loaded table shrinks both arrays to a single element and
            ' sets the count to 0.
            RepTrnsTypeNdx = 0
            ReDim RepTrnsTypeFndAR(RepTrnsTypeNdx)
            ReDim RepTrnsTypeAR(RepTrnsTypeNdx)
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking starts the update check only when the label text contains "is an update
    ''' available".
    ''' </summary>
    Private Sub lblCopyRight_DblClick(eventSender As Object, eventArgs As EventArgs) Handles lblCopyRight.DoubleClick
        'IT13800 updating menu
        If InStr(lblCopyRight.Text, "is an update available") > 0 Then frmProductUpdate.DoCheckForUpdate()
    End Sub

    'IT13383 - renew menu item
    Private Sub PayForToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PayForToolStripMenuItem.Click
        ' Renewal is handled entirely by DoPayForRenewal.
        Call DoPayForRenewal()
    End Sub

    ''' <summary>
    ''' Returns True when the comparison ran, whether or not the IP changed, and False when it was
    ''' skipped.
    ''' </summary>
    Public Function CheckIPNumber(Optional pForce As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim ExitUpdate As Boolean
        Dim DoneOnce As Boolean
        Dim InsertClipBoard As String

        InsertClipBoard = ""

        ' The saved IP is loaded into the settings label only when the label is empty, so a value
        ' already shown takes priority.
        TheFFN = CTLPath & "LastIP.dat"
        If My.Computer.FileSystem.FileExists(TheFFN) = True AndAlso FormSettings.lblThisWorkStationsIPNoPrev.Text = "" Then
            FormSettings.lblThisWorkStationsIPNoPrev.Text = My.Computer.FileSystem.ReadAllText(TheFFN)
        End If

        DoneOnce = False

        ' AndAlso binds tighter than OrElse, so an empty current IP always skips the check, while
        ' an empty previous IP skips it only when pForce is False.
        If pForce = False AndAlso FormSettings.lblThisWorkStationsIPNoPrev.Text = "" OrElse ThisWorkStationsIPNo = "" Then
            Call fnDebug("Check IP Number - no IPs " & FormSettings.lblThisWorkStationsIPNoPrev.Text & "/" & ThisWorkStationsIPNo)
        Else
            ' Without pForce, the user's "don't notify" setting suppresses the alert.
            If pForce = False AndAlso FormSettings.chkLastIpChangeNotifyDont.Checked = True Then
                'do not give alert message
            Else
                ' At most one alert is raised: the loop ends at the first {ODBC} cart, or after
                ' the first cart when pForce is set.
                For Each CBO In cboCart
                    If pForce OrElse (CBO.Text <> "" AndAlso CBO.Text.EndsWith("{ODBC}")) Then
                        ExitUpdate = True
                        If Trim(ThisWorkStationsIPNo) <> Trim(FormSettings.lblThisWorkStationsIPNoPrev.Text) Then
                            InsertClipBoard = ""
                            ' The new IP is put on the clipboard unless clipboard use is disabled,
                            ' and the message says so.
                            If bClipBoardDisabled = False Then
                                'IT14007 send the current IP# to the user's clipboard for pasting
                                Clipboard.Clear()
                                Clipboard.SetText(ThisWorkStationsIPNo)
                                InsertClipBoard = " New IP# now in clipboard for pasting "
                            End If
                            lblMsg.Text = "Your workstation's (this computer) IP# has changed. It was " & FormSettings.lblThisWorkStationsIPNoPrev.Text & " now is " & ThisWorkStationsIPNo & vbCrLf & "If your database/server uses your ip# in it's firewall or other security settings it will have to be changed." & vbCrLf & ChrW(13) & ChrW(10) & InsertClipBoard & vbCrLf & ChrW(13) & ChrW(10)
                            pOutReason = lblMsg.Text
                            ErrorLogHandling.DoErrorsNoReturn(lblMsg.Text, "WARNING" & vbTab & vbTab & vbTab & lblMsg.Text, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            ' retB is shared state here; a Cancel left in it skips the rest of the
                            ' loop handling.
                            If retB = MsgBoxResult.Cancel Then
                                GoTo CheckIPNumberDone
                            End If
                        End If
                        Exit For
                    End If
                    If pForce = True Then
                        Exit For
                    End If
                Next

                CheckIPNumber = True
            End If
        End If

CheckIPNumberDone:

        ' The current IP is saved only when the previous and current labels differ, so the next
        ' run compares against it.
        If DoneOnce = False AndAlso ThisWorkStationsIPNo <> "" AndAlso (Trim(FormSettings.lblThisWorkStationsIPNoPrev.Text) <> Trim(FormSettings.lblThisWorkStationsIPNo.Text)) Then
            My.Computer.FileSystem.WriteAllText(TheFFN, ThisWorkStationsIPNo, False)
        End If
        Call fnDebug("Check Ip Number Exit " & CheckIPNumber & " " & pOutReason & " ThisIp=" & ThisWorkStationsIPNo & " " & Trim(FormSettings.lblThisWorkStationsIPNo.Text) & " " & Trim(FormSettings.lblThisWorkStationsIPNoPrev.Text))

    End Function

    ''4/3/2017
    Private Sub SupportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupportToolStripMenuItem.Click

        ' Opens the support page with the default handler, using AaaTeXEXEPath as the working
        ' directory.
        retB = CommonM.ShellExecute(0, vbNullString, "https://www.LorveTor.com/Support.htm", vbNullString, OSCommon.AaaTeXEXEPath, SW_SHOWNORMAL)
    End Sub

    'Private 
    Sub mnuSeeReleaseNotes_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuSeeReleaseNotes.Click
        Dim RepFFN As String = "ReleaseNotes.txt"
        Dim FFN As String

        ' ReleaseNotes.txt is looked for in the product path and opened with its associated
        ' program.
        FFN = ProdPath & RepFFN
        If My.Computer.FileSystem.FileExists(FFN) Then
            retB = CommonM.ShellExecute(0, Nothing, FFN, Nothing, OSCommon.AaaTeXEXEPath, SW_SHOWNORMAL)
        Else
            'if no local data path for VelmeLor was file there?
            RetB = MsgBox(RepFFN & " not available. Try downloading from our web site?", MsgBoxStyle.YesNo)
            If RetB <> MsgBoxResult.Yes Then Exit Sub
            RepFFN = "https://www.LorveTor.com/Doc/VelmeLor/" & RepFFN

            retB = CommonM.ShellExecute(0, vbNullString, RepFFN, vbNullString, OSCommon.AaaTeXEXEPath, SW_SHOWNORMAL)
        End If
    End Sub

    'IT14039
    Private Sub SeeReleaseNotesFromOurWebSiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeeReleaseNotesFromOurWebSiteToolStripMenuItem.Click
        Dim RepFFN As String = "ReleaseNotes.txt"

        RepFFN = "https://www.LorveTor.com/Doc/VelmeLor/" & RepFFN

        ' Always opens the web copy, even when a local one exists.
        retB = CommonM.ShellExecute(0, vbNullString, RepFFN, vbNullString, OSCommon.AaaTeXEXEPath, SW_SHOWNORMAL)
    End Sub

    'IT14305
    Private Sub SysTrayTo(ByVal pMsg As String, Optional pTimeOut As Integer = 3000, Optional ByRef pOutReason As String = "")
        ' The tray icon takes the form's icon and becomes visible before the form hides, so the
        ' program stays reachable.
        NotifyIcon1.Icon = Me.Icon
        NotifyIcon1.Visible = True
        ' Minimize the form
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.Hide()
        ' The balloon uses pTimeOut in milliseconds, 3000 by default.
        NotifyIcon1.ShowBalloonTip(pTimeOut, "VelmeLor", pMsg, ToolTipIcon.Info)
    End Sub

    'IT14305
    Private Sub SysTrayMenuOpen_Click()
        ' The form is shown before its state is restored, which brings it back from the minimized,
        ' hidden state set by SysTrayTo.
        Me.Show()
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
    End Sub

    'IT14305
    Private Sub SysTraySet()
        Call fnDebug("SysTray Set Entered ")

        ' Each call builds new items and a new menu strip, so callers check NotifyIcon1.Visible
        ' first to avoid building it twice.
        mnuDisplayForm = New Windows.Forms.ToolStripMenuItem("Display form")
        mnuSep1 = New System.Windows.Forms.ToolStripSeparator()

        SysTrayMenuQuit = New System.Windows.Forms.ToolStripMenuItem("Quit")

        SysTrayMenuCloseSave = New Windows.Forms.ToolStripMenuItem("Save/Close")

        SysTrayMenuOpen = New Windows.Forms.ToolStripMenuItem("Open")

        SysTrayMenu = New Windows.Forms.ContextMenuStrip()

        'IT8285
        SysTrayMenu.Items.AddRange(New Windows.Forms.ToolStripItem() {SysTrayMenuOpen, Me.mnuSep1, SysTrayMenuCloseSave, SysTrayMenuQuit})
        ' The menu has to be attached to the icon before handlers are wired and the form is
        ' hidden.
        NotifyIcon1.ContextMenuStrip = SysTrayMenu
        ' The click handlers are attached to the items created just above.
        Call SystrayHandlers()

        Call SysTrayTo("VelmeLor running in background ")
        ' The timer interval is set to 5000 ms once the program moves to the tray.
        Timer1.Interval = 5000
    End Sub

    Private Sub SysTrayMenuQuit_Click()
        Call fnDebug("SysTray Menu Quit Entered ")
        ' Quit ends the program through CloseEnd without saving.
        CloseEnd()
    End Sub

    'IT14305
    Private Sub SysTrayCloseSave_click()
        Call fnDebug("SysTray Close Save Click Entered ")
        ' iniChanged is forced to True so that SaveSettings writes the settings before the program
        ' exits.
        iniChanged = True
        Call SaveSettings()
        CloseEnd()
    End Sub

    'IT8285 event handles for the sys tray
    Private Sub SystrayHandlers()
        Call fnDebug("SysTray Handlers Entered ")

        ' The lambdas drop the sender and event arguments, because the target subs take none.
        AddHandler SysTrayMenuOpen.Click, Sub() SysTrayMenuOpen_Click()

        AddHandler SysTrayMenuQuit.Click, Sub() SysTrayMenuQuit_Click()

        AddHandler SysTrayMenuCloseSave.Click, Sub() SysTrayCloseSave_click()
    End Sub

    'IT7301
    Private Sub SystrayTestBallon(ByVal pMsg As String)
        ' A fixed 2-second balloon on the existing tray icon.
        NotifyIcon1.ShowBalloonTip(2000, "VelmeLor", pMsg, ToolTipIcon.Info)
    End Sub

    Private Sub mnuDisplayForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shows this form modally.
        Call Me.ShowDialog()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'IT14305
        Call fnDebug("Main Form Closing ")

        ' Only a user close with the tray icon visible asks whether to stay in the background.
        If e.CloseReason = CloseReason.UserClosing Then
            If NotifyIcon1.Visible = True Then
                Call fnDebug("Keep program running in background (SysTray) ")
                retB = MsgBox("Keep program running in background (SysTray)?", MsgBoxStyle.YesNo)
                If retB = MsgBoxResult.Yes Then
                    ' Minimize the form
                    Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
                    Hide()
                    e.Cancel = True
                Else
                    ' After No the icon is hidden, so the checks below let the close go ahead.
                    NotifyIcon1.Visible = False
                End If
            End If
        End If

        ' On Windows shutdown or owner close, the form is disposed.
        If e.CloseReason = CloseReason.WindowsShutDown OrElse e.CloseReason = CloseReason.FormOwnerClosing Then
            Dispose()
        ElseIf e.CloseReason = CloseReason.UserClosing AndAlso NotifyIcon1.Visible = True Then
            ' A user close with the icon still visible is cancelled and the form hidden, which
            ' matches the Yes path above.
            e.Cancel = True
            Hide()
        ElseIf e.CloseReason = CloseReason.FormOwnerClosing OrElse e.CloseReason = CloseReason.ApplicationExitCall OrElse e.CloseReason = CloseReason.UserClosing OrElse e.CloseReason = CloseReason.None Then
            L = L
        End If

    End Sub

    'IT8285
    Private Sub MinimizeToSysTrayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MinimizeToSysTrayToolStripMenuItem.Click
        ' Does nothing if the program is already in the tray.
        If NotifyIcon1.Visible = False Then
            Call SysTraySet()
            chkSysTray.Checked = True
            MinimizeToSysTrayToolStripMenuItem.Visible = False
        End If
    End Sub

    'IT8285
    Private Sub chkSysTray_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSysTray.CheckedChanged

        ' Changes made while loading or clearing, when MainComplete is False, are ignored, so
        ' restoring the saved setting does not send the form to the tray.
        If MainComplete = False Then
            'IT15167
            Exit Sub
        End If

        If chkSysTray.Checked = True Then
            If NotifyIcon1.Visible = False Then
                Call SysTraySet()
                MinimizeToSysTrayToolStripMenuItem.Visible = False
            End If
        Else
            ' Unchecking hides the tray icon and shows the menu item again so the tray can be
            ' re-entered.
            NotifyIcon1.Visible = False
            MinimizeToSysTrayToolStripMenuItem.Visible = True
        End If

    End Sub

End Class
