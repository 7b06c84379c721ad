Option Strict Off
Option Explicit On

''' <summary>
''' The welcome window that frmMain shows on top at start-up for a trial or sample company while
''' Show Demo Welcome is ticked.
''' </summary>
Partial Friend Class frmDemoWelcome
    Inherits System.Windows.Forms.Form

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
