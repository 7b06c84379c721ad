Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	Public ToolTip1 As System.Windows.Forms.ToolTip

	''' <summary>
	''' CTL is a form-level field that AfterQBInit reuses as its loop variable, so after that loop
	''' it still refers to the last control visited.
	''' </summary>
	Dim CTL As Control

	Public lbl As List(Of Label)


	''' <summary>
	''' Runs once the point-of-sale link is up. It takes the default cart and CartProfile from the
	''' current store's cart combo and lets CartSetup configure the cart. It then sets cart-specific
	''' file names and patterns, builds the window title, and loads departments into cboDeptNewItem
	''' and four parallel lists. It returns True only when every step finishes; a False CartSetup
	''' result leaves the rest undone and returns False.
	''' </summary>
	Function AfterQBInit() As Boolean


		Dim i As Short
		Dim j As Short
		Dim tn As Short
		Dim CartCnt As Short
		Dim tm As String
		Dim tt As String
		On Error GoTo ERR_Renamed
		mnuCloseQB.Enabled = QBPOSOpened
		Call SetUpVariablesFromCart()

		QBPOSCommon.Country = cboQBCountry.Text
		' When the combo text is empty, DefaultCart keeps its prior value.
		If Len(cboCart.Item(ThisStoreNdx).Text) > 0 Then
			DefaultCart = cboCart.Item(ThisStoreNdx).Text
		End If
		' ccDefault becomes the index of the first item equal to DefaultCart, and the match is
		' case-sensitive. For example, items Yahoo and osCommerce with DefaultCart osCommerce give
		' ccDefault 1. With no match ccDefault is unchanged, and an empty combo makes CartCnt -1
		' so the loop is skipped.
		CartCnt = cboCart.Item(ThisStoreNdx).Items.Count - 1
		For i = 0 To CartCnt
			If DefaultCart = cboCart.Item(ThisStoreNdx).Items(i).ToString Then
				ccDefault = i
				Exit For
			End If
		Next i

		' An empty CartProfile is taken from the combo text up to the first brace, so EIS{ODBC}
		' gives j 4 and CartProfile EIS; text with no brace is used whole.
		If Len(CartProfile) = 0 Then 'HANDLES OLD FORMAT
			j = InStr(cboCart.Item(ThisStoreNdx).Text, "{")
			If j > 0 Then
				CartProfile = Strings.Left(cboCart.Item(ThisStoreNdx).Text, j - 1)
			Else
				CartProfile = cboCart.Item(ThisStoreNdx).Text
			End If
		End If

		' ZenCart carts are handled under the osCommerce profile.
		If CartProfile = "ZenCart" Then CartProfile = "osCommerce"
		CommonM.fnDebug(Me.Name & " main load back from Readini 2 ", 5, False, True, True, False, False, 100000, 10000000)
		If pvTrial Then
			If Not MyTesting Then
				' Unlike the ccDefault search, this match ignores case and also selects the item,
				' which changes the Text that every later step reads.
				For i = 0 To cboCart.Item(ThisStoreNdx).Items.Count - 1
					If UCase(cboCart.Item(ThisStoreNdx).Items(i).ToString) = UCase(DefaultCart) Then
						cboCart.Item(ThisStoreNdx).SelectedIndex = i
						Exit For
					End If
				Next i
			End If
		End If
		' The merge button starts hidden, and only the Yahoo and EIS{ODBC} branches below show it.
		cmdMergeDownloadedFiles.Visible = False
		If Not CartSetup(cboCart.Item(ThisStoreNdx).Text, False, "") Then 'sets various stuff like cfnNdx
			Exit Function
		End If
		If cboCart.Item(ThisStoreNdx).Text = "Yahoo" Then
			cmdMergeDownloadedFiles.Visible = True
			' Five names fill CartFileNamesAR slots 0 to 4, leaving CfnNdx at 5, one past the last
			' name stored, in place of whatever CartSetup set.
			i = 0
			CartFileNamesAR(i) = "orders"
			i = i + 1
			CartFileNamesAR(i) = "items"
			i = i + 1
			CartFileNamesAR(i) = "options"
			i = i + 1
			CartFileNamesAR(i) = "CustomFields"
			i = i + 1
			CartFileNamesAR(i) = "Products"
			i = i + 1
			CfnNdx = i
		ElseIf cboCart.Item(ThisStoreNdx).Text = "EIS{ODBC}" Then
			txtPattern.Text = "Orders*.txt"
			cmdMergeDownloadedFiles.Visible = True
			cmdMergeDownloadedFiles.Enabled = True
			frmSpecial.txtTab.Visible = True
			lbl.Item(8).Visible = True
		ElseIf cboCart.Item(ThisStoreNdx).Text = "osCommerce" Then
			txtPattern.Text = "LorveTor*.txt"
		End If
		SSTab1.SelectedIndex = 0 'default first tab
		' Errors from this debug write are ignored, and the error handler is restored on the
		' following line.
		On Error Resume Next
		CommonM.fnDebug(Me.Name & " Process controls", 5, False, True, True, False, False, 100000, 10000000)
		On Error GoTo ERR_Renamed
		' Americart gets the caption only; its button stays hidden because only the Yahoo and
		' EIS{ODBC} branches above make it visible.
		If cboCart.Item(ThisStoreNdx).Text = "Yahoo" Or cboCart.Item(ThisStoreNdx).Text = "Americart" Then
			cmdMergeDownloadedFiles.Text = "Merge Downloaded Files"
		End If

		If MyTesting Then FormSettings.fraWebControl.Visible = True
		If MyTesting Then cboCart.Item(ThisStoreNdx).Enabled = True

		On Error GoTo ERR_Renamed
		SaveTemplate = cboTemplate.Text
		' Pth is made to end with a backslash so file names can be appended to it directly.
		Pth = filXLS.Path
		If Strings.Right(Pth, 1) <> "\" Then Pth = Pth & "\"
		' SelectedIndex is -1 when no cart item is selected.
		ThisCartNdx = cboCart.Item(ThisStoreNdx).SelectedIndex 'already defaulted to last avaiulable store

		For Each CTL In Me.Controls
			tm = CTL.Name
			If TypeOf CTL Is System.Windows.Forms.Form Then
				SetPVEnables(CTL, "for testing", True, False, False, "internal use", Nothing)
			End If
		Next CTL
		SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)

		' The title is the product name, an optional " Good to" date, the level name and the
		' build. A negative thisPV shows ***Invalid***; otherwise thisPV indexes pvLevelsAR.
		tm = ""
		If pvTrial Then If MyDate <> "" Then tm = " Good to " & MyDate
		tt = "***Invalid***"
		If thisPV >= 0 Then
			tt = pvLevelsAR(CShort(thisPV))
		End If
		Me.Text = My.Application.Info.ProductName & tm & " " & tt & " Bld " & AppVer
		' Only a single-store setup puts the cart name into the title.
		If cboStoreCurrent.Items.Count = 1 Then
			Me.Text = Me.Text & " " & cboCart.Item(ThisStoreNdx).Text & "->QuickBooks Point Of Sale®"
		End If
		Me.Text = Me.Text & " for " & QBCompanyName
		' DepartmentCollection is emptied before the query refills it, so departments from an
		' earlier load are not kept.
		CollectionClear(DepartmentCollection)
		Dim EmpListID As String = ""
		Dim EmpFullName As String = ""
		Dim AccountName As String = ""
		Dim EmpQueryI As Interop.qbposfc4.IDepartmentRet = Nothing 'next call frees it
		Dim EmpQueryResponse As Boolean = False
		Dim iterate As Boolean = True
		Const MaxReturns As Integer = 100
		QBPOSDepartmentQuerySub(EmpListID, EmpFullName, AccountName, EmpQueryI, EmpQueryResponse, iterate, MaxReturns, "", DepartmentCollection, True)
		' Entry 0 is blank so that no department can be chosen. Each other entry is the department
		' name, followed by four spaces, a dash and the code when the code is not empty; for
		' example, Shoes with code SH shows as "Shoes    -SH".
		cboDeptNewItem.Items.Clear()
		cboDeptNewItem.Items.Add("")
		For Each DepartmentRet In DepartmentCollection
			tm = DepartmentRet.DepartmentName.GetValue
			Dim DPName As Interop.qbposfc4.IQBStringType = DepartmentRet.DepartmentCode
			QBPOSGetVal(DPName, tt, False, False)
			If tt <> "" Then
				tm = tm & "    -" & tt
			End If
			cboDeptNewItem.Items.Add(tm)
			' The four lists are created only when DepartmentCodeLO is Nothing. Each department
			' adds one entry to all four in the same order, so a single index refers to the same
			' department across them.
			If DepartmentCodeLO Is Nothing Then
				DepartmentCodeLO = New List(Of String) 'This is used in check_mark_done()
				DepartmentCodeUCLO = New List(Of String) 'This is used in check_mark_done()
				DepartmentNameLO = New List(Of String) 'This is used in check_mark_done()
				DepartmentListIDLO = New List(Of String)
			End If
			DepartmentNameLO.Add(DepartmentRet.DepartmentName.GetValue) 'Used by InsertDepartments and InsertPayments
			Dim dpc As Interop.qbposfc4.IQBStringType = DepartmentRet.DepartmentCode
			QBPOSGetVal(dpc, tm, False, False)
			DepartmentCodeLO.Add(tm) 'Used by InsertItems, InsertGiftCertificates, InsertDepartments, LoadQtyOnHand and InsertPayments
			' Holds the same code as DepartmentCodeLO, upper-cased, at the same index.
			DepartmentCodeUCLO.Add(tm.ToUpper)
			DepartmentListIDLO.Add(DepartmentRet.ListID.GetValue) 'Used by InsertChecks (future), check_if_bank_deposit, InsertDepartments and InsertPayments
		Next DepartmentRet
		lblMsg.Text = "Bld " & AppVer
		Call SetUpOptTempFromOpts()

		AfterQBInit = True
		Exit Function
' Error -2147220725 resumes at the next statement, so that failure is skipped and setup continues.
' In MyTesting mode execution stops in the debugger and then retries the failing line. Otherwise
' the error is logged and the function's result stays False.
ERR_Renamed:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "After qb Init Err=" & Ern & " " & Erd
		Select Case Ern
			Case -2147220725
				Resume Next
		End Select
		If MyTesting Then
			Stop
			Resume
		End If
		ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
		Exit Function
	End Function


	''' <summary>
	''' Puts the account combos back to their saved widths; nothing happens until cboAccntOrigWidth
	''' is positive, and cboAccntDepositTo takes its own saved width.
	''' </summary>
	Sub ResetCBOAccnt()

		If cboAccntOrigWidth > 0 Then
			cboAccntIncome.Width = CInt(cboAccntOrigWidth)
			cboAccntCOGS.Width = CInt(cboAccntOrigWidth)
			cboAccntAsset.Width = CInt(cboAccntOrigWidth)
			cboAccntExpense.Width = CInt(cboAccntOrigWidth)
			cboARAccnt.Width = CInt(cboAccntOrigWidth)
			cboPaymentARAccnt.Width = CInt(cboAccntOrigWidth)
			cboAccntDepositTo.Width = CInt(cboAccntDepositToOrigWidth)
		End If

	End Sub

	''' <summary>
	''' Both this routine and FormClosed call CloseEnd with errors ignored, so a failing debug write
	''' does not stop shutdown.
	''' </summary>
	Private Sub Form_Terminate_Renamed()
		On Error Resume Next
		CommonM.fnDebug("Form terminate", 5, False, True, True, False, False, 100000, 10000000)
		CloseEnd()
	End Sub

	Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		On Error Resume Next
		CommonM.fnDebug("Form unload", 5, False, True, True, False, False, 100000, 10000000)
		CloseEnd()
	End Sub

	''' <summary>
	''' Shows frmWebDownLoad on the current store's tab and then refreshes filXLS. It returns True
	''' unless the download form's Logical_Form_Load fails, or the shown dialog leaves retB at 2.
	''' Both of those cases jump to REORDER with the default False result. When bDoingAllDownloads
	''' is set, the dialog is not shown and retB is not checked.
	''' </summary>
	Function osCommerceDownload() As Boolean
		' retB and FileToImport are reset so that values from an earlier run are not read after
		' the dialog closes.
		retB = 0
		FileToImport = ""
		With frmWebDownLoad
			CommonM.fnDebug("os Commmerce Download loading frmWebDownload ", 5, False, True, True, False, False, 100000, 10000000)
			.cmdGo.Enabled = True
			.ssTabWebs.SelectedIndex = ThisStoreNdx 'name or num?
			If .Visible Then .Hide()
			If Not .Logical_Form_Load(True) Then
				GoTo REORDER
			End If
			If Not bDoingAllDownloads Then
				.ShowDialog()
				If retB = 2 Then
					GoTo REORDER
				End If
			End If
			' A GoToTab of -1 leaves the current tab selected.
			If GoToTab > -1 Then SSTab1.SelectedIndex = GoToTab
			CommonM.fnDebug("os Commmerce Download return frmWebDownload ", 5, False, True, True, False, False, 100000, 10000000)
			filXLS.Refresh()
		End With 'frmWebDownLoad
		osCommerceDownload = True
' Every path reaches this label, so the result is always logged.
REORDER:
		CommonM.fnDebug("os Commerce Download exit " & osCommerceDownload, 5, False, True, True, False, False, 100000, 10000000)
	End Function

	''' <summary>
	''' Follows the same flow as osCommerceDownload but never checks retB; pCart appears only in log
	''' text. For EIS{ODBC}, the file name left in FileToImport is passed to DoMergeDownloadedFiles
	''' and FileToImport is cleared. A failed merge still returns True.
	''' </summary>
	Function DownloadCommon(Optional ByRef pCart As String = "") As Boolean
		'is called  from several end points when downloading an item at a time.
		On Error GoTo ERR_Renamed
		retB = 0
		Dim TheFFN As String
		With frmWebDownLoad
			.lblMsg2.Text = ""
			If bDownloadItemsOnly Then
				.lblMsg2.Text = "Downloading Items Only:" 'otherwise lastord is overwritten
			End If
			' Unless the last-order box holds "*", it is refilled from lblLastOrder before
			' downloading; for example, a label of 1050 puts 1050 back into the box.
			If .txtLastOrder.Item(ThisStoreNdx).Text <> "*" Then 'ThisStoreNdx is weird is this spot.
				.txtLastOrder.Item(ThisStoreNdx).Text = .lblLastOrder.Item(ThisStoreNdx).Text
			End If
			FileToImport = ""
			CommonM.fnDebug(pCart & "  Download loading frmWebDownload ", 5, False, True, True, False, False, 100000, 10000000)
			If .Visible Then .Hide()
			' A failed load ends the function with a False result and a status message.
			If Not .Logical_Form_Load(True) Then
				lblMsg.Text = "Logical form load failed"
				Exit Function
			End If
			If Not bDoingAllDownloads Then
				.ShowDialog()
			End If
			CommonM.fnDebug(pCart & " Download return frmWebDownload ", 5, False, True, True, False, False, 100000, 10000000)
			lblMsg.Text = "Returned from download File to Import=" & FileToImport
			If cboCart.Item(ThisStoreNdx).Text = "EIS{ODBC}" Then
				TheFFN = Trim(FileToImport)
				FileToImport = ""
				If Len(TheFFN) > 0 Then
					If Not DoMergeDownloadedFiles("", TheFFN, "", "") Then
						'let it fail
					End If
				End If
			End If
			filXLS.Refresh()
		End With 'frmWebDownLoad
		DownloadCommon = True
		Exit Function
' Outside testing, bDownloadItemsOnly is cleared before logging so the items-only mode does not
' carry into the next download; the result stays False.
ERR_Renamed:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Down Load Common Err=" & Ern & " " & Erd
		If MyTesting Then
			Stop
			Resume
		End If
		bDownloadItemsOnly = False
		ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
	End Function

	Private Sub fraBase_Click(ByRef Index As Short)
		Call ResetCBOAccnt()
	End Sub

	''' <summary>
	''' Any click on lbl2 re-enables filXLS.
	''' </summary>
	Private Sub lbl2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _lbl2_1.Click
		Dim Index As Short = GetCTLIndex(eventSender)
		filXLS.Enabled = True
	End Sub


	''' <summary>
	''' Passes the Excel helper exe under LorveTorProdExePath in place of Notepad, and stops with a
	''' message when that exe is missing. DoSeeErrLog uses this program only when optViewLogNotePad
	''' is checked.
	''' </summary>
	Private Sub mnuHelpSeeLogExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpSeeLogExcel.Click
		Dim c As String = OSCommon.LorveTorProdExePath & "LorveTorExcelTextOpen.exe" 'fixed path
		If Not My.Computer.FileSystem.FileExists(c) Then
			MsgBox("our Interface program to Excel not found " & vbCrLf & c)
			Exit Sub
		End If
		Call DoSeeErrLog(c)
	End Sub

	Sub mnuHelpSeeLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpSeeLog.Click
		Call DoSeeErrLog()
	End Sub

	''' <summary>
	''' Closes the open log first so its latest entries reach disk, then copies TheErrAllFFn to a
	''' name with ~ added before the last path part, so C:\Data\err.txt becomes C:\Data\~err.txt.
	''' The copy opens through openSS or pPgm; the third option opens TheErrFFN with its default
	''' shell handler.
	''' </summary>
	Private Sub DoSeeErrLog(Optional ByVal pPgm As String = "Notepad")
		Dim cmd As String
		Dim LogRestartNeeded As Boolean
		Dim TheFFNT As String
		On Error GoTo ERR_Renamed
		LogRestartNeeded = ErrLogOpened  'To get the last few entries in the log.
		If ErrLogOpened Then CloseErrLog()
		If TheErrFFN <> "" Then
			sAR = Split(TheErrFFN, "\")
			sarCnt = UBound(sAR)
			' A log path with no backslash exits without showing anything.
			If sarCnt < 1 Then Exit Sub
			sAR(sarCnt) = "~" & sAR(sarCnt) 'a dirty trick to get it to sort to the bottom
			TheFFNT = Join(sAR, "\")
			If Not My.Computer.FileSystem.FileExists(TheErrFFN) Then
				MsgBox("Log file not found " & vbCrLf & TheErrFFN)
			Else
				My.Computer.FileSystem.CopyFile(TheErrAllFFn, TheFFNT, True)
				If FormSettings.optViewLogExcel.Checked Then
					Call openSS(TheFFNT, WB, WS, 1, True)
				Else
					If FormSettings.optViewLogNotePad.Checked Then
						cmd = pPgm & " """ & TheFFNT & """"
						If pPgm = "Notepad" Then retB = ShellExecute(0, vbNullString, TheFFNT, vbNullString, OSCommon.LorveTorPath, 1) Else Call Shell(cmd, AppWinStyle.NormalFocus)
						' DoEvents and the one-second sleep give the viewer time to open the copy.
						' Only this branch reopens the log for appending when it was open before.
						System.Windows.Forms.Application.DoEvents()
						Call Sleep(1000)
						If LogRestartNeeded Then
							Call OpenErrLog("APPEND", True, True)
						End If
					Else
						retB = ShellExecute(0, vbNullString, TheErrFFN, vbNullString, OSCommon.LorveTorPath, 1)
					End If
				End If
			End If
		End If
		Exit Sub
' Error 70 asks the user to free the file and then retries the failing statement with Resume,
' exiting only if retB holds Cancel at that point. Other errors stop in the debugger when
' MyTesting is set; otherwise they are logged as critical.
ERR_Renamed:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "mnu Help See Log Err=" & Ern & " " & Erd
		If Ern = 70 Then
			Msg = "Another process is using the file(s). Hit OK when it is freed" & vbCrLf & TheErrFFN & vbCrLf & "or" & TheFFNT & vbCrLf & Msg & vbCrLf
			ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
			If retB = MsgBoxResult.Cancel Then
				lblMsg.Text = "Operation canceled (mnuVL(22)"
				Exit Sub
			End If
			Resume
		End If
		If MyTesting Then
			MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
			Stop
			Resume
		End If
		ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
	End Sub

	''' <summary>
	''' FormSettings.PickTicketsWrite runs only when thisPV is 7 or more, optPickNever is unchecked
	''' and PicksNdx is not zero; each failed check just shows a message.
	''' </summary>
	Public Sub mnuPickTicketsWrite_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPickTicketsWrite.Click
		If thisPV >= 7 Then
			If FormSettings.optPickNever.Checked Then
				MsgBox("Pick Tickets not enabled ")
			Else
				If PicksNdx = 0 Then
					MsgBox("There are no Pick Tickets ready ")
				Else
					FormSettings.PickTicketsWrite()
				End If
			End If
		Else
			MsgBox("Pick Tickets is available in Gold Edition or Better")
		End If
	End Sub

	Public Sub mnuQBOERegDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
	End Sub

	''' <summary>
	''' Shows the results form as cmdDetails does: modeless, brought to the front if it is already
	''' visible, so the main window stays usable.
	''' </summary>
	Public Sub mnuSeeResults_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSeeResults.Click
		cmdDetails_Click(eventSender, eventArgs)
	End Sub

	''' <summary>
	''' The settings form is shown modeless, so this window stays usable while it is open.
	''' </summary>
	Public Sub mnuSettingsBasic_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSettingsBasic.Click
		If Not FormSettingsBase.Logical_Form_Load() Then Exit Sub
		FormSettingsBase.Show()
	End Sub

	Private Sub cmdDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDetails.Click
		If Not frmImportResults.Logical_Form_Load() Then Exit Sub
		If frmImportResults.Visible Then
			frmImportResults.BringToFront()
		Else
			frmImportResults.Show()
		End If
	End Sub

	''' <summary>
	''' Trims the promo code of the store whose box raised the event, with the index taken from the
	''' sender. It never sets Cancel, so focus always moves on.
	''' </summary>
	Private Sub txtPromoCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim ndx As Short = GetCTLIndex(eventSender)
		txtPromoCode.Item(ndx).Text = Trim(txtPromoCode.Item(ndx).Text)
		If txtCartPath.Item(ndx).Text = "" Then Exit Sub
		If Not MainComplete Then Exit Sub
	End Sub



	''' <summary>
	''' Only text starting with FILE:, in any case, is checked. The rest is the file name, and a
	''' name with no backslash is looked for in SQLPath; for example, file:orders.csv becomes
	''' SQLPath &amp; "orders.csv". A missing file shows a message and cancels validation, so focus
	''' stays in the box.
	''' </summary>
	Private Sub txtCartPath_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
		Dim retI As Integer
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim ndx As Short = GetCTLIndex(eventSender)
		txtCartPath.Item(ndx).Text = Trim(txtCartPath.Item(ndx).Text)
		If UCase(Strings.Left(txtCartPath.Item(ndx).Text, Len("FILE:"))) = "FILE:" Then
			TheFFN = Mid(txtCartPath.Item(ndx).Text, Len("FILE:") + 1)
			sAR = Split(TheFFN, "\")
			sarCnt = UBound(sAR)
			If sarCnt < 1 Then
				TheFFN = SQLPath & TheFFN 'ASSUME IN SAME FOLDER AS OUR DATA BASE
			End If
			If Not My.Computer.FileSystem.FileExists(TheFFN) Then
				retB = MsgBox("File not found " & txtCartPath.Item(ndx).Text)
				eventArgs.Cancel = True
			End If
		End If
	End Sub

	''' <summary>
	''' Trims the box in FormSettingsBase. Once MainComplete is set, non-numeric text is rejected
	''' through Cancel; IsNumeric accepts values such as 1.5 or -3.
	''' </summary>
	Private Sub txtDeleteDays_Validate(ByRef Cancel As Boolean)
		Dim i As Short
		FormSettingsBase.txtDeleteDays.Text = Trim(FormSettingsBase.txtDeleteDays.Text)
		If Not MainComplete Then Exit Sub
		If Not IsNumeric(FormSettingsBase.txtDeleteDays.Text) Then
			MsgBox("Invalid value - must be numeric")
			Cancel = True
		End If
	End Sub
	''' <summary>
	''' Applies the same trim and numeric rule to the debug-error delete-days box.
	''' </summary>
	Private Sub txtDeleteDaysDebugErr_Validate(ByRef Cancel As Boolean)
		Dim i As Short
		FormSettingsBase.txtDeleteDaysDebugErr.Text = Trim(FormSettingsBase.txtDeleteDaysDebugErr.Text)
		If Not MainComplete Then Exit Sub
		If Not IsNumeric(FormSettingsBase.txtDeleteDaysDebugErr.Text) Then
			MsgBox("Invalid value - must be numeric")
			Cancel = True
		End If
	End Sub

End Class
