Partial Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ScreenWidthChange = 0
        ScreenHeightChange = 0
        ScreenWidthRatio = 0.0
        ScreenHeightRatio = 0.0
        TabPageCollection = Nothing
        WebDownloadCaptionOrig = ""
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Static fTerminateCalled As Boolean
        If Disposing Then
            If Not fTerminateCalled Then
                Form_Terminate_Renamed()
                fTerminateCalled = True
            End If
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private Sub Form_Terminate_Renamed()
        Me.Hide()
    End Sub
#End Region
End Class
