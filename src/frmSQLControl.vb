Option Strict Off
Option Explicit On

''' <summary>
''' The SQL Control window opened by frmMain.cmdControl_Click. Its callers use nothing on it but Show.
''' </summary>
Partial Friend Class frmSQLControl
    Inherits System.Windows.Forms.Form
End Class
