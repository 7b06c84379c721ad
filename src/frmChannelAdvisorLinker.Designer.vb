<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChannelAdvisorLinker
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
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.chkUploadAutoActive = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStoreImagePath = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._cboCFItems_0 = New System.Windows.Forms.ComboBox()
        Me._cboCFItems_1 = New System.Windows.Forms.ComboBox()
        Me._cboCFItems_2 = New System.Windows.Forms.ComboBox()
        Me._cboCFItems_3 = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._chkTargetActive_0 = New System.Windows.Forms.CheckBox()
        Me._dtpTargetFrom_0 = New System.Windows.Forms.DateTimePicker()
        Me._txtCAAttribClassName_0 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._dtpTargetFrom_20 = New System.Windows.Forms.DateTimePicker()
        Me.cmdUpload = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.cboCFItems = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.chkTargetActive = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.txtCAAttribClassName = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.cboCFItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTargetActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCAAttribClassName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(12, 9)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(560, 32)
        Me.lblMsg.TabIndex = 0
        '
        'chkUploadAutoActive
        '
        Me.chkUploadAutoActive.Location = New System.Drawing.Point(12, 44)
        Me.chkUploadAutoActive.Name = "chkUploadAutoActive"
        Me.chkUploadAutoActive.Size = New System.Drawing.Size(300, 20)
        Me.chkUploadAutoActive.TabIndex = 1
        Me.chkUploadAutoActive.Tag = "chkUploadAutoActive"
        Me.chkUploadAutoActive.Text = "Link the checked interfaces after each poll"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Image URL path"
        '
        'txtStoreImagePath
        '
        Me.txtStoreImagePath.Location = New System.Drawing.Point(138, 99)
        Me.txtStoreImagePath.Name = "txtStoreImagePath"
        Me.txtStoreImagePath.Size = New System.Drawing.Size(434, 20)
        Me.txtStoreImagePath.TabIndex = 3
        Me.txtStoreImagePath.Tag = "txtStoreImagePath"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(560, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Channel Advisor attribute for custom item fields 1 to 4 (Class:Name sets its own class)"
        '
        '_cboCFItems_0
        '
        Me._cboCFItems_0.Location = New System.Drawing.Point(12, 147)
        Me._cboCFItems_0.Name = "_cboCFItems_0"
        Me._cboCFItems_0.Size = New System.Drawing.Size(134, 21)
        Me._cboCFItems_0.TabIndex = 5
        Me._cboCFItems_0.Tag = "cboCFItems"
        '
        '_cboCFItems_1
        '
        Me._cboCFItems_1.Location = New System.Drawing.Point(152, 147)
        Me._cboCFItems_1.Name = "_cboCFItems_1"
        Me._cboCFItems_1.Size = New System.Drawing.Size(134, 21)
        Me._cboCFItems_1.TabIndex = 6
        Me._cboCFItems_1.Tag = "cboCFItems"
        '
        '_cboCFItems_2
        '
        Me._cboCFItems_2.Location = New System.Drawing.Point(292, 147)
        Me._cboCFItems_2.Name = "_cboCFItems_2"
        Me._cboCFItems_2.Size = New System.Drawing.Size(134, 21)
        Me._cboCFItems_2.TabIndex = 7
        Me._cboCFItems_2.Tag = "cboCFItems"
        '
        '_cboCFItems_3
        '
        Me._cboCFItems_3.Location = New System.Drawing.Point(432, 147)
        Me._cboCFItems_3.Name = "_cboCFItems_3"
        Me._cboCFItems_3.Size = New System.Drawing.Size(140, 21)
        Me._cboCFItems_3.TabIndex = 8
        Me._cboCFItems_3.Tag = "cboCFItems"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 16)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Interface to link"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(218, 178)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(160, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Last linked"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(384, 178)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(188, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "CA attribute class"
        '
        '_chkTargetActive_0
        '
        Me._chkTargetActive_0.Checked = True
        Me._chkTargetActive_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkTargetActive_0.Location = New System.Drawing.Point(12, 197)
        Me._chkTargetActive_0.Name = "_chkTargetActive_0"
        Me._chkTargetActive_0.Size = New System.Drawing.Size(200, 20)
        Me._chkTargetActive_0.TabIndex = 12
        Me._chkTargetActive_0.Tag = "chkTargetActive"
        '
        '_dtpTargetFrom_0
        '
        Me._dtpTargetFrom_0.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me._dtpTargetFrom_0.Location = New System.Drawing.Point(218, 197)
        Me._dtpTargetFrom_0.Name = "dtpTargetFrom"
        Me._dtpTargetFrom_0.Size = New System.Drawing.Size(160, 20)
        Me._dtpTargetFrom_0.TabIndex = 13
        '
        '_txtCAAttribClassName_0
        '
        Me._txtCAAttribClassName_0.Location = New System.Drawing.Point(384, 197)
        Me._txtCAAttribClassName_0.Name = "_txtCAAttribClassName_0"
        Me._txtCAAttribClassName_0.Size = New System.Drawing.Size(188, 20)
        Me._txtCAAttribClassName_0.TabIndex = 14
        Me._txtCAAttribClassName_0.Tag = "txtCAAttribClassName"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 73)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "All interfaces ({QBPOS})"
        '
        '_dtpTargetFrom_20
        '
        Me._dtpTargetFrom_20.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me._dtpTargetFrom_20.Location = New System.Drawing.Point(218, 70)
        Me._dtpTargetFrom_20.Name = "dtpTargetFrom"
        Me._dtpTargetFrom_20.Size = New System.Drawing.Size(160, 20)
        Me._dtpTargetFrom_20.TabIndex = 16
        '
        'cmdUpload
        '
        Me.cmdUpload.Location = New System.Drawing.Point(384, 40)
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Size = New System.Drawing.Size(188, 26)
        Me.cmdUpload.TabIndex = 17
        Me.cmdUpload.Text = "Link Checked Interfaces Now"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(384, 70)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 26)
        Me.cmdClose.TabIndex = 18
        Me.cmdClose.Text = "Close"
        '
        'cmdReturn
        '
        Me.cmdReturn.Location = New System.Drawing.Point(482, 70)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(90, 26)
        Me.cmdReturn.TabIndex = 19
        Me.cmdReturn.Text = "Return"
        '
        'cboCFItems
        '
        Me.cboCFItems.SetIndex(Me._cboCFItems_0, CType(0, Short))
        Me.cboCFItems.SetIndex(Me._cboCFItems_1, CType(1, Short))
        Me.cboCFItems.SetIndex(Me._cboCFItems_2, CType(2, Short))
        Me.cboCFItems.SetIndex(Me._cboCFItems_3, CType(3, Short))
        '
        'chkTargetActive
        '
        Me.chkTargetActive.SetIndex(Me._chkTargetActive_0, CType(0, Short))
        '
        'txtCAAttribClassName
        '
        Me.txtCAAttribClassName.SetIndex(Me._txtCAAttribClassName_0, CType(0, Short))
        '
        'frmChannelAdvisorLinker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(584, 560)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdUpload)
        Me.Controls.Add(Me._dtpTargetFrom_20)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me._txtCAAttribClassName_0)
        Me.Controls.Add(Me._dtpTargetFrom_0)
        Me.Controls.Add(Me._chkTargetActive_0)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me._cboCFItems_3)
        Me.Controls.Add(Me._cboCFItems_2)
        Me.Controls.Add(Me._cboCFItems_1)
        Me.Controls.Add(Me._cboCFItems_0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtStoreImagePath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkUploadAutoActive)
        Me.Controls.Add(Me.lblMsg)
        Me.Name = "frmChannelAdvisorLinker"
        Me.Text = "Channel Advisor Linker"
        CType(Me.cboCFItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTargetActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCAAttribClassName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblMsg As System.Windows.Forms.Label
    Public WithEvents chkUploadAutoActive As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtStoreImagePath As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _cboCFItems_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFItems_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFItems_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFItems_3 As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _chkTargetActive_0 As System.Windows.Forms.CheckBox
    Public WithEvents _dtpTargetFrom_0 As System.Windows.Forms.DateTimePicker
    Public WithEvents _txtCAAttribClassName_0 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _dtpTargetFrom_20 As System.Windows.Forms.DateTimePicker
    Public WithEvents cmdUpload As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdReturn As System.Windows.Forms.Button
    Public WithEvents cboCFItems As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents chkTargetActive As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents txtCAAttribClassName As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
