Option Strict Off
Option Explicit On

''' <summary>
''' Builds an ODBC connection string for the current interface (ThisStoreNdx) and, on OK, puts it
''' in that interface's txtBaseURL. The user and password stay as the %user% and %password%
''' placeholders, which ODBCSetupConnString fills from the interface's ID and password.
''' </summary>
Partial Friend Class frmConnectionString
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each showing starts from the interface's current base URL.
    ''' </summary>
    Private Sub frmConnectionString_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then txtConnectionString.Text = frmMain.txtBaseURL(ThisStoreNdx).Text
    End Sub

    ''' <summary>
    ''' For example driver MariaDB Unicode, server localhost, port 3306 and database shop give
    ''' "Driver={MariaDB Unicode};Server=localhost;Port=3306;Database=shop;Uid=%user%;Pwd=%password%;".
    ''' </summary>
    Private Sub BuildConnectionString(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDriver.TextChanged, txtServer.TextChanged, txtPort.TextChanged, txtDatabase.TextChanged
        Dim S As String = "Driver={" & Trim(cboDriver.Text) & "};Server=" & Trim(txtServer.Text) & ";"
        If Trim(txtPort.Text) <> "" Then S &= "Port=" & Trim(txtPort.Text) & ";"
        txtConnectionString.Text = S & "Database=" & Trim(txtDatabase.Text) & ";Uid=%user%;Pwd=%password%;"
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        frmMain.txtBaseURL(ThisStoreNdx).Text = Trim(txtConnectionString.Text)
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
End Class
