Option Strict Off
Option Explicit On
Partial Friend Class frmStoresAdvanced
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' PopulateListOFs runs first so that MakeCtlsSame has the lists it works from. The result is
	''' False if either step raises an error; the reason comes back in pOutReason and is also
	''' logged.
	''' </summary>
	Private Function DesignerExtension(Optional ByRef pOutReason As String = "") As Boolean
		Dim i As Short
		Dim MaxCount As Short
		Dim ndx As Short
		Dim lstndx As Short
		Dim pndx As Short
		On Error GoTo SDesignerExtension_Error
		PopulateListOFs()
		DesignerExtension = MakeCtlsSame(pOutReason) 'copy design32 group and buttons to each store. minimize code
SDesignerExtension_Exit: 
		fnDebug("Stores Advanced Designer Extension Exit " & CStr(DesignerExtension) & " " & pOutReason, 5)
		Exit Function
SDesignerExtension_Error: 
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Stores Advanced Designer Extension err=" & Ern & " " & Erd
		' In testing mode this breaks into the debugger and retries the failing line. Otherwise
		' the error is reported and control goes to the exit label with the result still False.
		If MyTesting Then Stop : Resume
		pOutReason = Msg
		DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
		Resume SDesignerExtension_Exit
	End Function
	''' <summary>
	''' The result is True only when both copy steps finish. Any error is logged as CRITICAL and
	''' returns False.
	''' </summary>
	Private Function MakeCtlsSame(Optional ByRef pOutReason As String = "") As Boolean
		Const THISPROCEDURE As String = "Make Ctls Same"
		Dim ctlList As String = ""
		On Error GoTo SMakeCtlsSame_Error
		retB = 0
		pOutReason = ""
		fnDebug("Make Ctls Same Extry", 5)
		retB = 0
		pOutReason = ""
		' The frames are copied before the option lists. The names of the copied list controls
		' collected in ctlList are appended to pOutReason so the exit debug line records them.
		MakeFrameSameAs0(fraBase, pOutReason) 'copy design32 group and buttons to each store. minimize code
		MakeLstOptsSameAs0(lstOptsStore, ctlList)
		pOutReason = pOutReason & vbCrLf & ctlList
		MakeCtlsSame = True
SMakeCtlsSame_Exit: 
		fnDebug("Make Ctls Same Exit " & CStr(MakeCtlsSame) & " " & pOutReason, 5)
		Exit Function
SMakeCtlsSame_Error: 
		Ern = Err.Number
		Erd = Err.Description
		pOutReason = "Make Ctls Same err=" & Ern & " " & Erd
		If MyTesting Then Stop : Resume
		DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & pOutReason)
		Resume SMakeCtlsSame_Exit
	End Function
	Private Function CopyTheCtlsNotUsed(Optional ByRef pOutReason As String = "") As Boolean
		Const THISPROCEDURE As String = "Copy The Ctls"
		Dim ndx As Short
		Dim lstndx As Short
		Dim pndx As Short
		retB = 0
		pOutReason = ""
		MakeCtlsSame(pOutReason)
		CopyTheCtlsNotUsed = True
CSCopyTheCtls_Exit: 
		fnDebug("Copy The Ctls Exit " & CStr(CopyTheCtlsNotUsed) & " " & pOutReason, 5)
		Exit Function
CSCopyTheCtls_Error: 
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Copy The Ctls  err=" & Ern & " " & Erd
		If MyTesting Then Stop : Resume
		pOutReason = Msg
		DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
		Resume CSCopyTheCtls_Exit
	End Function
	Private Sub cmdClose_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdClose.Click
		' The shared changed flag is set before SaveSettings runs. The form is then hidden rather
		' than closed, so the per-store controls it built are kept.
		iniChanged = True
		SaveSettings()
		Me.Hide()
	End Sub
	Private Sub cmdCompanySettings_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdCompanySettings.Click
	End Sub
	Private Sub cmdReturn_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdReturn.Click
		Me.Hide()
	End Sub
	Private Sub cmdSaveSettings_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSaveSettings.Click
		cmdSaveSettings.Enabled = False
		iniChanged = True
		SaveSettings(Nothing, "")
		cmdSaveSettings.Enabled = True
		lblMsg.Text = "Settings Saved"
	End Sub
	Private Sub cmdQuit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdQuit.Click
		CloseEnd()
	End Sub
	Private Sub cmdAddlSettings_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdAddlSettings.Click
		' ShowDialog can't be called on a form that is already visible, so a second click while
		' the store controls are open does nothing.
		If Not frmStoreControls.Visible Then
			frmStoreControls.Logical_Form_Load(Nothing, -3)
			frmStoreControls.ShowDialog()
		End If
	End Sub

	Private Sub frmStoresAdvanced_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		' Closing by the user is cancelled and the form hidden, so the instance and its iniRead state
		' survive. The next show reuses the controls already built instead of building them again.
		If e.CloseReason = CloseReason.UserClosing Then
			e.Cancel = True
			Me.Hide()
		End If
	End Sub
	Private Sub frmStoresAdvanced_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		Const THISPROCEDURE As String = "Frm Stores Advanced Load"
		Dim j As Short
		' This static local, not the public FormLoaded field logged on the next line, is what
		' limits the block below to the first load.
		Static FormLoaded As Boolean
		On Error GoTo SfrmStoresAdvanced_Load_Error
		fnDebug("frmStoresAdvanced_Load Entered " & CStr(Me.FormLoaded), 5)
		' Every page gets a generic caption first. DoTabCaptions then replaces these with store
		' names and removes the pages beyond the store count.
		For j = 0 To SSTab1.TabPages.Count - 1
			SSTab1.TabPages(j).Text = "Interface " & CStr(j + 1)
		Next j

		DoTabCaptions()
		fnDebug("Frm Stores Advanced Load Back from Do Tab Captions ", 5)
		If Not FormLoaded Then
			FormLoaded = True 'NEVER do this again

			Me.Hide()
			Me.Visible = False
			Me.Hide()

			lblMsg.Text = ""
			lblCopyRight.Text = My.Application.Info.Copyright
			j = 0
			fnDebug("Frm Stores Advanced Load before pnls ", 5)
			' Upload panels appear only for a multi-store setup when thisPV is 7 or more;
			' otherwise they keep their designer visibility.
			If IsQBPOSMultiStore Then
				If thisPV >= 7 Then
					For Each pnlob As Panel In pnlUploadMultiStore
						fnDebug("Frm Stores Advanced Load before pnls loop " & CStr(j), 5)
						pnlob.Visible = True
						j = j + 1
					Next pnlob
					j = j + 1
				End If
			End If
			fnDebug("Frm Stores Advanced Load after pnls ", 5)

			If thisPV >= 9 Then
			End If
			fnDebug("Frm Stores Advanced Load before if iniRead ", 5)
			If Not iniRead Then
				fnDebug("Frm Stores Advanced Load Not iniRead ", 5)
				' The order matters: controls are copied to each store before CreateCtlCollection
				' and ReadIni, so the collection and the loaded settings cover every store's copy.
				DesignerExtension()
				fnDebug("Frm Stores Advanced Load After DE ", 5)
				CreateCtlCollection(Me, -3)
				fnDebug("Frm Stores Advanced Load After CCC ", 5)

				ReadIni(Me)
				iniRead = True
				SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)
				AdjustFraBase(Nothing, Me)
			Else
			End If
		Else
		End If
SfrmStoresAdvanced_Load_Exit:
		Exit Sub

SfrmStoresAdvanced_Load_Error:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "frm Stores Advanced Err=" & Ern & " " & Erd & " where=" & WhereAT
		If MyTesting Then Stop : Resume
		DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg)
		Resume SfrmStoresAdvanced_Load_Exit
	End Sub
	''' <summary>
	''' This is the entry point used when the form is reopened. It shares the iniRead-guarded setup
	''' with the Load event, refreshes the tab captions and frames, and selects the tab of the
	''' current store.
	''' </summary>
	Public Function Logical_Form_Load() As Boolean
		Const THISPROCEDURE As String = "Frm Stores Advanced Load"
		Dim j As Short
		fnDebug("frmStoresAdvanced.Logical_Form_Load Entered " & FormLoaded, 5)
		SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)
		If Not iniRead Then
			DesignerExtension()
			CreateCtlCollection(Me, -3)
			fnDebug("Fmr Stores Advanced Add Cols ", 5)
			ReadIni(Me)
			iniRead = True
		Else
		End If
		DoTabs()
		AdjustFraBase(Nothing, Me)
		' Setting SelectedIndex raises SSTab1_SelectedIndexChanged, which writes the same index
		' back to ThisStoreNdx.
		SSTab1.SelectedIndex = ThisStoreNdx
		Return True
	End Function
	Public Function DoTabCaptions() As Boolean
		Const THISPROCEDURE As String = "Do Tab Captions [" & "frm Store Controls" & " "
		Dim i As Short
		Dim ndx As Short
		Dim MaxCount As Short
		Dim j As Short
		Dim s As String = ""
		Dim ts As String = ""
		Dim caption As String = ""
		Dim pos As Short
		On Error GoTo DoTabCaptionsErr
		fnDebug("frm Store Controls Do Tab Captions Entered loaded=" & FormLoaded, 5)
		For j = 0 To SSTab1.TabPages.Count - 1
			If j > SSTab1.TabPages.Count - 1 Then
				For ndx = j + 1 To SSTab1.TabPages.Count
				Next ndx
			End If
		Next j
		fnDebug("frm Store Controls Do Tab Captions Continue ", 5)
		With frmMain
			For j = 0 To .cboStoreCurrent.Items.Count - 1
				fnDebug("frm Store Controls Do Tab Captions Current Loop " & CStr(j), 5)
				s = .cboStoreCurrent.Items(j).ToString
				' A caption is taken from the second dot-separated part only when there are at
				' least three parts. For example, "1.Main Store.x" gives "Main Store (1)", while
				' "1.Main" has just two parts, so the whole string is kept, giving "1.Main (1)".
				sAR = Split(s, ".")
				MaxCount = UBound(sAR)
				caption = s
				If MaxCount > 1 Then caption = sAR(1)
				' If there are more stores than tab pages, this index raises an error. The handler
				' then logs it with fnDebug only and returns False.
				SSTab1.TabPages(j).Text = caption & " (" & j + 1 & ")"
			Next j
			fnDebug("frm Store Controls Do Tab Captions After Loop " & CStr(j), 5)
			' The lower bound is read once, when j equals the store count after the loop above.
			' With 5 pages and 3 stores, pages 4 and 3 are removed and 3 remain. Removal runs from
			' the end so the indexes still to be removed don't shift.
			For j = SSTab1.TabPages.Count - 1 To j Step -1
				fnDebug("frm Store Controls Do Tab Captions loop TabPages " & CStr(j), 5)
				TABPage = SSTab1.TabPages(j)
				ts = TABPage.Text
				SSTab1.TabPages.Remove(TABPage)
			Next j
		End With
		DoTabCaptions = True
DoTabCaptionsReturn: 
		fnDebug("frm Store Controls Do Tab Captions Exit " & CStr(DoTabCaptions), 5)
		Exit Function
DoTabCaptionsErr: 
		Ern = Err.Number
		Erd = Err.Description
		Msg = "Do Tab Captions [frm Store Controls ] err=" & Ern & " " & Erd
		If MyTesting Then Stop : ndx = 0
		fnDebug(Msg, 5)
		Resume DoTabCaptionsReturn
	End Function
	Private Function DoTabs() As Object
		Dim t As Short
		Dim cnt As Short
		Dim Start As Short
		' Below thisPV 3 the captions and visibility are left as they are, and the function
		' returns Nothing.
		If thisPV < 3 Then Exit Function
		With frmMain
			Start = 0
			' Inside the With block this comparison is always true, so captions are read from
			' frmMain's tabs offset by TabWebEn.
			If .Name = frmMain.Name Then Start = TabWebEn
			For t = 0 To SSTab1.TabPages.Count - 1
				SSTab1.TabPages(t).Text = "Interface " & CStr(t)
				' Pages at or beyond the number of configured stores are hidden; the rest show the
				' matching caption from frmMain.
				If t >= frmMain.cboStoreCurrent.Items.Count Then
					SSTab1.TabPages(t).Visible = False
				Else
					SSTab1.TabPages(t).Visible = True
					SSTab1.TabPages(t).Text = .SSTab1.TabPages(t + Start).Text
				End If
			Next t
		End With
	End Function
	Private Sub Form_Terminate_Renamed()
		Me.Hide()
	End Sub
	Private Function DoCFnBrowse(ByRef Index As Short) As Boolean
DoCFnBrowse_Exit:
		Exit Function
DoCFnBrowse_Error:
		Ern = Err.Number
		Erd = Err.Description
		Msg = "DO CF n Browse Err=" & Ern & " " & Erd
		If MyTesting Then Stop : Resume
		DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
		Resume DoCFnBrowse_Exit
	End Function
	''' <summary>
	''' This keeps the global ThisStoreNdx equal to the selected tab, which is the store the rest of
	''' the form works on.
	''' </summary>
	Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SSTab1.SelectedIndexChanged
		On Error GoTo lstOptsStoresJobOrderRev_Error
		If SSTab1 Is Nothing Then
			Msg = "SSTab1_SelectedIndexChanged SSTAB1 is nothing. Notify support@posvendor.example.  Please use www.posvendor.example/downloads/TroubleShootinng.exe to send files "
			DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
			' When the tab control is missing, the error is reported and ThisStoreNdx falls back
			' to store 0, unless retB is 2.
			If retB = 2 Then Exit Sub
			ThisStoreNdx = 0
		Else
			' A static initializer runs only once, on the first call; after that LastselectedIndex
			' is updated by the line below.
			Static LastselectedIndex As Short = SSTab1.SelectedIndex
			ThisStoreNdx = SSTab1.SelectedIndex
			LastselectedIndex = SSTab1.SelectedIndex
		End If
SlstOptsStoresJobOrderRev_Exit: 
		Exit Sub
lstOptsStoresJobOrderRev_Error: 
		Ern = Err.Number
		Erd = Err.Description
		Msg = "SSTab1_SelectedIndexChanged SSTAB1  Err=" & Ern & " " & Erd
		If MyTesting Then Stop : Resume
		DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
		Resume SlstOptsStoresJobOrderRev_Exit
	End Sub
	Private Sub lstOptsStore_SelectedIndexChanged(ByVal eventSender As Object, ByVal e As EventArgs)

		Dim Index As Short = GetCTLIndex(eventSender)
		Dim Selected As Integer = eventSender.SelectedIndex
		Dim cnt As Short
		' CalledOnce stops re-entry: any SelectedIndexChanged raised while the calls below run
		' returns at once. It is cleared at the end so the next user change is handled.
		Static CalledOnce As Boolean
		If CalledOnce Then Exit Sub
		CalledOnce = True
		' The work happens when item 9 is selected or the list is store 10. A checked item loads
		' that store's done array; an unchecked one calls CheckDoneBounds with fixed bounds
		' instead.
		If Selected >= 0 AndAlso (Selected = 9 Or Index = 10) Then
			Dim b As Boolean
			b = eventSender.getitemchecked(Selected)
			If b Then
				GetDoneArrayForThisStore(Index) 'so the dones will pop up on frmSTores: this code is unnecessary without other changes
			Else
				CheckDoneBounds(0, 20, 100, 0, True)
			End If
		End If
		CalledOnce = False
	End Sub
End Class
