Option Strict Off
Option Explicit On
Imports VelmeLor.CommonM
''' <summary>
''' Settings window for polling; its buttons hide it rather than close it, so the same instance and
''' its control values stay in use between showings.
''' </summary>
Friend Class frmWebRemote
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set after the first settings read, so later calls to Logical_Form_Load skip rebuilding the
	''' control collection and re-reading saved settings.
	''' </summary>
	Private iniRead As Boolean
	''' <summary>
	''' Asks for confirmation first; answering No leaves everything running, otherwise this form
	''' closes before CloseEnd runs.
	''' </summary>
	Private Sub cmdQuit_Click()
		'UPGRADE_WARNING: MsgBox has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
		retB = MyMsgBox("Are you sure you want to TERMINATE the program?", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
		If retB = vbNo Then
			Exit Sub
		End If
		Me.Close()
		CloseEnd()
	End Sub
	
'UPGRADE_WARNING: Event chkPollEnabled.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub chkPollEnabled_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPollEnabled.CheckStateChanged
		' Nothing happens while thisPV is below 7 or MainComplete is false, so frmMain's timer and
		' menus are only touched once the main window is ready.
		If thisPV < 7 Then
			Exit Sub
		End If
		If Not MainComplete Then
			Exit Sub
		End If
		With frmMain
			If chkPollEnabled.Checked = True Then
				' A running Timer1 means polling is already active, so the user is only told, not
				' asked again.
				If .Timer1.Enabled = True Then
					lblMsg.Text = "Polling has already been started"
					MyMsgBox(lblMsg.Text, Nothing, "", Nothing, Nothing, Nothing)
				Else
					' Menus stay as Start on and Stop off unless the user answers Yes, which starts
					' polling as File > Start Polling does: the first poll comes at Timer1's next tick.
					.mnuPollingStart.Enabled = True
					.mnuPollingStop.Enabled = False
					retB = MyMsgBox("Start Polling now?", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
					If retB = MsgBoxResult.Yes Then
						.mnuPollingStart.PerformClick()
					End If
				End If
			Else
				.PollingStop()
				lblMsg.Text = "Polling Disabled"
			End If
			' On a declined start lblMsg is not set here, so whatever message it already held is
			' copied to the main window.
			.lblMsg.Text = lblMsg.Text
		End With
	End Sub
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		' Close saves before hiding, while Return only hides, leaving unsaved edits in the
		' controls.
		Call SaveSettings(Nothing, "")
		Me.Hide()
	End Sub
	
	Private Sub cmdReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturn.Click
		Me.Hide()
	End Sub
	
	Private Sub cmdSaveSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveSettings.Click
		cmdSaveSettings.Enabled = False
		' iniChanged is set before SaveSettings runs, and the button stays disabled until the save
		' returns.
		iniChanged = True
		SaveSettings(Nothing, "")
		cmdSaveSettings.Enabled = True
	End Sub
	
	Private Sub frmWebRemote_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		fnDebug(Me.Name & " Closed ", 5, False, True, True, False, False, 100000, 10000000L)
	End Sub
	
	Private Sub frmWebRemote_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		fnDebug(Me.Name & " Closing ", 5, False, True, True, False, False, 100000, 10000000L)
	End Sub
	
	Private Sub frmWebRemote_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
	End Sub
	
	Function Logical_Form_Load() As Boolean
		Me.Visible = False
		Me.Hide()
		Static loading As Boolean
		If Not loading And Not iniRead Then 
			loading = True
			Call CreateCtlCollection(Me, -3)
			Call ReadIni(Me, True, True, Nothing, "")
			iniRead = True
			Call SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)
		End If
		
		lblCopyRight.Text = My.Application.Info.Copyright 
		lblMsg.Text = ""
		Return True
	End Function
	
	Private Sub txtPollTimeMins_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPollTimeMins.Validating
		Dim retval As String
		Dim ret As Boolean
		retval = ""
		txtPollTimeMins.Text = Trim(txtPollTimeMins.Text)
		If MainComplete Then
			With frmMain
				' Accepts 1 to 1441 (24 * 60 + 1); for example "0" or "1500" fails, cancelling the
				' validation and keeping focus in the box.
				ret = .CheckNumerics(txtPollTimeMins.Text, 1, 24 * 60 + 1, False, False, True, retval)
			End With
			If Not ret Then
				MsgBox("Invalid, must be between " & 1 & " and " & 24 * 60 + 1 & ", reason=" & retval)
				e.Cancel = True
			End If
		End If
	End Sub
	
	
	Private Sub chkPollTimeSecs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPollTimeSecs.CheckedChanged
		Dim pollTimingInc As Short
		Dim pollTimingMax As Short
		
		pollTimingInc = 1
		' 24 * 60 + 1 gives 1441, the same upper bound used when validating txtPollTimeMins.
		pollTimingMax = 24 * 60 + 1
		If chkPollTimeSecs.Checked = True Then
			pollTimingInc = pollTimingInc
		Else
			pollTimingInc = pollTimingInc
		End If
	End Sub
End Class
