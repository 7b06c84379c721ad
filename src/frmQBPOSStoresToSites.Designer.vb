<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQBPOSStoresToSites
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
        Me.chkPOSStoresToSiteActive = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._grpPOSSStore_0 = New System.Windows.Forms.GroupBox()
        Me._cboStore_0 = New System.Windows.Forms.ComboBox()
        Me._cboItemSite_0 = New System.Windows.Forms.ComboBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.grpPOSSStore = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.cboStore = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboItemSite = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me._grpPOSSStore_0.SuspendLayout()
        CType(Me.grpPOSSStore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboItemSite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkPOSStoresToSiteActive
        '
        Me.chkPOSStoresToSiteActive.Location = New System.Drawing.Point(12, 12)
        Me.chkPOSStoresToSiteActive.Name = "chkPOSStoresToSiteActive"
        Me.chkPOSStoresToSiteActive.Size = New System.Drawing.Size(440, 20)
        Me.chkPOSStoresToSiteActive.TabIndex = 0
        Me.chkPOSStoresToSiteActive.Tag = "chkPOSStoresToSiteActive"
        Me.chkPOSStoresToSiteActive.Text = "Upload each QBPOS store's quantities to its site (Channel Advisor)"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(22, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Interface"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(238, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(200, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Site (distribution center) code"
        '
        '_grpPOSSStore_0
        '
        Me._grpPOSSStore_0.Controls.Add(Me._cboStore_0)
        Me._grpPOSSStore_0.Controls.Add(Me._cboItemSite_0)
        Me._grpPOSSStore_0.Location = New System.Drawing.Point(12, 57)
        Me._grpPOSSStore_0.Name = "_grpPOSSStore_0"
        Me._grpPOSSStore_0.Size = New System.Drawing.Size(440, 46)
        Me._grpPOSSStore_0.TabIndex = 3
        Me._grpPOSSStore_0.TabStop = False
        Me._grpPOSSStore_0.Text = "GroupBox1"
        '
        '_cboStore_0
        '
        Me._cboStore_0.Location = New System.Drawing.Point(10, 17)
        Me._cboStore_0.Name = "_cboStore_0"
        Me._cboStore_0.Size = New System.Drawing.Size(200, 21)
        Me._cboStore_0.TabIndex = 0
        Me._cboStore_0.Tag = "cboStore"
        '
        '_cboItemSite_0
        '
        Me._cboItemSite_0.Location = New System.Drawing.Point(226, 17)
        Me._cboItemSite_0.Name = "_cboItemSite_0"
        Me._cboItemSite_0.Size = New System.Drawing.Size(200, 21)
        Me._cboItemSite_0.TabIndex = 1
        Me._cboItemSite_0.Tag = "cboItemSite"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(466, 12)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 30)
        Me.cmdClose.TabIndex = 4
        Me.cmdClose.Text = "Close"
        '
        'cmdReturn
        '
        Me.cmdReturn.Location = New System.Drawing.Point(466, 48)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(90, 30)
        Me.cmdReturn.TabIndex = 5
        Me.cmdReturn.Text = "Return"
        '
        'grpPOSSStore
        '
        Me.grpPOSSStore.SetIndex(Me._grpPOSSStore_0, CType(0, Short))
        '
        'cboStore
        '
        Me.cboStore.SetIndex(Me._cboStore_0, CType(0, Short))
        '
        'cboItemSite
        '
        Me.cboItemSite.SetIndex(Me._cboItemSite_0, CType(0, Short))
        '
        'frmQBPOSStoresToSites
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(568, 480)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me._grpPOSSStore_0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkPOSStoresToSiteActive)
        Me.Name = "frmQBPOSStoresToSites"
        Me.Text = "POS Stores to Sites"
        Me._grpPOSSStore_0.ResumeLayout(False)
        CType(Me.grpPOSSStore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboItemSite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents chkPOSStoresToSiteActive As System.Windows.Forms.CheckBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _grpPOSSStore_0 As System.Windows.Forms.GroupBox
    Public WithEvents _cboStore_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboItemSite_0 As System.Windows.Forms.ComboBox
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdReturn As System.Windows.Forms.Button
    Public WithEvents grpPOSSStore As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
    Public WithEvents cboStore As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents cboItemSite As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
End Class
