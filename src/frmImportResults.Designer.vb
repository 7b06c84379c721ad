<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportResults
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
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.lvwTrans = New System.Windows.Forms.ListView()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lvwCustomers = New System.Windows.Forms.ListView()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.lvwItems = New System.Windows.Forms.ListView()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.lvwOther = New System.Windows.Forms.ListView()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SSTab1.Location = New System.Drawing.Point(0, 0)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(760, 420)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.lvwTrans)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Transactions"
        '
        'lvwTrans
        '
        Me.lvwTrans.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwTrans.FullRowSelect = True
        Me.lvwTrans.Name = "lvwTrans"
        Me.lvwTrans.TabIndex = 0
        Me.lvwTrans.View = System.Windows.Forms.View.Details
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.lvwCustomers)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Customers"
        '
        'lvwCustomers
        '
        Me.lvwCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwCustomers.FullRowSelect = True
        Me.lvwCustomers.Name = "lvwCustomers"
        Me.lvwCustomers.TabIndex = 0
        Me.lvwCustomers.View = System.Windows.Forms.View.Details
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.lvwItems)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Items"
        '
        'lvwItems
        '
        Me.lvwItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwItems.FullRowSelect = True
        Me.lvwItems.Name = "lvwItems"
        Me.lvwItems.TabIndex = 0
        Me.lvwItems.View = System.Windows.Forms.View.Details
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me.lvwOther)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "Other"
        '
        'lvwOther
        '
        Me.lvwOther.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwOther.FullRowSelect = True
        Me.lvwOther.Name = "lvwOther"
        Me.lvwOther.TabIndex = 0
        Me.lvwOther.View = System.Windows.Forms.View.Details
        '
        'frmImportResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 420)
        Me.Controls.Add(Me.SSTab1)
        Me.Name = "frmImportResults"
        Me.Text = "Import Results"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents lvwTrans As System.Windows.Forms.ListView
    Public WithEvents lvwCustomers As System.Windows.Forms.ListView
    Public WithEvents lvwItems As System.Windows.Forms.ListView
    Public WithEvents lvwOther As System.Windows.Forms.ListView
End Class
