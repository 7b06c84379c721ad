Imports System.ComponentModel
Imports System.IO      ' 20110517 pickticket writing 
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Net.Mail
Imports System.Xml
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the one-time start-up of the main window. It resets the order-tracking arrays and
    ''' parent-item globals, opens the error log and reads the settings file, and when no server is
    ''' stored it discovers servers and builds the point-of-sale connection string. It then opens
    ''' the company file (QBInit runs only when QBPOSOpen succeeds), fills currencies and
    ''' associates, reads the settings again and prunes old files. Menus and store tabs are shown or
    ''' hidden by the licence level in thisPV, and the update, currency, activation and licence-date
    ''' checks that follow can disable the tabs and action buttons. A command line such as
    ''' '/DOWNLOAD' is acted on near the end. MainComplete makes a later call return early, and
    ''' pOutReason gathers failure text from the currency and associate steps.
    ''' </summary>
    Private Sub frmMain_logical_Form(Optional ByRef pOutReason As String = "")                                  ' 20130721 Refactored out of original form load method for debuggery a few more levels down.

        Dim aj As Boolean
        Dim S As String
        Dim S1 As String
        Dim X As String
        Dim CNT As Short                                       '20150416 Used to be as boolean
        Dim j As Short
        Dim p As Short
        Dim w As Short
        Dim k As Short
        Dim i As Short
        Dim Y As String
        Dim timerStop As Boolean
        Dim sAR() As String
        ' The reason starts empty so that a caller sees only text from a step in this run that
        ' failed.
        pOutReason = "" ' 20130721 Now an alias pOutReason.
        ' Order ID tracking restarts at zero, and both the order array and the imported array get
        ' upper bound 100, which is 101 slots.
        OrderIDCnt = 0
        ReDim OrderIDAR(OrderIDCnt + 100)
        ReDim OrderIDImportedAR(OrderIDCnt + 100)
        UseSysFileBol = False    ' 20070810 clear this so we don't get one from a previous login
        Timer1.Enabled = False

        Timer1.Interval = TimerSave
        dtpForceTransDate.Value = DateAndTime.Today
        ParentItemGlobal = cboItemsParent.Text
        ParentItemGlobalListID = ""
        ParentItemGlobalOrTypeStr = ""
        ParentItemGlobalOrType = CType(-3, Interop.qbposfc4.ENItemType)
        ParentItemGlobalOrTypeCodeStr = ""
        ParentItemGlobalItemXPtr = -333

        ' The caption is saved before any later step can put text in front of it, for example
        ' 'Trial Expired '.
        CaptionOrig = Me.Text ' 20080406

        CurrDateYYYYMMYY = GetDateTimeDBFormat(Today, DateTime.MinValue, " ")                ' 20090323 move this down so other station can over ride...

        ' Resume Next lets the window-position capture go ahead even if reading Top or Left
        ' raises; the positions are kept in twips for the VB6 compatibility helpers.
        On Error Resume Next
        WBfrmVis = False ' 20080910
        WBVis = False
        OrigTopFrmMain = VB6.PixelsToTwipsY(Me.Top)
        OrigLeftFrmMain = VB6.PixelsToTwipsX(Me.Left)

        ' From here to the next Resume Next, any error jumps to CommonErrHand, which shows one
        ' message and goes to ContinueLogical, so the rest of the load is skipped.
        On Error GoTo CommonErrHand ' 20060525 for debuging debug

        ' Error log BEGIN

        OpenErrLog("OUTPUT", True, True)

        ' ReDim takes an upper bound, so each SQL array gets one slot more than the store count;
        ' both are sized again after FillStoreCurrent because the store list can change.
        CNT = cboStoreCurrent.Items.Count
        ReDim SQLRsAR(CNT)
        ReDim SQLCNar(CNT)

        ' This flag is set only near the end of a full load, so a later call stops here, after the
        ' log is opened and the SQL arrays are resized but before the settings are read again.
        If MainComplete Then Exit Sub

        ' The country list starts with a blank entry, and the country check further down treats a
        ' blank combo as no switch.
        cboQBCountry.Items.Clear()
        cboQBCountry.Items.Add("")

        cboQBCountry.Items.Add("US")
        cboQBCountry.Items.Add("CA")
        cboQBCountry.Items.Add("NZ")
        cboQBCountry.Items.Add("SN")
        cboQBCountry.Items.Add("UK")

        ItemIndex4BlankName = -111
        ItemIndex4UnknownName = -111
        ItemListID4BlankName = ""
        ItemListID4UnknownName = ""

        fnDebug("Form_Load Entered ", 5, False, True, True, False, False, 100000, 10000000)


        ' Read INI BEGIN

        LoadOtherFormsB4ReadINI()

        ' B2 and TestStr are copied from the settings form loaded just above, and they are copied
        ' again before ReadIni.
        B2 = FormSettingsBase.chkBypassItemQuery.Checked ' because this is running set up for more.
        TestStr = FormSettingsBase.txtTest.Text

        DoItHouseKeeper("")

        ' sAR holds wildcard control-name patterns that are passed to ReadIni as its fourth
        ' argument; it has room for nine entries, and CNT stops at 4 after five are filled.
        ReDim sAR(8)
        CNT = 0

        sAR(CNT) = "???Byp*"

        CNT = CNT + 1
        sAR(CNT) = "???Iterat*"

        CNT = CNT + 1 ' 20110624
        sAR(CNT) = "chkSystemService*"
        CNT = CNT + 1
        sAR(CNT) = "cboServers*" ' 20170126
        CNT = CNT + 1
        sAR(CNT) = "chkQBPOSPractice"


        ' The server list is cleared to a single blank entry, so a blank Text after ReadIni means
        ' that no server was stored.
        cboServers.Items.Clear()
        cboServers.Items.Add("")
        B2 = FormSettingsBase.chkBypassItemQuery.Checked ' because this is running set up for more.
        TestStr = FormSettingsBase.txtTest.Text
        ' Once this is set, errors no longer reach CommonErrHand, so a failing step moves on to
        ' the next line until the handler is set again near the IP check.
        On Error Resume Next  ' 20110603  sometimes the ini is corrupted 
        ReadIni(Me, False, True, sAR, "")

        fnDebug("Load main cboServers=" & cboServers.Text, 5, False, True, True, False, False, 100000, 10000000)


        If cboServers.Text = "" Then ' different password for each data file to save typing it over again.
            fnDebug("main logical form go Get New Servers ", 5, False, True, True, False, False, 100000, 10000000)
            If Not GetNewServers("") Then
                ' A failure is only logged together with Msg, and the load goes on without a
                ' connection string.
                fnDebug("main logical Back Get New Servers failed " & Msg, 5, False, True, True, False, False, 100000, 10000000)
            Else
                ' Exactly two items means the blank entry plus one server. That server is split on
                ' QBPOSConnStrDlm into three parts: with parts A, B and C the string becomes
                ' 'Computer Name=A;Company Data=B;Version=C'.
                If cboServers.Items.Count = 2 Then
                    CommonM.sAR = Split(cboServers.Items(1), QBPOSConnStrDlm)
                    QBPOSOpenConnString = "Computer Name=" & CommonM.sAR(0) & ";Company Data=" & CommonM.sAR(1) & ";Version=" & CommonM.sAR(2)
                End If
            End If
            fnDebug("main logical Back from Get New Servers  ", 5, False, True, True, False, False, 100000, 10000000)
        End If

        ' Iteration counts as supported only when the maximum iteration box parses to a number
        ' above zero; Val of blank or non-numeric text gives 0, which turns it off.
        IterationSupportedBol = (Val(FormSettingsBase.txtIterationMax.Text) > 0)


        ' Country changes only when the stored country and the combo are both non-blank and
        ' differ. A blank combo during start-up leaves Country as it is, and a blank Country is
        ' never filled from the combo here.
        If cboQBCountry.Text <> Country Then
            If Country <> "" Then
                If cboQBCountry.Text <> "" Then ' then you are switching countries, otherwise it goes blank durring initi
                    fnDebug("frm main logical - switching country from " & Country & " to QB " & cboQBCountry.Text, 5, False, True, True, False, False, 100000, 10000000)
                    Country = cboQBCountry.Text ' HIGHLY UNTESTED
                End If
            End If
        End If

        ' Ticking the online edition box sets both online flags; leaving it unticked leaves them
        ' as they were.
        If chkOnlineEdition.Checked Then
            DoingQBOE = True
            ItIsQBOE = True
        End If
        On Error Resume Next

        LoadOtherFormsNOQB()
        On Error Resume Next

        ReDim sAR(1)
        ' The cart combos are filled before the company file is opened, so they are filled even
        ' when the open fails.
        FillCBOCart("")
        ' QBInit runs only after a successful open. On failure the message is shown and thisPV is
        ' set to 10, which the level checks below treat as the top level, so the numbered-tab
        ' removal loop is skipped.
        If QBPOSOpen("", False, True, "", "") Then
            fnDebug("Log Form Go doing QB Init (7126)", 5, False, True, True, False, False, 100000, 10000000)
            Call QBInit("")
        Else
            fnDebug("Load QB unattended - Not Opened ", 5, False, True, True, False, False, 100000, 10000000)
            lblMsg.Text = "QuickBooks Point Of Sale® not opened  "
            thisPV = 10 ' 20121108a
        End If

        ' The file list gets Pth and the pattern from txtPattern here, and it is set again after
        ' the second ReadIni because that read can change both.
        filXLS.Path = Pth
        filXLS.Pattern = txtPattern.Text
        filXLS.Refresh()

        lblPath.Text = Pth

        On Error Resume Next

        ' The original widths of the account combos and the starting state of the online edition
        ' box are kept before later steps can change them.
        cboAccntOrigWidth = cboAccntIncome.Width ' 200800724

        OriginalchkOnlineEdition = chkOnlineEdition.CheckState
        cboAccntDepositToOrigWidth = cboAccntDepositTo.Width

        ' ================================================================ ' 20130721 Refactored out of original form load method for debuggery a few more levels down.

        If Not PopulateStoreCurrencies(pOutReason) Then ' 20150125
            j = j
        End If

        ' When PopulateAssociates fails and retB is 2, the rest of the load is skipped; any other
        ' failure carries on.
        If Not PopulateAssociates(Me.cboRep, pOutReason) Then
            If retB = 2 Then GoTo ContinueLogical
        End If

        ' The server text is saved around the second ReadIni and put back if it was non-empty, so
        ' this read cannot replace a server that was stored or discovered above.
        S = cboServers.Text
        ReadIni(Nothing, True, QBPOSOpened, Nothing, "") ' 20140803 seen one case of ini corruption in the field.
        If Not S = "" Then
            cboServers.Text = S
        End If
        ' Val turns the debug level text into a number, giving 0 when the box is blank; the value
        ' is read again after later steps reload the settings forms.
        DebugLevel = Val(FormSettingsBase.txtDebugLevel.Text)

        ' When OsIsVista is set, a file list path that still points inside the program's Program
        ' Files folder is replaced with ProdPath and refreshed.
        If OsIsVista Then
            S = filXLS.Path
            If InStr(S, "\Program Files\LorveTor\LorveTor") > 0 Then ' if they don't get behind on versions.
                filXLS.Path = ProdPath '  20090403
                filXLS.Refresh()
            End If
        End If
CheckDesignerStudBegin:
        CheckDesignerStud("Load Logical after Read inis", False, "") ' 20120213 see if we want a designer stud on in this set up.
        ' 20090405 cant get it to update from the code change of the path need these line to press the button. to clear out the already chosen file that clears the exact path matches.
        filXLS.Pattern = txtPattern.Text
        filXLS.Refresh()
        lblPath.Text = Pth  ' now since one is going in the .ini make sure it is shown here 


        SetMaxBasedOnLevel() ' 20151103 Need to delay this until after FormSettingsBase has been loaded with the value from the ini.

        ' Old files are pruned only outside testing. Each call gets a folder, a file pattern and
        ' an age in days; most ages come from the settings form, exe and ini backups use a fixed
        ' 370, and temporary '~' files use 1.
        If Not MyTesting Then
            On Error Resume Next ' 20120119 silence some errors seen in undefined test systems in the field.

            DeleteOldFiles(ProdPath, "Debug*.log", FormSettingsBase.txtDeleteDaysDebugErr.Text, "_", "", False)
            DeleteOldFiles(ProdPath, "Err*.log", FormSettingsBase.txtDeleteDaysErrLog.Text, "_", "", False)
            DeleteOldFiles(ProdPath, "Trns*.log", FormSettingsBase.txtDeleteDaysErrLog.Text, "_", "", False)
            DeleteOldFiles(ProdPath, "All*.log", FormSettingsBase.txtDeleteDaysErrLog.Text, "_", "", False) ' 20110215
            DeleteOldFiles(DataPath, "LorveTorDownload*.txt", FormSettingsBase.txtDeleteDays.Text, "_", "", False)
            DeleteOldFiles(LorveTorProdExePath, "*_*exe.BAK", 370, "_", "", False) ' 20171002 we dont need a bunch of versions sitting around
            DeleteOldFiles(DataPath, "*.tdt", FormSettingsBase.txtDeleteDays.Text, "_", "", False)
            DeleteOldFiles(DataPath, "*.XML", FormSettingsBase.txtDeleteDays.Text, "_", "", False)
            DeleteOldFiles(ProdPath, "LorveTorDownload*.XML", FormSettingsBase.txtDeleteDays.Text, "_", "", False)
            DeleteOldFiles(ProdPath, "LorveTorDownload*.JSON", FormSettingsBase.txtDeleteDays.Text, "_", "", False)
            DeleteOldFiles(ProdPath, "LorveTorMagentoAPI*.log", FormSettingsBase.txtDeleteDaysDebugErr.Text, "_", "", False)
            DeleteOldFiles(ProdPath, "~*.*", 1, "_", "", False) ' 20090423
            DeleteOldFiles(ProdPath, "*_*ini.BAK", 370, "_", "", False)
            DeleteOldFiles(LorveTorProdExePath, "*_*exe.BAK", 370, "_", "", False)

            On Error Resume Next

        End If
        On Error Resume Next
        ' LoadOtherForms runs with errors ignored, so a form that fails to load does not stop
        ' start-up.
        LoadOtherForms("")

        ' if there is an update then lets display that to the user by changing the copyright message.

        If Not FormSettings.chkDontCheckUpdates.Checked Then
            If frmProductUpdate.ProductUpdateCheckIfThereIsUpdate(Y, "") Then
                S = frmProductUpdate.ProductUpdateGetVer("", S1, X, False)
                lblCopyRight.Text = lblCopyRight.Text & " There is an update available - Bld " & X & " Double click here to download update "
                lblCopyRight.ForeColor = Color.Red

            End If
        End If


        On Error Resume Next

        ' AfterQBInit sits outside the QBPOSOpen branch, so it runs even when the company file did
        ' not open.
        AfterQBInit()

        j = 0

        ' of interest mostly to me for testing.
        ReDim V(0)
        V(j) = "txtDebugLevel"

        j = j + 1

        DebugLevel = Val(FormSettingsBase.txtDebugLevel.Text)

        On Error Resume Next
        ' The download form's starting position is saved with errors ignored; unlike the main
        ' form's twips above, this value is in pixels.
        OrigTopFrmWebDownload = frmWebDownLoad.Top

        OrigLeftFrmWebDownload = frmWebDownLoad.Left

        DebugLevel = Val(FormSettingsBase.txtDebugLevel.Text)

        ' The custom-field name and value arrays get upper bound 5 for items and 15 for customers,
        ' which is 6 and 16 slots.
        ReDim CustomFldNames4ItemsCboAR(5) ' 20070709  Was 4, 20080520 made it 5
        ReDim CustomFldValues4ItemsCboAR(5) ' 20070709  Was 4, 20080520 made it 5
        ReDim CustomFldNames4CustomersCboAR(15)
        ReDim CustomFldValues4CustomersCboAR(15)

        ' The internal menu is shown only in testing, and the merge button is enabled only there.
        If MyTesting = True Then ' 20130823 changed to using a global
            mnuSpecialInternal.Visible = True
            Me.cmdMergeDownloadedFiles.Enabled = True
        Else
            mnuSpecialInternal.Visible = False
        End If

        ' thisPV is the licence level. Below 1, the seven view menus from TabWebEn on, the edit
        ' and view menus and three frames are hidden. At levels 1 and 2, the view, download,
        ' polling, pick ticket and store menus are hidden. At 3 or above outside testing, the view
        ' menus from TabWeb2En to TabWebLastEn are unchecked and disabled.
        If thisPV < 1 Then ' default version which hides tabs that we don't want to show
            For j = 0 To 6
                mnuViews(TabWebEn + j).Visible = False ' userTab
            Next j
            mnuEdit.Visible = False
            fraPro.Visible = False
            fraShipMethod.Visible = False
            fraMoreSettings.Visible = False
            mnuView.Visible = False
            j = j ' debug stop
            lblMsg.Text = "Select file to Integrate"
        Else
            If thisPV < 3 Then ' lite version which hides other tabs that we don't want to show
                mnuView.Visible = False ' no views  userTab
                mnuSpecialInternal.Visible = False
                mnuAssignWebStore.Visible = False
                mnuBarCoding.Visible = False
                mnuDownload.Visible = False
                mnuEditStores.Visible = False      ' these stay in the db but do not show up and cant be deleted at this point 20080515
                mnuPollingControls.Visible = False
                mnuPickTicketsWrite.Visible = False

                mnuPollingStart.Visible = False
                mnuPollingStop.Visible = False
                mnuQBFileSettings.Visible = False

                mnuSeeResults.Visible = False
                mnuStoreSettingsAddtl.Visible = False
                '
            ElseIf Not MyTesting Then
                'this is the enterprise version which has most of them on so this section doesnt need to modify a default true' userTab
                For j = TabWeb2En To TabWebLastEn
                    mnuViews(j).Checked = False
                    mnuViews(j).Enabled = False
                Next j
                '
            End If ' If thisPV < 3 Then ' lite version 
        End If 'If thisPV < 1 Then

        ' The block above hides the view menu below level 3, so tabs are matched to the view menus
        ' only from level 3 up.
        If mnuView.Visible Then
            Call SetTabsToMnuViews()
        End If
        ' end of change shell based on version  

        If bTrialExpired Then
            ' An expired trial puts a label on the message and the caption, shows an error with a
            ' yes/no prompt, and ends the load here. MainComplete stays false, and the currency
            ' and command-line steps never run.
            lblMsg.Text = "Trial Expired"
            Me.Text = "Trial Expired " & Me.Text

            DoErrorsNoReturn(lblMsg.Text, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

            Exit Sub ' Donot go any farther
        End If

        ' An empty cart text for this store means nothing has been picked yet. The cart gets the
        ' first tab order, the order tab is selected, and a bold prompt with its label is shown.
        If Len(cboCart(ThisStoreNdx).Text) = 0 Then ' if first run everytime.  Could have other tests here to see if something changed.

            cboCart(ThisStoreNdx).TabIndex = 0
            SSTab1.SelectedIndex = TabWebEn ' ords tab now
            lblMsg.Text = "Please pick an Inteface/Web Store/cart"
            lblMsg.Font = VB6.FontChangeBold(lblMsg.Font, True)
            lbl2(0).Visible = True
        End If

        ' fix so no broken tabs are seen.
        If Not MyTesting Then

            ' Outside testing, RemoveTabPages strips tabs first. k is then the highest store tab
            ' number kept for the level: 1 at level 3, 3 at 7, 5 at 8 and 20 at 9 or above. Any
            ' other level leaves k at its starting 0.
            RemoveTabPages(SSTab1, False)
            '
            If thisPV = 3 Then ' 20121023          
                k = 1           ' just hide all base tabs in the UI Designer if you buy the UI desinger version 
            ElseIf thisPV = 7 Then ' advantage version ' 20121022 different versions give access to diffrent numbers of tabs.
                k = 3
            ElseIf thisPV = 8 Then ' byfar the more expensive version QuickBooks & QuickBooks Online Edition or POS /integrator 1:1 or many shopping cart onnections. ' 20121107
                k = 5
            ElseIf thisPV >= 9 Then ' 20121107 special developed features to run on many modules  ' 20140421 not all like this yet.
                k = 20

            End If
            ' Below level 9, a tab named TABSTORE followed by a number above k is removed. At
            ' level 7, 'TabStore4' gives 4, which is above 3, so that tab goes. A name with no
            ' number gives Val 0 and stays.
            If thisPV < 9 Then ' 20121023 Kill all webstore tabs if the designer
                For Each TABPage In SSTab1.TabPages

                    S1 = UCase(TABPage.Name)
                    If Not S1 = "" Then
                        If S1.StartsWith("TABSTORE") Then
                            S = Mid(S1, 9)
                            j = Val(S)
                            If j > k Then 'let these stay
                                SSTab1.TabPages.Remove(TABPage)
                            End If
                        End If


                    End If
                Next
            End If
        End If
        '

        ' get rid of "site not set up tabs"


        k = 0

        ' get rid of not set up tabs
        For j = SSTab1.TabPages.Count - 1 To 6 Step -1

            ' The loop walks backwards from the last tab down to index 6, so a removal does not
            ' shift the tabs still to be visited. Any TABSTORE tab there other than TABSTORE1 and
            ' TABSTORE2 is removed and counted in k, and tabs 0 to 5 are never touched.
            TABPage = SSTab1.TabPages(j)

            S = UCase(TABPage.Name)
            If S.StartsWith("TABSTORE") Then
                If Not S = "TABSTORE1" Then ' 20190521
                    If Not S = "TABSTORE2" Then ' 20190521
                        SSTab1.TabPages.Remove(TABPage)
                        k = k + 1
                    End If
                End If

            End If
        Next

        cboCart(0).Visible = False ' just to block any attempts to make selections from this.
        cboCart(1).Visible = False ' just to block any attempts to make selections from this.
        Label65.Text = "Base URL or Connection String  for the Web Site                      Transaction No Prefix                                   Currency="
        _lbl_16.Text = Label65.Text       ' order download tab same as upload tab

        ' The store list is refilled, and the SQL arrays are resized again to one slot more than
        ' the new store count.
        FillStoreCurrent() ' 20131024
        CNT = cboStoreCurrent.Items.Count
        ReDim SQLRsAR(CNT)
        ReDim SQLCNar(CNT)
        ' 20110302 lets make them smile with a demo. 
        If (pvTrial OrElse IsSampleCompany) Then ' 20150207
            ' The demo welcome appears only for a trial or sample company, with its option ticked,
            ' outside testing and when the company file opened; it is then kept on top.
            If chkShowDemoWelcome.Checked Then
                If Not MyTesting Then
                    If QBPOSOpened Then
                        frmDemoWelcome.Show()
                        SetWindowAlwaysOnTop(frmDemoWelcome)
                    End If
                End If
            End If
        End If
        ' end of 20110302
        Call AdjustFraBase(Nothing, Nothing) ' 20150424 shouldnt be needed but in a rage looking for the size errors.
        ' When the store combo is disabled and holds a single store, that store is selected so
        ' that a current store always exists.
        If Not cboStoreCurrent.Enabled Then
            If (cboStoreCurrent.Items.Count = 1) Then
                cboStoreCurrent.SelectedIndex = 0
            End If
        End If

        GetINIFFN(Me.Name, False, "") ' 20170105 if opened multi times then FormSettings take of the copy number

        ' 20100211          Fix missing Currency Codes or whack missing currencies/rates.
        lblMsg.Text = "Getting Currencies from web "
        lblMsg.Refresh()
        ' MCSetup gets or repairs the currencies, and a failure only adds to pOutReason. Refresh
        ' paints the label at once, because the window does not repaint while this call runs.
        If Not MCSetup(True, pOutReason) Then
            j = j
        End If
        lblMsg.Text = "Return from getting Currencies from web "
        lblMsg.Refresh()

        ' From here on, a repeat call to this method exits early near the top.
        MainComplete = True ' 20080323

        SSTab1.Enabled = True

        SetCtls(True)

        ' 20130829 reorganized down here the command line processing.
        If Len(MyCommand) > 0 Then ' set in Sub Main
            ' With no slash, DoTheFile is called. Otherwise the text after the first slash is
            ' trimmed and uppercased. 'DOWNLOAD' starts a download as if the menu were clicked,
            ' 'TIMER' starts polling as File > Start Polling does (both clear MyCommand, which
            ' PreDoIt would take as the file to import), and anything else, including text with
            ' '=', closes the program with an unknown-command message.
            j = InStr(MyCommand, "/")

            If j = 0 Then
                DoTheFile(MyCommand, "")
            Else
                S1 = UCase(Trim(Mid(MyCommand, j + 1)))
                CommonM.sAR = Split(S1, "=")
                k = UBound(CommonM.sAR) ' if theser is a parameter
                If S1 = "DOWNLOAD" Then
                    fnDebug("Main - command download ", 5, False, True, True, False, False, 100000, 10000000)
                    MyCommand = ""
                    Call mnuDownload_Click(mnuDownload, New System.EventArgs())
                ElseIf S1 = "TIMER" Then
                    MyCommand = ""
                    Call mnuPollingStart_Click(mnuPollingStart, New System.EventArgs())
                Else ' 20150409
                    CloseWmsg("Unknown line command " & MyCommand)
                End If
            End If
        End If
        ' 20080623 make all the subs same width for readability
        If Not MyTesting Then
            ' Outside testing, any tab after the first whose caption starts with 'Tab ' or
            ' 'Internal' is renamed 'N/A'. Its frame is hidden and moved by negating Left, so a
            ' frame at 100 goes to -100.
            For j = 1 To SSTab1.TabPages.Count - 1 ' 20081106 htis should be unneeded
                If Strings.Left(SSTab1.TabPages(j).Text, 4) = "Tab " OrElse Strings.Left(SSTab1.TabPages(j).Text, 8) = "Internal" Then ' 20150304 shorten vars throught this sub
                    SSTab1.TabPages(j).Text = "N/A"
                    B = fraBase(j).Visible
                    fraBase(j).Visible = False
                    S = fraBase(j).Text

                    B = fraBase(j).Visible
                    fraBase(j).Left = -fraBase(j).Left
                End If
            Next
        End If
        ' 20140113 Move slow loaders down here.

        If (cboPaymentItem.SelectedIndex < 0) Then ' 20170328
            If cboPaymentItem.Items.Count > 0 Then
                cboPaymentItem.SelectedIndex = 0
            End If
        End If


        LoadOtherFormsLast("") ' 20161103 Moved later for easier debugging runs.
        '
        On Error Resume Next
        ' The path label is rebuilt from the file list and always ends in a backslash, so C:\Data
        ' becomes C:\Data\.
        lblPath.Text = filXLS.Path
        If Strings.Right(lblPath.Text, 1) <> "\" Then
            lblPath.Text = lblPath.Text & "\" ' make sure the path ends with a back slash.
        End If
        lblMsg.Text = "Ready, Select Interface from dropdown, then either one of the Download Buttons or select file and Import File"


        ' For a paid copy that has a product message and an end date, the message goes in front of
        ' the ready text. timerStop is set when today is past the grace end date or when
        ' ProductStatus is not 0.
        If pvTrial = False Then
            If Not ProductMsgDate = "" Then
                If ProductEndDate > Date.MinValue Then
                    lblMsg.Text = ProductMsgDate & " " & lblMsg.Text
                    If Not ProductMsgDate = "" Then
                        If ProductEndDate > Date.MinValue Then
                            If Today > ProductEndGraceDateEnd Then
                                timerStop = True
                            End If
                        End If
                    End If
                    If Not ProductStatus = 0 Then ' 20100221 as guard agains a dev machine with an inactive copy

                        timerStop = True

                    End If
                End If
            End If
        End If

        fnDebug("load complete " & Me.Text, 5, False, True, True, False, False, 100000, 10000000) ' 20060525 Error Loging
        On Error Resume Next

        ' With a single store whose first cart text ends in '{File}', the status is shown straight
        ' away.
        If cboStoreCurrent.Items.Count = 1 Then
            If cboCart(0).Text <> "" Then
                If cboCart(0).Text.EndsWith("{File}") Then
                    DoShowStatus()
                End If
            End If
        End If

        ' Errors go to CommonErrHand again from here. A failed IP check is only logged, with its
        ' detail in X.
        On Error GoTo CommonErrHand
        If Not CheckIPNumber(False, X) Then
            fnDebug("Main Load Check ip Number failed " & X, 5, False, True, True, False, False, 100000, 10000000)
        End If 'test for proxy cal will skip 10 sec try and timeout        ' 20090817aa


        ' The activation file path joins CTLPath and ActRegFn. For a paid copy outside testing
        ' with no known customer, a missing file brings a message and a log line. The copy becomes
        ' a trial, and the tabs, the download and go buttons, the edit menu and the stores menu
        ' are disabled.
        TheFFN = CTLPath & ActRegFn

        If MyCustFound = False Then
            If Not MyTesting Then
                If Not pvTrial Then
                    If Not My.Computer.FileSystem.FileExists(TheFFN) Then
                        timerStop = True
                        Msg = "New Licensing requires re-activation from our Help, Activate menu in order to function. This program will not function until activated. "
                        lblMsg.Text = Msg & lblMsg.Text
                        WriteLog(lblMsg.Text, False, "", "", "", "", "", "")
                        MsgBox(Msg)
                        pvTrial = True
                        SSTab1.Enabled = False    ' 20120703
                        cmdDownload.Enabled = False
                        cmdGo.Enabled = False
                        mnuEdit.Enabled = False
                        StroesToolStripMenuItem.Enabled = False
                    End If
                End If
            End If
        End If

        ' A timerStop set by the licence-date checks disables the same controls, without a
        ' message.
        If timerStop = True Then
            SSTab1.Enabled = False
            cmdDownload.Enabled = False
            cmdGo.Enabled = False
            mnuEdit.Enabled = False
            StroesToolStripMenuItem.Enabled = False
        End If

        ' For each non-blank store name, ReadLastOrderFile loads that store's last-order data. If
        ' the download form has no last-order boxes, the load jumps to ContinueLogical and skips
        ' the remaining steps.
        For i = 0 To FormStores.cboStoreCurrent.Items.Count - 1
            S = cboStoreCurrent.Items(i)
            If Not S = "" Then ' 20170307
                B = ReadLastOrderFile(S, -33, "") ' 20090611
                If FormWebDownload.txtLastOrder Is Nothing Then GoTo ContinueLogical

                S = FormWebDownload.txtLastOrder(0).Text
                S1 = FormWebUpload.dtpFromUpdateItems.Text ' 20090707

            End If
        Next

        ' For multi-store company files at level 8 or above, each store-number combo is filled
        ' with a blank and then the numbers 1 to the store count minus one; four stores give
        ' blank, 1, 2, 3.
        If thisPV >= 8 AndAlso IsQBPOSMultiStore Then
            For Each CBO In cboQBPOSStoreNo
                CBO.Items.Clear()
                CBO.Items.Add("")
                For j = 1 To QBPOSCommon.CompanyRet.StoreList.Count - 1
                    CBO.Items.Add(j)
                Next
            Next
        End If


' Only a full run reaches this point and sets aj to True. The jumps to ContinueLogical skip it, so
' the exit log shows False for them.
SkipInit:
        CheckDesignerStud("Load Logical exit", True, "")
        aj = True  ' 20130123 just some output we intend to use his later.
ContinueLogical:
        fnDebug("main logical form go exit " & aj & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000) ' 20110720
        Exit Sub

' In testing, the handler stops in the debugger and then retries the failing line. Otherwise it
' shows the error number and text with a yes/no prompt and resumes at ContinueLogical, which skips
' the rest of the load and leaves MainComplete unset if that point was not reached.
CommonErrHand: ' 20060427 put this onlly in places that a problem is liekly. 
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Load Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume ContinueLogical

    End Sub

End Class
