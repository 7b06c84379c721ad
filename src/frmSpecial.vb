Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmSpecial
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents chkMaxSecurityUserPwd As System.Windows.Forms.CheckBox
    Public WithEvents chkMakeVisibleDTPBug As System.Windows.Forms.CheckBox
    Public WithEvents _fraLogin_0 As System.Windows.Forms.GroupBox
    Public WithEvents _txtLoginPasswordKW_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginUserKW_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginNonHtmlID_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginHtmlID_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtLogoffScript_0 As System.Windows.Forms.TextBox
    Public WithEvents _lbl_64 As System.Windows.Forms.Label
    Public WithEvents _lbl_63 As System.Windows.Forms.Label
    Public WithEvents _lbl_62 As System.Windows.Forms.Label
    Public WithEvents _lbl_61 As System.Windows.Forms.Label
    Public WithEvents _lbl_60 As System.Windows.Forms.Label
    Public WithEvents _fraLogin_4 As System.Windows.Forms.GroupBox
    Public WithEvents _txtLoginPasswordKW_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginUserKW_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginNonHtmlID_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginHtmlID_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtLogoffScript_4 As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents _fraLogin_3 As System.Windows.Forms.GroupBox
    Public WithEvents _txtLoginPasswordKW_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginUserKW_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginNonHtmlID_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginHtmlID_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtLogoffScript_3 As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents _fraLogin_2 As System.Windows.Forms.GroupBox
    Public WithEvents _txtLoginPasswordKW_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginUserKW_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginNonHtmlID_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginHtmlID_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtLogoffScript_2 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents _fraLogin_1 As System.Windows.Forms.GroupBox
    Public WithEvents _txtLoginPasswordKW_ As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginUserKW_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginNonHtmlID_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtLoginHtmlID_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtLogoffScript_1 As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents chkCreditMemoReverseSign As System.Windows.Forms.CheckBox
    Public WithEvents chkPayPalAllowOurs As System.Windows.Forms.CheckBox
    Public WithEvents chkMagentoPaymentInvBug As System.Windows.Forms.CheckBox
#End Region

#Region "Standard Form Code"
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCLose.Click
		
        ' The flag is set before SaveSettings runs, so that call already sees it raised; this form
        ' itself is not passed, only Nothing and an empty string.
        iniChanged = True
        CommonM.SaveSettings(Nothing, "")
		' Hiding after the save keeps this instance alive, so the next Show displays the same
		' controls without reloading them.
		Me.Hide()
		
	End Sub
	
	Private Sub cmdReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturn.Click
		
        ' Leaves without saving; any edits stay in the controls because the instance is hidden,
        ' not disposed.
        Me.Hide()
		
	End Sub
	
	Private Sub frmSpecial_FormClosing( sender As Object,  e As FormClosingEventArgs) Handles Me.FormClosing
		
		' A close requested by the user is cancelled, so the form is not disposed then. The
		' title-bar close therefore acts like the return button and saves nothing.
		If e.CloseReason = CloseReason.UserClosing Then
			e.Cancel = True
			Me.Hide()
		End If
		
	End Sub
	
	Private Sub frmSpecial_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        	' A Static local keeps its value across calls on this instance, so only the first Load
        	' passes this test and later Loads return at once.
        	Static dt As Boolean = False
        If dt = False Then
            dt = True
            Me.Hide()
        Else
            Exit Sub
        End If

        ' Reached only on the first Load, so the form stays out of view when first created;
        ' showing it is left to callers.
        Me.Visible = False
        Me.Hide()

    End Sub
	
	''' <summary>
	''' Returns True on every path, on the first call and on every call after it.
	''' </summary>
	Public Function Logical_Form_Load() As Boolean

        Me.Visible = False
		Me.Hide()

		' du makes this work one-shot per instance. The first call sets it and reads the ini; any
		' later call returns True at once, skipping both the reread and SetPVEnables.
		Static du As Boolean = False
		If du = False Then
			du = True
            ' The control collection is built before ReadIni, which is given this form so it can
            ' fill its controls.
            CreateCtlCollection(Me, -3)
            ReadIni(Me, True, True, Nothing, "")
		Else
			Return True
		End If

        ' Runs only on the first call, after the values have been read, and passes ToolTip1 with
        ' fixed text and flag arguments.
        Call SetPVEnables(Me, "for testing", True, False, False, "internal use", ToolTip1)

        Return True

    End Function

#End Region

End Class
