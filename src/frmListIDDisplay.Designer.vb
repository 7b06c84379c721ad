<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmListIDDisplay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListIDDisplay))
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.lblWorkingFolder = New System.Windows.Forms.Label()
        Me.txtListID = New System.Windows.Forms.TextBox()
        Me._Label19_0 = New System.Windows.Forms.Label()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEntityName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdDisplayFromListID = New System.Windows.Forms.Button()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.cmdDisplayFromName = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtALU = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtItemNo = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDesc1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDesc2 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUPC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSize = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAttr = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblCopyRight
        '
        Me.lblCopyRight.AutoSize = True
        Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
        Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyRight.Location = New System.Drawing.Point(-2, 458)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyRight.Size = New System.Drawing.Size(393, 14)
        Me.lblCopyRight.TabIndex = 423
        Me.lblCopyRight.Text = "Copyright 2011-2012 LorveTor Corp Exampletown, All Rights Reserved"
        '
        'lblWorkingFolder
        '
        Me.lblWorkingFolder.AutoSize = True
        Me.lblWorkingFolder.BackColor = System.Drawing.SystemColors.Control
        Me.lblWorkingFolder.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWorkingFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkingFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblWorkingFolder.Location = New System.Drawing.Point(1, 433)
        Me.lblWorkingFolder.Name = "lblWorkingFolder"
        Me.lblWorkingFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWorkingFolder.Size = New System.Drawing.Size(106, 16)
        Me.lblWorkingFolder.TabIndex = 421
        Me.lblWorkingFolder.Text = "Working Folder"
        '
        'txtListID
        '
        Me.txtListID.AcceptsReturn = True
        Me.txtListID.BackColor = System.Drawing.SystemColors.Window
        Me.txtListID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtListID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtListID.Location = New System.Drawing.Point(12, 51)
        Me.txtListID.MaxLength = 0
        Me.txtListID.Name = "txtListID"
        Me.txtListID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtListID.Size = New System.Drawing.Size(273, 20)
        Me.txtListID.TabIndex = 424
        Me.txtListID.Tag = ""
        Me.ToolTip1.SetToolTip(Me.txtListID, "Enter the ListId you want to display")
        '
        '_Label19_0
        '
        Me._Label19_0.AutoSize = True
        Me._Label19_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label19_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label19_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label19_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label19_0.Location = New System.Drawing.Point(12, 35)
        Me._Label19_0.Name = "_Label19_0"
        Me._Label19_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label19_0.Size = New System.Drawing.Size(33, 14)
        Me._Label19_0.TabIndex = 425
        Me._Label19_0.Text = "ListID"
        Me.ToolTip1.SetToolTip(Me._Label19_0, "Enter the ListId you want to display")
        '
        'cboType
        '
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"", "Customer", "Item", "Vendor"})
        Me.cboType.Location = New System.Drawing.Point(291, 50)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(105, 21)
        Me.cboType.TabIndex = 426
        Me.ToolTip1.SetToolTip(Me.cboType, "Type of List entity to display")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(291, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(30, 14)
        Me.Label1.TabIndex = 427
        Me.Label1.Text = "Type"
        Me.ToolTip1.SetToolTip(Me.Label1, "Type of List entity to display")
        '
        'txtEntityName
        '
        Me.txtEntityName.AcceptsReturn = True
        Me.txtEntityName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEntityName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEntityName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntityName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEntityName.Location = New System.Drawing.Point(12, 106)
        Me.txtEntityName.MaxLength = 0
        Me.txtEntityName.Name = "txtEntityName"
        Me.txtEntityName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntityName.Size = New System.Drawing.Size(154, 20)
        Me.txtEntityName.TabIndex = 431
        Me.txtEntityName.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(63, 14)
        Me.Label2.TabIndex = 432
        Me.Label2.Text = "Entity Name"
        Me.ToolTip1.SetToolTip(Me.Label2, "Results of the ListID lookup or Enter the full name you want the ListID")
        '
        'cmdDisplayFromListID
        '
        Me.cmdDisplayFromListID.Location = New System.Drawing.Point(417, 31)
        Me.cmdDisplayFromListID.Name = "cmdDisplayFromListID"
        Me.cmdDisplayFromListID.Size = New System.Drawing.Size(77, 56)
        Me.cmdDisplayFromListID.TabIndex = 428
        Me.cmdDisplayFromListID.Text = "Display Name from ListID"
        Me.cmdDisplayFromListID.UseVisualStyleBackColor = True
        '
        'cmdReturn
        '
        Me.cmdReturn.Location = New System.Drawing.Point(417, 195)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(77, 35)
        Me.cmdReturn.TabIndex = 429
        Me.cmdReturn.Text = "Return"
        Me.cmdReturn.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(9, 363)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(509, 53)
        Me.lblMsg.TabIndex = 430
        Me.lblMsg.Text = "Initializing"
        '
        'cmdDisplayFromName
        '
        Me.cmdDisplayFromName.Location = New System.Drawing.Point(417, 120)
        Me.cmdDisplayFromName.Name = "cmdDisplayFromName"
        Me.cmdDisplayFromName.Size = New System.Drawing.Size(77, 56)
        Me.cmdDisplayFromName.TabIndex = 433
        Me.cmdDisplayFromName.Text = "Display ListID from Name"
        Me.cmdDisplayFromName.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 174)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(28, 14)
        Me.Label3.TabIndex = 435
        Me.Label3.Text = "ALU"
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(172, 106)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(154, 20)
        Me.TextBox1.TabIndex = 434
        Me.TextBox1.Tag = ""
        '
        'txtALU
        '
        Me.txtALU.AcceptsReturn = True
        Me.txtALU.BackColor = System.Drawing.SystemColors.Window
        Me.txtALU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtALU.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtALU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtALU.Location = New System.Drawing.Point(15, 158)
        Me.txtALU.MaxLength = 0
        Me.txtALU.Name = "txtALU"
        Me.txtALU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtALU.Size = New System.Drawing.Size(154, 20)
        Me.txtALU.TabIndex = 436
        Me.txtALU.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(178, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(87, 14)
        Me.Label4.TabIndex = 437
        Me.Label4.Text = "Entity First Name"
        Me.ToolTip1.SetToolTip(Me.Label4, "Results of the ListID lookup or Enter the full name you want the ListID")
        '
        'txtItemNo
        '
        Me.txtItemNo.AcceptsReturn = True
        Me.txtItemNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItemNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemNo.Location = New System.Drawing.Point(181, 158)
        Me.txtItemNo.MaxLength = 0
        Me.txtItemNo.Name = "txtItemNo"
        Me.txtItemNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItemNo.Size = New System.Drawing.Size(154, 20)
        Me.txtItemNo.TabIndex = 439
        Me.txtItemNo.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(178, 141)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(45, 14)
        Me.Label5.TabIndex = 438
        Me.Label5.Text = "Item No."
        Me.ToolTip1.SetToolTip(Me.Label5, "Results of the ListID lookup or Enter the full name you want the ListID")
        '
        'txtDesc1
        '
        Me.txtDesc1.AcceptsReturn = True
        Me.txtDesc1.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesc1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesc1.Location = New System.Drawing.Point(15, 210)
        Me.txtDesc1.MaxLength = 0
        Me.txtDesc1.Name = "txtDesc1"
        Me.txtDesc1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDesc1.Size = New System.Drawing.Size(154, 20)
        Me.txtDesc1.TabIndex = 441
        Me.txtDesc1.Tag = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(126, 14)
        Me.Label6.TabIndex = 440
        Me.Label6.Text = "Item Name (AKA Desc 1)"
        Me.ToolTip1.SetToolTip(Me.Label6, "Results of the ListID lookup or Enter the full name you want the ListID")
        '
        'txtDesc2
        '
        Me.txtDesc2.AcceptsReturn = True
        Me.txtDesc2.BackColor = System.Drawing.SystemColors.Window
        Me.txtDesc2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDesc2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDesc2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDesc2.Location = New System.Drawing.Point(176, 210)
        Me.txtDesc2.MaxLength = 0
        Me.txtDesc2.Name = "txtDesc2"
        Me.txtDesc2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDesc2.Size = New System.Drawing.Size(154, 20)
        Me.txtDesc2.TabIndex = 443
        Me.txtDesc2.Tag = ""
        Me.ToolTip1.SetToolTip(Me.txtDesc2, "Enter the ListId you want to display")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(178, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(41, 14)
        Me.Label7.TabIndex = 442
        Me.Label7.Text = "Desc 2"
        '
        'txtUPC
        '
        Me.txtUPC.AcceptsReturn = True
        Me.txtUPC.BackColor = System.Drawing.SystemColors.Window
        Me.txtUPC.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUPC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUPC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUPC.Location = New System.Drawing.Point(15, 264)
        Me.txtUPC.MaxLength = 0
        Me.txtUPC.Name = "txtUPC"
        Me.txtUPC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUPC.Size = New System.Drawing.Size(154, 20)
        Me.txtUPC.TabIndex = 445
        Me.txtUPC.Tag = ""
        Me.ToolTip1.SetToolTip(Me.txtUPC, "Enter the ListId you want to display")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(13, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(27, 14)
        Me.Label8.TabIndex = 444
        Me.Label8.Text = "UPC"
        '
        'txtSize
        '
        Me.txtSize.AcceptsReturn = True
        Me.txtSize.BackColor = System.Drawing.SystemColors.Window
        Me.txtSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSize.Location = New System.Drawing.Point(12, 316)
        Me.txtSize.MaxLength = 0
        Me.txtSize.Name = "txtSize"
        Me.txtSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSize.Size = New System.Drawing.Size(154, 20)
        Me.txtSize.TabIndex = 447
        Me.txtSize.Tag = ""
        Me.ToolTip1.SetToolTip(Me.txtSize, "Enter the ListId you want to display")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(10, 299)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(28, 14)
        Me.Label9.TabIndex = 446
        Me.Label9.Text = "Size"
        '
        'txtAttr
        '
        Me.txtAttr.AcceptsReturn = True
        Me.txtAttr.BackColor = System.Drawing.SystemColors.Window
        Me.txtAttr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAttr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAttr.Location = New System.Drawing.Point(176, 316)
        Me.txtAttr.MaxLength = 0
        Me.txtAttr.Name = "txtAttr"
        Me.txtAttr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAttr.Size = New System.Drawing.Size(154, 20)
        Me.txtAttr.TabIndex = 449
        Me.txtAttr.Tag = ""
        Me.ToolTip1.SetToolTip(Me.txtAttr, "Enter the ListId you want to display")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(174, 299)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(25, 14)
        Me.Label10.TabIndex = 448
        Me.Label10.Text = "Attr"
        '
        'frmListIDDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(500, 478)
        Me.Controls.Add(Me.txtAttr)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtSize)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtUPC)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDesc2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDesc1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtItemNo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtALU)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.cmdDisplayFromName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtEntityName)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdDisplayFromListID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.txtListID)
        Me.Controls.Add(Me._Label19_0)
        Me.Controls.Add(Me.lblCopyRight)
        Me.Controls.Add(Me.lblWorkingFolder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmListIDDisplay"
        Me.Text = "ListID Display"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblCopyRight As System.Windows.Forms.Label
    Public WithEvents lblWorkingFolder As System.Windows.Forms.Label
    Public WithEvents txtListID As System.Windows.Forms.TextBox
    Public WithEvents _Label19_0 As System.Windows.Forms.Label
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cmdDisplayFromListID As System.Windows.Forms.Button
    Friend WithEvents cmdReturn As System.Windows.Forms.Button
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Public WithEvents txtEntityName As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdDisplayFromName As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents txtALU As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents txtItemNo As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents txtDesc1 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents txtDesc2 As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents txtUPC As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents txtSize As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents txtAttr As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
End Class
