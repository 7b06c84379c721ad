Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Me.txtPickFn.Name = "txtPickFn"
        Me.txtPickFn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPickFn.Size = New System.Drawing.Size(193, 20)
        Me.txtPickFn.TabIndex = 240
        Me.txtPickFn.Tag = "txtPickFn"
        Me.txtPickFn.Text = "PickTickets.tsv"
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 239
        Me.Label2.Text = "in folder"
        Me.fraExceptions.BackColor = System.Drawing.SystemColors.Control
        Me.fraExceptions.Controls.Add(Me.chkPickExcpOnlySameVendor)
        Me.fraExceptions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraExceptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraExceptions.Location = New System.Drawing.Point(192, 16)
        Me.fraExceptions.Name = "fraExceptions"
        Me.fraExceptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraExceptions.Size = New System.Drawing.Size(185, 121)
        Me.fraExceptions.TabIndex = 218
        Me.fraExceptions.TabStop = False
        Me.fraExceptions.Text = "Exceptions"
        Me._SSTab1_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage6.Controls.Add(Me._fraBase_6)
        Me._SSTab1_TabPage6.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
        Me._SSTab1_TabPage6.Size = New System.Drawing.Size(933, 578)
        Me._SSTab1_TabPage6.TabIndex = 6
        Me._SSTab1_TabPage6.Text = "Plan Plans 1-2"
        Me._fraBase_6.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_6.Controls.Add(Me._fraPayPlan_1)
        Me._fraBase_6.Controls.Add(Me._fraPayPlan_0)
        Me._fraBase_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_6, CType(6, Short))
        Me._fraBase_6.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_6.Name = "_fraBase_6"
        Me._fraBase_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_6.Size = New System.Drawing.Size(819, 505)
        Me._fraBase_6.TabIndex = 260
        Me._fraBase_6.TabStop = False
        Me._fraBase_6.Visible = False
        Me._SSTab1_TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage7.Controls.Add(Me._fraBase_7)
        Me._SSTab1_TabPage7.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage7.Name = "_SSTab1_TabPage7"
        Me._SSTab1_TabPage7.Size = New System.Drawing.Size(933, 578)
        Me._SSTab1_TabPage7.TabIndex = 7
        Me._SSTab1_TabPage7.Text = "Pay Plans 3-4"
        Me._fraBase_7.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_7.Controls.Add(Me._fraPayPlan_3)
        Me._fraBase_7.Controls.Add(Me._fraPayPlan_2)
        Me._fraBase_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_7, CType(7, Short))
        Me._fraBase_7.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_7.Name = "_fraBase_7"
        Me._fraBase_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_7.Size = New System.Drawing.Size(819, 505)
        Me._fraBase_7.TabIndex = 313
        Me._fraBase_7.TabStop = False
        Me._fraBase_7.Visible = False
        Me._SSTab1_CartDefaults.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_CartDefaults.Controls.Add(Me.GroupBox2)
        Me._SSTab1_CartDefaults.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_CartDefaults.Name = "_SSTab1_CartDefaults"
        Me._SSTab1_CartDefaults.Size = New System.Drawing.Size(933, 578)
        Me._SSTab1_CartDefaults.TabIndex = 8
        Me._SSTab1_CartDefaults.Text = "Interface/Cart/eSystem Defaults"
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.tabControlSystems)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(927, 572)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Cart Defaults"
        Me.tabControlSystems.Controls.Add(Me.TabPage1)
        Me.tabControlSystems.Controls.Add(Me.TabPage2)
        Me.tabControlSystems.Controls.Add(Me.TabPage7)
        Me.tabControlSystems.Controls.Add(Me.TabPage8)
        Me.tabControlSystems.Controls.Add(Me.TabPage9)
        Me.tabControlSystems.Controls.Add(Me.TabPage10)
        Me.tabControlSystems.Controls.Add(Me.TabPage11)
        Me.tabControlSystems.Controls.Add(Me.TabPage12)
        Me.tabControlSystems.Controls.Add(Me.Control)
        Me.tabControlSystems.Controls.Add(Me.TabPage14)
        Me.tabControlSystems.Controls.Add(Me.TabPage15)
        Me.tabControlSystems.Controls.Add(Me.TabPage16)
        Me.tabControlSystems.Controls.Add(Me.TabPage17)
        Me.tabControlSystems.Location = New System.Drawing.Point(6, 19)
        Me.tabControlSystems.Name = "tabControlSystems"
        Me.tabControlSystems.SelectedIndex = 0
        Me.tabControlSystems.Size = New System.Drawing.Size(924, 547)
        Me.tabControlSystems.TabIndex = 0
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.SSTabCartDefaultsAmz)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(916, 520)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Amazon"
        Me.SSTabCartDefaultsAmz.Controls.Add(Me.TabAmaSetOnly)
        Me.SSTabCartDefaultsAmz.Controls.Add(Me.TabAmaSetMixed)
        Me.SSTabCartDefaultsAmz.Controls.Add(Me.TabAmaCommon)
        Me.SSTabCartDefaultsAmz.Controls.Add(Me.TabPage6)
        Me.SSTabCartDefaultsAmz.Location = New System.Drawing.Point(10, 6)
        Me.SSTabCartDefaultsAmz.Name = "SSTabCartDefaultsAmz"
        Me.SSTabCartDefaultsAmz.SelectedIndex = 0
        Me.SSTabCartDefaultsAmz.Size = New System.Drawing.Size(879, 508)
        Me.SSTabCartDefaultsAmz.TabIndex = 288
        Me.TabAmaCommon.BackColor = System.Drawing.SystemColors.Control
        Me.TabAmaCommon.Controls.Add(Me.pnlAmaCommon)
        Me.TabAmaCommon.Location = New System.Drawing.Point(4, 23)
        Me.TabAmaCommon.Name = "TabAmaCommon"
        Me.TabAmaCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAmaCommon.Size = New System.Drawing.Size(871, 481)
        Me.TabAmaCommon.TabIndex = 2
        Me.TabAmaCommon.Text = "Common to All"
        Me.pnlAmaCommon.BackColor = System.Drawing.SystemColors.Control
        Me.pnlAmaCommon.Controls.Add(Me.Label34)
        Me.pnlAmaCommon.Controls.Add(Me.Label35)
        Me.pnlAmaCommon.Controls.Add(Me.lstOptCartDefaultsAmazon)
        Me.pnlAmaCommon.Controls.Add(Me.GroupBox14)
        Me.pnlAmaCommon.Controls.Add(Me.GroupBox15)
        Me.pnlAmaCommon.Location = New System.Drawing.Point(6, 6)
        Me.pnlAmaCommon.Name = "pnlAmaCommon"
        Me.pnlAmaCommon.Size = New System.Drawing.Size(835, 469)
        Me.pnlAmaCommon.TabIndex = 0
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(20, 30)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(47, 14)
        Me.Label34.TabIndex = 320
        Me.Label34.Text = "Options:"
        Me.GroupBox14.Controls.Add(Me.cboCartAmazonFeesAccntIncome)
        Me.GroupBox14.Controls.Add(Me.Label36)
        Me.GroupBox14.Controls.Add(Me.cboCartAmazonFeesAccntAdjust)
        Me.GroupBox14.Controls.Add(Me.Label40)
        Me.GroupBox14.Controls.Add(Me.cboCartAmazonFeesPayee)
        Me.GroupBox14.Controls.Add(Me.cboCartAmazonFeesAccntBank)
        Me.GroupBox14.Controls.Add(Me.cboCartAmazonFeesAccntFees)
        Me.GroupBox14.Controls.Add(Me.Label41)
        Me.GroupBox14.Controls.Add(Me.Label42)
        Me.GroupBox14.Controls.Add(Me.Label43)
        Me.GroupBox14.Controls.Add(Me.Label44)
        Me.GroupBox14.Controls.Add(Me.cboCartAmazonFeesAccntFunds)
        Me.GroupBox14.Controls.Add(Me.Label45)
        Me.GroupBox14.Controls.Add(Me.cboCartAmazonFeesAccntPromo)
        Me.GroupBox14.Location = New System.Drawing.Point(450, 15)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(308, 323)
        Me.GroupBox14.TabIndex = 312
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Accounts for Settlement"
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 278)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(197, 14)
        Me.Label36.TabIndex = 298
        Me.Label36.Text = "Payee for Checks (if checks are used):"
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 225)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(114, 14)
        Me.Label40.TabIndex = 323
        Me.Label40.Text = "Sales Income Account"
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(6, 183)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(107, 14)
        Me.Label43.TabIndex = 305
        Me.Label43.Text = "Adjustment Account:"
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 56)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(77, 14)
        Me.Label44.TabIndex = 295
        Me.Label44.Text = "Fees Account:"
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 141)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(83, 14)
        Me.Label45.TabIndex = 300
        Me.Label45.Text = "Promo Account:"
        Me.GroupBox15.Controls.Add(Me.Label46)
        Me.GroupBox15.Controls.Add(Me.txtAmazonWordFeeAmount)
        Me.GroupBox15.Controls.Add(Me.Label47)
        Me.GroupBox15.Controls.Add(Me.txtAmazonWordOtherTrans)
        Me.GroupBox15.Controls.Add(Me.Label48)
        Me.GroupBox15.Controls.Add(Me.txtAmazonWordItemPrice)
        Me.GroupBox15.Controls.Add(Me.Label49)
        Me.GroupBox15.Controls.Add(Me.txtAmazonWordItemFees)
        Me.GroupBox15.Controls.Add(Me.Label50)
        Me.GroupBox15.Controls.Add(Me.txtAmazonWordOrder)
        Me.GroupBox15.Controls.Add(Me.Label51)
        Me.GroupBox15.Controls.Add(Me.txtAmazonWordAdjRefund)
        Me.GroupBox15.Controls.Add(Me.Label52)
        Me.GroupBox15.Controls.Add(Me.txtAmazonWordPromotion)
        Me.GroupBox15.Controls.Add(Me.txtAmazonPrincipal)
        Me.GroupBox15.Controls.Add(Me._lbl_61)
        Me.GroupBox15.Controls.Add(Me._lbl_60)
        Me.GroupBox15.Controls.Add(Me.txtAmazonNonAmazon)
        Me.GroupBox15.Location = New System.Drawing.Point(23, 222)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(427, 113)
        Me.GroupBox15.TabIndex = 303
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Keywords for finding data in report"
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(274, 58)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(66, 14)
        Me.Label46.TabIndex = 304
        Me.Label46.Text = "-fee-amount"
        Me.txtAmazonWordFeeAmount.AcceptsReturn = True
        Me.txtAmazonWordFeeAmount.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmazonWordFeeAmount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmazonWordFeeAmount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmazonWordFeeAmount.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmazonWordFeeAmount.Location = New System.Drawing.Point(276, 75)
        Me.txtAmazonWordFeeAmount.MaxLength = 0
        Me.txtAmazonWordFeeAmount.Name = "txtAmazonWordFeeAmount"
        Me.txtAmazonWordFeeAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmazonWordFeeAmount.Size = New System.Drawing.Size(75, 20)
        Me.txtAmazonWordFeeAmount.TabIndex = 303
        Me.txtAmazonWordFeeAmount.Tag = "txtAmazonWordFeeAmount"
        Me.txtAmazonWordFeeAmount.Text = "-fee-amount"
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(178, 58)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(90, 14)
        Me.Label47.TabIndex = 302
        Me.Label47.Text = "other-transaction"
        Me.txtAmazonWordOtherTrans.AcceptsReturn = True
        Me.txtAmazonWordOtherTrans.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmazonWordOtherTrans.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmazonWordOtherTrans.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmazonWordOtherTrans.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmazonWordOtherTrans.Location = New System.Drawing.Point(180, 75)
        Me.txtAmazonWordOtherTrans.MaxLength = 0
        Me.txtAmazonWordOtherTrans.Name = "txtAmazonWordOtherTrans"
        Me.txtAmazonWordOtherTrans.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmazonWordOtherTrans.Size = New System.Drawing.Size(75, 20)
        Me.txtAmazonWordOtherTrans.TabIndex = 301
        Me.txtAmazonWordOtherTrans.Tag = "txtAmazonWordOtherTrans"
        Me.txtAmazonWordOtherTrans.Text = "other-transaction"
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(97, 58)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(50, 14)
        Me.Label48.TabIndex = 300
        Me.Label48.Text = "ItemPrice"
        Me.txtAmazonWordItemPrice.AcceptsReturn = True
        Me.txtAmazonWordItemPrice.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmazonWordItemPrice.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmazonWordItemPrice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmazonWordItemPrice.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmazonWordItemPrice.Location = New System.Drawing.Point(99, 75)
        Me.txtAmazonWordItemPrice.MaxLength = 0
        Me.txtAmazonWordItemPrice.Name = "txtAmazonWordItemPrice"
        Me.txtAmazonWordItemPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmazonWordItemPrice.Size = New System.Drawing.Size(75, 20)
        Me.txtAmazonWordItemPrice.TabIndex = 299
        Me.txtAmazonWordItemPrice.Tag = "txtAmazonWordItemPrice"
        Me.txtAmazonWordItemPrice.Text = "ItemPrice"
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(7, 58)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(50, 14)
        Me.Label49.TabIndex = 298
        Me.Label49.Text = "ItemFees"
        Me.txtAmazonWordItemFees.AcceptsReturn = True
        Me.txtAmazonWordItemFees.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmazonWordItemFees.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmazonWordItemFees.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmazonWordItemFees.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmazonWordItemFees.Location = New System.Drawing.Point(9, 75)
        Me.txtAmazonWordItemFees.MaxLength = 0
        Me.txtAmazonWordItemFees.Name = "txtAmazonWordItemFees"
        Me.txtAmazonWordItemFees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmazonWordItemFees.Size = New System.Drawing.Size(75, 20)
        Me.txtAmazonWordItemFees.TabIndex = 297
        Me.txtAmazonWordItemFees.Tag = "txtAmazonWordItemFees"
        Me.txtAmazonWordItemFees.Text = "ItemFees"
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(323, 18)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(35, 14)
        Me.Label50.TabIndex = 296
        Me.Label50.Text = "Order"
        Me.txtAmazonWordOrder.AcceptsReturn = True
        Me.txtAmazonWordOrder.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmazonWordOrder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmazonWordOrder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmazonWordOrder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmazonWordOrder.Location = New System.Drawing.Point(325, 35)
        Me.txtAmazonWordOrder.MaxLength = 0
        Me.txtAmazonWordOrder.Name = "txtAmazonWordOrder"
        Me.txtAmazonWordOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmazonWordOrder.Size = New System.Drawing.Size(75, 20)
        Me.txtAmazonWordOrder.TabIndex = 295
        Me.txtAmazonWordOrder.Tag = "txtAmazonWordOrder"
        Me.txtAmazonWordOrder.Text = "Order"
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(242, 18)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(42, 14)
        Me.Label51.TabIndex = 294
        Me.Label51.Text = "Refund"
        Me.txtAmazonWordAdjRefund.AcceptsReturn = True
        Me.txtAmazonWordAdjRefund.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmazonWordAdjRefund.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmazonWordAdjRefund.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmazonWordAdjRefund.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmazonWordAdjRefund.Location = New System.Drawing.Point(244, 35)
        Me.txtAmazonWordAdjRefund.MaxLength = 0
        Me.txtAmazonWordAdjRefund.Name = "txtAmazonWordAdjRefund"
        Me.txtAmazonWordAdjRefund.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmazonWordAdjRefund.Size = New System.Drawing.Size(75, 20)
        Me.txtAmazonWordAdjRefund.TabIndex = 293
        Me.txtAmazonWordAdjRefund.Tag = "txtAmazonWordAdjRefund"
        Me.txtAmazonWordAdjRefund.Text = "Refund"
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(182, 18)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(54, 14)
        Me.Label52.TabIndex = 292
        Me.Label52.Text = "Promotion"
        Me.txtAmazonWordPromotion.AcceptsReturn = True
        Me.txtAmazonWordPromotion.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmazonWordPromotion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmazonWordPromotion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmazonWordPromotion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmazonWordPromotion.Location = New System.Drawing.Point(176, 35)
        Me.txtAmazonWordPromotion.MaxLength = 0
        Me.txtAmazonWordPromotion.Name = "txtAmazonWordPromotion"
        Me.txtAmazonWordPromotion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmazonWordPromotion.Size = New System.Drawing.Size(66, 20)
        Me.txtAmazonWordPromotion.TabIndex = 291
        Me.txtAmazonWordPromotion.Tag = "txtAmazonWordPromotion"
        Me.txtAmazonWordPromotion.Text = "Promotion"
        Me.txtAmazonPrincipal.AcceptsReturn = True
        Me.txtAmazonPrincipal.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmazonPrincipal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmazonPrincipal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmazonPrincipal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmazonPrincipal.Location = New System.Drawing.Point(97, 35)
        Me.txtAmazonPrincipal.MaxLength = 0
        Me.txtAmazonPrincipal.Name = "txtAmazonPrincipal"
        Me.txtAmazonPrincipal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmazonPrincipal.Size = New System.Drawing.Size(77, 20)
        Me.txtAmazonPrincipal.TabIndex = 289
        Me.txtAmazonPrincipal.Tag = "txtAmazonPrincipal"
        Me.txtAmazonPrincipal.Text = "Principal"
        Me._lbl_61.AutoSize = True
        Me._lbl_61.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_61.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_61.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_61.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_61.Location = New System.Drawing.Point(98, 20)
        Me._lbl_61.Name = "_lbl_61"
        Me._lbl_61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_61.Size = New System.Drawing.Size(47, 14)
        Me._lbl_61.TabIndex = 290
        Me._lbl_61.Text = "Principal"
        Me._lbl_60.AutoSize = True
        Me._lbl_60.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_60.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_60.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_60.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_60.Location = New System.Drawing.Point(6, 21)
        Me._lbl_60.Name = "_lbl_60"
        Me._lbl_60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_60.Size = New System.Drawing.Size(68, 14)
        Me._lbl_60.TabIndex = 288
        Me._lbl_60.Text = "Non Amazon"
        Me.txtAmazonNonAmazon.AcceptsReturn = True
        Me.txtAmazonNonAmazon.BackColor = System.Drawing.SystemColors.Window
        Me.txtAmazonNonAmazon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAmazonNonAmazon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmazonNonAmazon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAmazonNonAmazon.Location = New System.Drawing.Point(6, 37)
        Me.txtAmazonNonAmazon.MaxLength = 0
        Me.txtAmazonNonAmazon.Name = "txtAmazonNonAmazon"
        Me.txtAmazonNonAmazon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAmazonNonAmazon.Size = New System.Drawing.Size(89, 20)
        Me.txtAmazonNonAmazon.TabIndex = 287
        Me.txtAmazonNonAmazon.Tag = "txtAmazonNonAmazon"
        Me.txtAmazonNonAmazon.Text = "Non-Amazon"
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.Panel1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(871, 481)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "TabPage6"
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.CheckedListBox1)
        Me.Panel1.Location = New System.Drawing.Point(8, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(764, 371)
        Me.Panel1.TabIndex = 0
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(916, 520)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Business Catalyst"
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.GroupBox13)
        Me.Panel3.Location = New System.Drawing.Point(8, 6)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(771, 434)
        Me.Panel3.TabIndex = 0
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(14, 188)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(491, 57)
        Me.Label39.TabIndex = 7
        Me.Label39.Text = "Business Catalyst requires the Product Code for ALL Updates.  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If there are v" & _
    "ariations then also the Variant Code of the variant."
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.TabControl1)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(916, 520)
        Me.TabPage7.TabIndex = 2
        Me.TabPage7.Text = "Channel Advisor"
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(889, 514)
        Me.TabControl1.TabIndex = 2
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(881, 487)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Text = "General / Performance"
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.cmdCATestConnection)
        Me.Panel4.Controls.Add(Me.GroupBox16)
        Me.Panel4.Controls.Add(Me.GroupBox4)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.cboAPIVersionCA)
        Me.Panel4.Location = New System.Drawing.Point(6, 6)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(798, 452)
        Me.Panel4.TabIndex = 1
        Me.cmdCATestConnection.Location = New System.Drawing.Point(13, 392)
        Me.cmdCATestConnection.Name = "cmdCATestConnection"
        Me.cmdCATestConnection.Size = New System.Drawing.Size(81, 41)
        Me.cmdCATestConnection.TabIndex = 425
        Me.cmdCATestConnection.Text = "Test Connections"
        Me.cmdCATestConnection.UseVisualStyleBackColor = True
        Me.GroupBox16.Controls.Add(Me.grpChannelAdvisorAttr)
        Me.GroupBox16.Controls.Add(Me.chkCAMultiSendSyncsPerRequest)
        Me.GroupBox16.Controls.Add(Me.Label58)
        Me.GroupBox16.Controls.Add(Me.Label57)
        Me.GroupBox16.Controls.Add(Me.txtCASyncRequests)
        Me.GroupBox16.Controls.Add(Me.Label54)
        Me.GroupBox16.Controls.Add(Me.txtCAPerSyncBlock)
        Me.GroupBox16.Controls.Add(Me.lblCAMaxItemsPerSyncBlock)
        Me.GroupBox16.Controls.Add(Me.Label7)
        Me.GroupBox16.Controls.Add(Me.Label56)
        Me.GroupBox16.Controls.Add(Me.fraChannelAdvisor)
        Me.GroupBox16.Controls.Add(Me.chkChannelAdvisorDoNotGetProductInfo)
        Me.GroupBox16.Controls.Add(Me.chkCAInterfaceUseCreateDate)
        Me.GroupBox16.Controls.Add(Me.chkCAMultiSendSyncs)
        Me.GroupBox16.Controls.Add(Me.Label21)
        Me.GroupBox16.Controls.Add(Me.cboCADetailLevel)
        Me.GroupBox16.Location = New System.Drawing.Point(3, 27)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(266, 359)
        Me.GroupBox16.TabIndex = 424
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Orders"
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(221, 152)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(33, 14)
        Me.Label58.TabIndex = 436
        Me.Label58.Text = "max="
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(222, 169)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(37, 14)
        Me.Label57.TabIndex = 435
        Me.Label57.Tag = "lblCAMaxItemsRequests"
        Me.Label57.Text = "10000"
        Me.txtCASyncRequests.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCASyncRequests.Location = New System.Drawing.Point(175, 166)
        Me.txtCASyncRequests.Name = "txtCASyncRequests"
        Me.txtCASyncRequests.Size = New System.Drawing.Size(41, 20)
        Me.txtCASyncRequests.TabIndex = 434
        Me.txtCASyncRequests.Tag = "txtCASyncRequests"
        Me.txtCASyncRequests.Text = "250"
        Me.lblCAMaxItemsPerSyncBlock.AutoSize = True
        Me.lblCAMaxItemsPerSyncBlock.BackColor = System.Drawing.SystemColors.Control
        Me.lblCAMaxItemsPerSyncBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCAMaxItemsPerSyncBlock.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCAMaxItemsPerSyncBlock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCAMaxItemsPerSyncBlock.Location = New System.Drawing.Point(222, 254)
        Me.lblCAMaxItemsPerSyncBlock.Name = "lblCAMaxItemsPerSyncBlock"
        Me.lblCAMaxItemsPerSyncBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCAMaxItemsPerSyncBlock.Size = New System.Drawing.Size(37, 14)
        Me.lblCAMaxItemsPerSyncBlock.TabIndex = 432
        Me.lblCAMaxItemsPerSyncBlock.Text = "10000"
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(222, 240)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(33, 14)
        Me.Label56.TabIndex = 428
        Me.Label56.Text = "max="
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(6, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(93, 14)
        Me.Label21.TabIndex = 423
        Me.Label21.Text = "Order Detail Level"
        Me.cboCADetailLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCADetailLevel.FormattingEnabled = True
        Me.cboCADetailLevel.Items.AddRange(New Object() {"Complete", "High", "Medium", "Low"})
        Me.cboCADetailLevel.Location = New System.Drawing.Point(4, 33)
        Me.cboCADetailLevel.Name = "cboCADetailLevel"
        Me.cboCADetailLevel.Size = New System.Drawing.Size(95, 22)
        Me.cboCADetailLevel.TabIndex = 422
        Me.cboCADetailLevel.Tag = "cboCADetailLevel"
        Me.GroupBox4.Controls.Add(Me.grpCAItemMultipleSends)
        Me.GroupBox4.Controls.Add(Me.cboCAQtyUpdateType)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Location = New System.Drawing.Point(269, 27)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(521, 422)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Items Quantity Uploads"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(171, 14)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Type of Inventory Quantity Update"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(681, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 14)
        Me.Label10.TabIndex = 262
        Me.Label10.Text = "API Version"
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.grpCAAtributes)
        Me.TabPage5.Controls.Add(Me.grpCAMarketPlace)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(881, 487)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "Special"
        Me.grpCAAtributes.Controls.Add(Me.Label63)
        Me.grpCAAtributes.Controls.Add(Me.txtCAAttributes)
        Me.grpCAAtributes.Location = New System.Drawing.Point(401, 23)
        Me.grpCAAtributes.Name = "grpCAAtributes"
        Me.grpCAAtributes.Size = New System.Drawing.Size(391, 151)
        Me.grpCAAtributes.TabIndex = 1
        Me.grpCAAtributes.TabStop = False
        Me.grpCAAtributes.Text = "Attributes"
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(4, 32)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(249, 14)
        Me.Label63.TabIndex = 41
        Me.Label63.Text = "Attributes to download (separated by semicolon ;)"
        Me.txtCAAttributes.Location = New System.Drawing.Point(6, 48)
        Me.txtCAAttributes.Name = "txtCAAttributes"
        Me.txtCAAttributes.Size = New System.Drawing.Size(366, 20)
        Me.txtCAAttributes.TabIndex = 40
        Me.txtCAAttributes.Tag = "txtCAAttributes"
        Me.grpCAMarketPlace.Controls.Add(Me.txtCAMarketPlaceIgnoreTax)
        Me.grpCAMarketPlace.Controls.Add(Me.chkCAMarketPlaceIgnoreTaxFor)
        Me.grpCAMarketPlace.Location = New System.Drawing.Point(18, 23)
        Me.grpCAMarketPlace.Name = "grpCAMarketPlace"
        Me.grpCAMarketPlace.Size = New System.Drawing.Size(304, 152)
        Me.grpCAMarketPlace.TabIndex = 0
        Me.grpCAMarketPlace.TabStop = False
        Me.grpCAMarketPlace.Text = "By MarketPlace"
        Me.txtCAMarketPlaceIgnoreTax.AcceptsTab = True
        Me.txtCAMarketPlaceIgnoreTax.Location = New System.Drawing.Point(17, 48)
        Me.txtCAMarketPlaceIgnoreTax.Name = "txtCAMarketPlaceIgnoreTax"
        Me.txtCAMarketPlaceIgnoreTax.Size = New System.Drawing.Size(201, 20)
        Me.txtCAMarketPlaceIgnoreTax.TabIndex = 1
        Me.txtCAMarketPlaceIgnoreTax.Tag = "txtCAMarketPlaceIgnoreTax"
        Me.txtCAMarketPlaceIgnoreTax.Text = "*Sears*"
        Me.TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage8.Controls.Add(Me.Panel5)
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(916, 520)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "InfusionSoft"
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.Location = New System.Drawing.Point(5, 5)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(771, 434)
        Me.Panel5.TabIndex = 1
        Me.TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage9.Controls.Add(Me.Panel6)
        Me.TabPage9.Location = New System.Drawing.Point(4, 23)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(916, 520)
        Me.TabPage9.TabIndex = 4
        Me.TabPage9.Text = "Magento"
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.grpMagentoItemQtyUploads)
        Me.Panel6.Controls.Add(Me.grpMagentoQtyOptions)
        Me.Panel6.Location = New System.Drawing.Point(6, 7)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(907, 510)
        Me.Panel6.TabIndex = 1
        Me.grpMagentoItemQtyUploads.Controls.Add(Me.GroupBox19)
        Me.grpMagentoItemQtyUploads.Location = New System.Drawing.Point(368, 11)
        Me.grpMagentoItemQtyUploads.Name = "grpMagentoItemQtyUploads"
        Me.grpMagentoItemQtyUploads.Size = New System.Drawing.Size(521, 398)
        Me.grpMagentoItemQtyUploads.TabIndex = 3
        Me.grpMagentoItemQtyUploads.TabStop = False
        Me.grpMagentoItemQtyUploads.Text = "Items Quantity Uploads"
        Me.grpMagentoQtyOptions.Controls.Add(Me.Label59)
        Me.grpMagentoQtyOptions.Controls.Add(Me.Label29)
        Me.grpMagentoQtyOptions.Controls.Add(Me.cboMagentoQtyIs)
        Me.grpMagentoQtyOptions.Controls.Add(Me.Label27)
        Me.grpMagentoQtyOptions.Controls.Add(Me.txtMagentoAttribForQty)
        Me.grpMagentoQtyOptions.Location = New System.Drawing.Point(16, 11)
        Me.grpMagentoQtyOptions.Name = "grpMagentoQtyOptions"
        Me.grpMagentoQtyOptions.Size = New System.Drawing.Size(346, 134)
        Me.grpMagentoQtyOptions.TabIndex = 0
        Me.grpMagentoQtyOptions.TabStop = False
        Me.grpMagentoQtyOptions.Text = "Magento Qty Update Options"
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(6, 92)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(103, 14)
        Me.Label59.TabIndex = 4
        Me.Label59.Text = "for this Qty function"
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(136, 16)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(127, 14)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Magento Attribute Name="
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(6, 29)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 28)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Use Magento Product" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Attribute"
        Me.txtMagentoAttribForQty.Location = New System.Drawing.Point(139, 40)
        Me.txtMagentoAttribForQty.Name = "txtMagentoAttribForQty"
        Me.txtMagentoAttribForQty.Size = New System.Drawing.Size(195, 20)
        Me.txtMagentoAttribForQty.TabIndex = 0
        Me.txtMagentoAttribForQty.Tag = "txtMagentoAttribForQty"
        Me.TabPage10.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage10.Controls.Add(Me.Panel7)
        Me.TabPage10.Location = New System.Drawing.Point(4, 23)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(916, 520)
        Me.TabPage10.TabIndex = 5
        Me.TabPage10.Text = "Network Solutions"
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.Controls.Add(Me.GroupBox5)
        Me.Panel7.Location = New System.Drawing.Point(6, 6)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(771, 434)
        Me.Panel7.TabIndex = 2
        Me.GroupBox5.Controls.Add(Me.chkNSCommerceGetManuf)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(289, 131)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Nework Solutons (nsCommerce) API"
        Me.chkNSCommerceGetManuf.AutoSize = True
        Me.chkNSCommerceGetManuf.Location = New System.Drawing.Point(6, 19)
        Me.chkNSCommerceGetManuf.Name = "chkNSCommerceGetManuf"
        Me.chkNSCommerceGetManuf.Size = New System.Drawing.Size(132, 18)
        Me.chkNSCommerceGetManuf.TabIndex = 0
        Me.chkNSCommerceGetManuf.Tag = "chkNSCommerceGetManuf"
        Me.chkNSCommerceGetManuf.Text = "Get Manufacturer Info"
        Me.chkNSCommerceGetManuf.UseVisualStyleBackColor = True
        Me.TabPage11.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage11.Controls.Add(Me.Panel8)
        Me.TabPage11.Location = New System.Drawing.Point(4, 23)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(916, 520)
        Me.TabPage11.TabIndex = 6
        Me.TabPage11.Text = "PayPal"
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.Controls.Add(Me.GroupBox7)
        Me.Panel8.Location = New System.Drawing.Point(5, 5)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(771, 434)
        Me.Panel8.TabIndex = 2
        Me.GroupBox7.Controls.Add(Me.Label4)
        Me.GroupBox7.Controls.Add(Me.cboPPSendInterval)
        Me.GroupBox7.Location = New System.Drawing.Point(15, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(289, 131)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "PayPal XML API"
        Me.TabPage12.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage12.Controls.Add(Me.Panel9)
        Me.TabPage12.Location = New System.Drawing.Point(4, 23)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(916, 520)
        Me.TabPage12.TabIndex = 7
        Me.TabPage12.Text = "TabPage12"
        Me.Panel9.BackColor = System.Drawing.SystemColors.Control
        Me.Panel9.Location = New System.Drawing.Point(5, 5)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(771, 434)
        Me.Panel9.TabIndex = 2
        Me.Control.BackColor = System.Drawing.Color.Transparent
        Me.Control.Controls.Add(Me.Panel10)
        Me.Control.Location = New System.Drawing.Point(4, 23)
        Me.Control.Name = "Control"
        Me.Control.Padding = New System.Windows.Forms.Padding(3)
        Me.Control.Size = New System.Drawing.Size(916, 520)
        Me.Control.TabIndex = 8
        Me.Control.Text = "TabPage13"
        Me.Control.UseVisualStyleBackColor = True
        Me.Panel10.BackColor = System.Drawing.SystemColors.Control
        Me.Panel10.Location = New System.Drawing.Point(5, 5)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(771, 434)
        Me.Panel10.TabIndex = 2
        Me.TabPage14.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage14.Controls.Add(Me.Panel11)
        Me.TabPage14.Location = New System.Drawing.Point(4, 23)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(916, 520)
        Me.TabPage14.TabIndex = 9
        Me.TabPage14.Text = "TabPage14"
        Me.Panel11.BackColor = System.Drawing.SystemColors.Control
        Me.Panel11.Location = New System.Drawing.Point(5, 5)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(771, 434)
        Me.Panel11.TabIndex = 2
        Me.TabPage15.BackColor = System.Drawing.Color.Transparent
        Me.TabPage15.Controls.Add(Me.Panel12)
        Me.TabPage15.Location = New System.Drawing.Point(4, 23)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(916, 520)
        Me.TabPage15.TabIndex = 10
        Me.TabPage15.Text = "SureDone"
        Me.TabPage15.UseVisualStyleBackColor = True
        Me.Panel12.BackColor = System.Drawing.SystemColors.Control
        Me.Panel12.Controls.Add(Me.chkFixSureDoneItemsArray)
        Me.Panel12.Location = New System.Drawing.Point(6, 6)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(883, 508)
        Me.Panel12.TabIndex = 2
        Me.TabPage16.BackColor = System.Drawing.Color.Transparent
        Me.TabPage16.Controls.Add(Me.Panel2)
        Me.TabPage16.Location = New System.Drawing.Point(4, 23)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage16.Size = New System.Drawing.Size(916, 520)
        Me.TabPage16.TabIndex = 11
        Me.TabPage16.Text = "TabPage16"
        Me.TabPage16.UseVisualStyleBackColor = True
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Location = New System.Drawing.Point(62, 43)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(827, 471)
        Me.Panel2.TabIndex = 3
        Me.TabPage17.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage17.Controls.Add(Me.GroupBox10)
        Me.TabPage17.Location = New System.Drawing.Point(4, 23)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage17.Size = New System.Drawing.Size(916, 520)
        Me.TabPage17.TabIndex = 12
        Me.TabPage17.Text = "--- ALL ---"
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox10.Controls.Add(Me.GroupBox12)
        Me.GroupBox10.Location = New System.Drawing.Point(368, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(521, 398)
        Me.GroupBox10.TabIndex = 3
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Items Quantity Uploads used for those Interfaces that support it. General"
        Me._SSTab1_TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage9.Controls.Add(Me.GroupBox8)
        Me._SSTab1_TabPage9.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage9.Name = "_SSTab1_TabPage9"
        Me._SSTab1_TabPage9.Size = New System.Drawing.Size(933, 578)
        Me._SSTab1_TabPage9.TabIndex = 9
        Me._SSTab1_TabPage9.Text = "Tab 9 External Links"
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox8.Controls.Add(Me.chkDontCheckUpdates)
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(800, 485)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox9.Controls.Add(Me.txtExternTransSubFunction)
        Me.GroupBox9.Controls.Add(Me.Label15)
        Me.GroupBox9.Controls.Add(Me.chkExternCreateTransSuffix)
        Me.GroupBox9.Controls.Add(Me.txtExternTransCreateRefNoAppend)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.cboExternalLinkTrans)
        Me.GroupBox9.Controls.Add(Me.cboExternalLinkItem)
        Me.GroupBox9.Controls.Add(Me.cboExternalLinkCustomer)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Location = New System.Drawing.Point(16, 22)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(330, 231)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Interface External Links - Platinum Edition or Better"
        Me.txtExternTransSubFunction.Location = New System.Drawing.Point(13, 201)
        Me.txtExternTransSubFunction.Name = "txtExternTransSubFunction"
        Me.txtExternTransSubFunction.Size = New System.Drawing.Size(130, 20)
        Me.txtExternTransSubFunction.TabIndex = 10
        Me.txtExternTransSubFunction.Tag = "txtExternTransSubFunction"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 184)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(158, 14)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Store Transaction Sub-function"
        Me.chkExternCreateTransSuffix.AutoSize = True
        Me.chkExternCreateTransSuffix.Location = New System.Drawing.Point(167, 146)
        Me.chkExternCreateTransSuffix.Name = "chkExternCreateTransSuffix"
        Me.chkExternCreateTransSuffix.Size = New System.Drawing.Size(104, 18)
        Me.chkExternCreateTransSuffix.TabIndex = 8
        Me.chkExternCreateTransSuffix.Tag = "chkExternCreateTransSuffix"
        Me.chkExternCreateTransSuffix.Text = "Suffix not prefix"
        Me.chkExternCreateTransSuffix.UseVisualStyleBackColor = True
    End Sub
End Class
