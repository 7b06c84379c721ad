<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBox
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me._lbl_0 = New System.Windows.Forms.Label()
        Me.chkDontAskAgain = New System.Windows.Forms.CheckBox()
        Me.cmdBtn0 = New System.Windows.Forms.Button()
        Me.cmdBtn1 = New System.Windows.Forms.Button()
        Me.cmdBtn2 = New System.Windows.Forms.Button()
        Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_lbl_0
        '
        Me._lbl_0.Location = New System.Drawing.Point(12, 12)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.Size = New System.Drawing.Size(360, 90)
        Me._lbl_0.TabIndex = 0
        '
        'chkDontAskAgain
        '
        Me.chkDontAskAgain.Location = New System.Drawing.Point(12, 108)
        Me.chkDontAskAgain.Name = "chkDontAskAgain"
        Me.chkDontAskAgain.Size = New System.Drawing.Size(200, 20)
        Me.chkDontAskAgain.TabIndex = 1
        Me.chkDontAskAgain.Text = "Don't ask again"
        Me.chkDontAskAgain.Visible = False
        '
        'cmdBtn0
        '
        Me.cmdBtn0.Location = New System.Drawing.Point(58, 136)
        Me.cmdBtn0.Name = "cmdBtn0"
        Me.cmdBtn0.Size = New System.Drawing.Size(100, 28)
        Me.cmdBtn0.TabIndex = 2
        '
        'cmdBtn1
        '
        Me.cmdBtn1.Location = New System.Drawing.Point(164, 136)
        Me.cmdBtn1.Name = "cmdBtn1"
        Me.cmdBtn1.Size = New System.Drawing.Size(100, 28)
        Me.cmdBtn1.TabIndex = 3
        '
        'cmdBtn2
        '
        Me.cmdBtn2.Location = New System.Drawing.Point(270, 136)
        Me.cmdBtn2.Name = "cmdBtn2"
        Me.cmdBtn2.Size = New System.Drawing.Size(100, 28)
        Me.cmdBtn2.TabIndex = 4
        '
        'lbl
        '
        Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
        '
        'frmBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 176)
        Me.Controls.Add(Me.cmdBtn2)
        Me.Controls.Add(Me.cmdBtn1)
        Me.Controls.Add(Me.cmdBtn0)
        Me.Controls.Add(Me.chkDontAskAgain)
        Me.Controls.Add(Me._lbl_0)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents _lbl_0 As System.Windows.Forms.Label
    Public WithEvents chkDontAskAgain As System.Windows.Forms.CheckBox
    Public WithEvents cmdBtn0 As System.Windows.Forms.Button
    Public WithEvents cmdBtn1 As System.Windows.Forms.Button
    Public WithEvents cmdBtn2 As System.Windows.Forms.Button
    Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
