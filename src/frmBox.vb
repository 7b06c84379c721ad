Option Strict Off
Option Explicit On

''' <summary>
''' The message box of BoxM.MyBox. MyBox puts the message in lbl(0) and the title, buttons,
''' position and don't-ask-again request in gTtle, gBtn, gLft, gTp and bolDoDontAskAgain; a button
''' puts its MsgBoxResult in retB and closes the box.
''' </summary>
Partial Friend Class frmBox
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The buttons of each MsgBoxStyle button set, OkOnly (0) to RetryCancel (5).
    ''' </summary>
    Private Shared ReadOnly ButtonSets()() As MsgBoxResult = {
        New MsgBoxResult() {MsgBoxResult.Ok},
        New MsgBoxResult() {MsgBoxResult.Ok, MsgBoxResult.Cancel},
        New MsgBoxResult() {MsgBoxResult.Abort, MsgBoxResult.Retry, MsgBoxResult.Ignore},
        New MsgBoxResult() {MsgBoxResult.Yes, MsgBoxResult.No, MsgBoxResult.Cancel},
        New MsgBoxResult() {MsgBoxResult.Yes, MsgBoxResult.No},
        New MsgBoxResult() {MsgBoxResult.Retry, MsgBoxResult.Cancel}}

    Public Function Logical_Form_Load() As Boolean
        Dim SetNo As Integer = 0
        Dim i As Integer
        If IsNumeric(gBtn) Then SetNo = CInt(gBtn) And 7
        If SetNo >= ButtonSets.Length Then SetNo = 0
        Me.Text = "" & gTtle
        Dim Btns() As Button = {cmdBtn0, cmdBtn1, cmdBtn2}
        For i = 0 To Btns.Length - 1
            Btns(i).Visible = i < ButtonSets(SetNo).Length
            If i < ButtonSets(SetNo).Length Then
                Btns(i).Text = ButtonSets(SetNo)(i).ToString
                Btns(i).Tag = ButtonSets(SetNo)(i)
            End If
        Next
        chkDontAskAgain.Visible = bolDoDontAskAgain
        chkDontAskAgain.Checked = False
        ' A position is used only when one is given; otherwise the box is centred.
        If IsNumeric(gLft) AndAlso IsNumeric(gTp) AndAlso (Val(gLft) > 0 OrElse Val(gTp) > 0) Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(CInt(gLft), CInt(gTp))
        End If
        Return True
    End Function

    Private Sub cmdBtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBtn0.Click, cmdBtn1.Click, cmdBtn2.Click
        retB = CType(eventSender, Button).Tag
        bolDontAskAgain = chkDontAskAgain.Checked
        Me.Close()
    End Sub
End Class
