Partial Class TenderScrn
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TenderScrn))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txttend12 = New System.Windows.Forms.TextBox()
        Me.txttend11 = New System.Windows.Forms.TextBox()
        Me.txttend10 = New System.Windows.Forms.TextBox()
        Me.lbltend12 = New System.Windows.Forms.Label()
        Me.lbltend11 = New System.Windows.Forms.Label()
        Me.lbltend10 = New System.Windows.Forms.Label()
        Me.lbltend9 = New System.Windows.Forms.Label()
        Me.lbltend8 = New System.Windows.Forms.Label()
        Me.lbltend7 = New System.Windows.Forms.Label()
        Me.lbltend6 = New System.Windows.Forms.Label()
        Me.lbltend5 = New System.Windows.Forms.Label()
        Me.lbltend4 = New System.Windows.Forms.Label()
        Me.lbltend3 = New System.Windows.Forms.Label()
        Me.lbltend2 = New System.Windows.Forms.Label()
        Me.lbltend1 = New System.Windows.Forms.Label()
        Me.lbltend0 = New System.Windows.Forms.Label()
        Me.txttend9 = New System.Windows.Forms.TextBox()
        Me.txttend8 = New System.Windows.Forms.TextBox()
        Me.txttend7 = New System.Windows.Forms.TextBox()
        Me.txttend6 = New System.Windows.Forms.TextBox()
        Me.txttend5 = New System.Windows.Forms.TextBox()
        Me.txttend4 = New System.Windows.Forms.TextBox()
        Me.txttend3 = New System.Windows.Forms.TextBox()
        Me.txttend2 = New System.Windows.Forms.TextBox()
        Me.txttend1 = New System.Windows.Forms.TextBox()
        Me.txttend0 = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonF3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonF4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.lblLine1 = New System.Windows.Forms.Label()
        Me.lblLine2 = New System.Windows.Forms.Label()
        Me.lblLine3 = New System.Windows.Forms.Label()
        Me.lblSubTotal = New System.Windows.Forms.Label()
        Me.lblTotalsSub = New System.Windows.Forms.Label()
        Me.lblTaxAmount1 = New System.Windows.Forms.Label()
        Me.lblTaxAmount2 = New System.Windows.Forms.Label()
        Me.lblTaxAmount3 = New System.Windows.Forms.Label()
        Me.lblAmountDue = New System.Windows.Forms.Label()
        Me.lblAmountTend = New System.Windows.Forms.Label()
        Me.lblAmountChange = New System.Windows.Forms.Label()
        Me.lblTax1 = New System.Windows.Forms.Label()
        Me.lblTax2 = New System.Windows.Forms.Label()
        Me.lblTax3 = New System.Windows.Forms.Label()
        Me.lblTotalDue = New System.Windows.Forms.Label()
        Me.lblTendered = New System.Windows.Forms.Label()
        Me.lblChange = New System.Windows.Forms.Label()
        Me.Picture3 = New System.Windows.Forms.PictureBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.wb = New System.Windows.Forms.WebBrowser()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TurnOffCardProcessingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txttend12)
        Me.GroupBox1.Controls.Add(Me.txttend11)
        Me.GroupBox1.Controls.Add(Me.txttend10)
        Me.GroupBox1.Controls.Add(Me.lbltend12)
        Me.GroupBox1.Controls.Add(Me.lbltend11)
        Me.GroupBox1.Controls.Add(Me.lbltend10)
        Me.GroupBox1.Controls.Add(Me.lbltend9)
        Me.GroupBox1.Controls.Add(Me.lbltend8)
        Me.GroupBox1.Controls.Add(Me.lbltend7)
        Me.GroupBox1.Controls.Add(Me.lbltend6)
        Me.GroupBox1.Controls.Add(Me.lbltend5)
        Me.GroupBox1.Controls.Add(Me.lbltend4)
        Me.GroupBox1.Controls.Add(Me.lbltend3)
        Me.GroupBox1.Controls.Add(Me.lbltend2)
        Me.GroupBox1.Controls.Add(Me.lbltend1)
        Me.GroupBox1.Controls.Add(Me.lbltend0)
        Me.GroupBox1.Controls.Add(Me.txttend9)
        Me.GroupBox1.Controls.Add(Me.txttend8)
        Me.GroupBox1.Controls.Add(Me.txttend7)
        Me.GroupBox1.Controls.Add(Me.txttend6)
        Me.GroupBox1.Controls.Add(Me.txttend5)
        Me.GroupBox1.Controls.Add(Me.txttend4)
        Me.GroupBox1.Controls.Add(Me.txttend3)
        Me.GroupBox1.Controls.Add(Me.txttend2)
        Me.GroupBox1.Controls.Add(Me.txttend1)
        Me.GroupBox1.Controls.Add(Me.txttend0)
        Me.GroupBox1.Location = New System.Drawing.Point(22, 86)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(487, 279)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(224, 229)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(218, 21)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Tendered:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(234, 208)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(208, 21)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Tendered:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txttend12
        '
        Me.txttend12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend12.Location = New System.Drawing.Point(344, 175)
        Me.txttend12.Name = "txttend12"
        Me.txttend12.Size = New System.Drawing.Size(98, 26)
        Me.txttend12.TabIndex = 25
        Me.txttend12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend11
        '
        Me.txttend11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend11.Location = New System.Drawing.Point(352, 145)
        Me.txttend11.Name = "txttend11"
        Me.txttend11.Size = New System.Drawing.Size(98, 26)
        Me.txttend11.TabIndex = 23
        Me.txttend11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend10
        '
        Me.txttend10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend10.Location = New System.Drawing.Point(352, 122)
        Me.txttend10.Name = "txttend10"
        Me.txttend10.Size = New System.Drawing.Size(98, 26)
        Me.txttend10.TabIndex = 21
        Me.txttend10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbltend12
        '
        Me.lbltend12.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend12.Location = New System.Drawing.Point(204, 173)
        Me.lbltend12.Name = "lbltend12"
        Me.lbltend12.Size = New System.Drawing.Size(143, 24)
        Me.lbltend12.TabIndex = 24
        Me.lbltend12.Text = "User Defined 6:"
        Me.lbltend12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend11
        '
        Me.lbltend11.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend11.Location = New System.Drawing.Point(200, 149)
        Me.lbltend11.Name = "lbltend11"
        Me.lbltend11.Size = New System.Drawing.Size(143, 24)
        Me.lbltend11.TabIndex = 22
        Me.lbltend11.Text = "User Defined 5:"
        Me.lbltend11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend10
        '
        Me.lbltend10.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend10.Location = New System.Drawing.Point(205, 125)
        Me.lbltend10.Name = "lbltend10"
        Me.lbltend10.Size = New System.Drawing.Size(143, 24)
        Me.lbltend10.TabIndex = 20
        Me.lbltend10.Text = "User Defined 4:"
        Me.lbltend10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend9
        '
        Me.lbltend9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend9.Location = New System.Drawing.Point(205, 101)
        Me.lbltend9.Name = "lbltend9"
        Me.lbltend9.Size = New System.Drawing.Size(143, 24)
        Me.lbltend9.TabIndex = 18
        Me.lbltend9.Text = "User Defined 3:"
        Me.lbltend9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend8
        '
        Me.lbltend8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend8.Location = New System.Drawing.Point(201, 71)
        Me.lbltend8.Name = "lbltend8"
        Me.lbltend8.Size = New System.Drawing.Size(143, 24)
        Me.lbltend8.TabIndex = 16
        Me.lbltend8.Text = "On Account:"
        Me.lbltend8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend7
        '
        Me.lbltend7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend7.Location = New System.Drawing.Point(203, 37)
        Me.lbltend7.Name = "lbltend7"
        Me.lbltend7.Size = New System.Drawing.Size(143, 24)
        Me.lbltend7.TabIndex = 14
        Me.lbltend7.Text = "&Other Credit Card:"
        Me.lbltend7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend6
        '
        Me.lbltend6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend6.Location = New System.Drawing.Point(0, 217)
        Me.lbltend6.Name = "lbltend6"
        Me.lbltend6.Size = New System.Drawing.Size(99, 24)
        Me.lbltend6.TabIndex = 12
        Me.lbltend6.Text = "D&iscover:"
        Me.lbltend6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend5
        '
        Me.lbltend5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend5.Location = New System.Drawing.Point(0, 189)
        Me.lbltend5.Name = "lbltend5"
        Me.lbltend5.Size = New System.Drawing.Size(99, 24)
        Me.lbltend5.TabIndex = 10
        Me.lbltend5.Text = "&Amex:"
        Me.lbltend5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend4
        '
        Me.lbltend4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend4.Location = New System.Drawing.Point(0, 159)
        Me.lbltend4.Name = "lbltend4"
        Me.lbltend4.Size = New System.Drawing.Size(99, 24)
        Me.lbltend4.TabIndex = 8
        Me.lbltend4.Text = "&MasterCard:"
        Me.lbltend4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend3
        '
        Me.lbltend3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend3.Location = New System.Drawing.Point(0, 122)
        Me.lbltend3.Name = "lbltend3"
        Me.lbltend3.Size = New System.Drawing.Size(99, 24)
        Me.lbltend3.TabIndex = 6
        Me.lbltend3.Text = "&Visa:"
        Me.lbltend3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend2
        '
        Me.lbltend2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend2.Location = New System.Drawing.Point(1, 92)
        Me.lbltend2.Name = "lbltend2"
        Me.lbltend2.Size = New System.Drawing.Size(98, 24)
        Me.lbltend2.TabIndex = 4
        Me.lbltend2.Text = "&Debit:"
        Me.lbltend2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend1
        '
        Me.lbltend1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend1.Location = New System.Drawing.Point(1, 62)
        Me.lbltend1.Name = "lbltend1"
        Me.lbltend1.Size = New System.Drawing.Size(98, 24)
        Me.lbltend1.TabIndex = 2
        Me.lbltend1.Text = "C&heck:"
        Me.lbltend1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltend0
        '
        Me.lbltend0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lbltend0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltend0.Location = New System.Drawing.Point(1, 32)
        Me.lbltend0.Name = "lbltend0"
        Me.lbltend0.Size = New System.Drawing.Size(98, 24)
        Me.lbltend0.TabIndex = 0
        Me.lbltend0.Text = "&Cash:"
        Me.lbltend0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txttend9
        '
        Me.txttend9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend9.Location = New System.Drawing.Point(352, 92)
        Me.txttend9.Name = "txttend9"
        Me.txttend9.Size = New System.Drawing.Size(98, 26)
        Me.txttend9.TabIndex = 19
        Me.txttend9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend8
        '
        Me.txttend8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend8.Location = New System.Drawing.Point(352, 62)
        Me.txttend8.Name = "txttend8"
        Me.txttend8.Size = New System.Drawing.Size(98, 26)
        Me.txttend8.TabIndex = 17
        Me.txttend8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend7
        '
        Me.txttend7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend7.Location = New System.Drawing.Point(352, 32)
        Me.txttend7.Name = "txttend7"
        Me.txttend7.Size = New System.Drawing.Size(98, 26)
        Me.txttend7.TabIndex = 15
        Me.txttend7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend6
        '
        Me.txttend6.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend6.Location = New System.Drawing.Point(105, 212)
        Me.txttend6.Name = "txttend6"
        Me.txttend6.Size = New System.Drawing.Size(98, 26)
        Me.txttend6.TabIndex = 13
        Me.txttend6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend5
        '
        Me.txttend5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend5.Location = New System.Drawing.Point(105, 182)
        Me.txttend5.Name = "txttend5"
        Me.txttend5.Size = New System.Drawing.Size(98, 26)
        Me.txttend5.TabIndex = 11
        Me.txttend5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend4
        '
        Me.txttend4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend4.Location = New System.Drawing.Point(105, 152)
        Me.txttend4.Name = "txttend4"
        Me.txttend4.Size = New System.Drawing.Size(98, 26)
        Me.txttend4.TabIndex = 9
        Me.txttend4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend3
        '
        Me.txttend3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend3.Location = New System.Drawing.Point(105, 122)
        Me.txttend3.Name = "txttend3"
        Me.txttend3.Size = New System.Drawing.Size(98, 26)
        Me.txttend3.TabIndex = 7
        Me.txttend3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend2
        '
        Me.txttend2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend2.Location = New System.Drawing.Point(105, 92)
        Me.txttend2.Name = "txttend2"
        Me.txttend2.Size = New System.Drawing.Size(98, 26)
        Me.txttend2.TabIndex = 5
        Me.txttend2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend1
        '
        Me.txttend1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend1.Location = New System.Drawing.Point(105, 62)
        Me.txttend1.Name = "txttend1"
        Me.txttend1.Size = New System.Drawing.Size(98, 26)
        Me.txttend1.TabIndex = 3
        Me.txttend1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txttend0
        '
        Me.txttend0.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txttend0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttend0.Location = New System.Drawing.Point(105, 32)
        Me.txttend0.Name = "txttend0"
        Me.txttend0.Size = New System.Drawing.Size(98, 26)
        Me.txttend0.TabIndex = 1
        Me.txttend0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButtonF3, Me.ToolStripButtonF4, Me.ToolStripButton3, Me.ToolStripSeparator1, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(770, 54)
        Me.ToolStrip1.TabIndex = 4
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoSize = False
        Me.ToolStripButton2.Image = My.Resources.Resources.Keyf2blue
        Me.ToolStripButton2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(60, 51)
        Me.ToolStripButton2.Text = "Balance"
        Me.ToolStripButton2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton2.ToolTipText = "Insert Transaction Balance Amount into current tender box."
        '
        'ToolStripButtonF3
        '
        Me.ToolStripButtonF3.AutoSize = False
        Me.ToolStripButtonF3.Image = My.Resources.Resources.Keyf3blue
        Me.ToolStripButtonF3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButtonF3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonF3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonF3.Name = "ToolStripButtonF3"
        Me.ToolStripButtonF3.Size = New System.Drawing.Size(60, 51)
        Me.ToolStripButtonF3.Text = "Cash"
        Me.ToolStripButtonF3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButtonF3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButtonF3.ToolTipText = "Insert transaction total as Cash."
        '
        'ToolStripButtonF4
        '
        Me.ToolStripButtonF4.AutoSize = False
        Me.ToolStripButtonF4.Image = My.Resources.Resources.KEYF4blue
        Me.ToolStripButtonF4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButtonF4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButtonF4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonF4.Name = "ToolStripButtonF4"
        Me.ToolStripButtonF4.Size = New System.Drawing.Size(60, 51)
        Me.ToolStripButtonF4.Text = "Check"
        Me.ToolStripButtonF4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButtonF4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButtonF4.ToolTipText = "Insert transaction total as Check."
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.Image = My.Resources.Resources.KEYF6blue
        Me.ToolStripButton3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(60, 51)
        Me.ToolStripButton3.Text = "Add Lines"
        Me.ToolStripButton3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton3.ToolTipText = "Add Lines to Current Receipt."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        Me.ToolStripSeparator1.Visible = False
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.AutoSize = False
        Me.ToolStripButton4.Enabled = False
        Me.ToolStripButton4.Image = My.Resources.Resources.KEYF7blue
        Me.ToolStripButton4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(60, 51)
        Me.ToolStripButton4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton4.ToolTipText = "Add Lines to Current Receipt."
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AutoSize = False
        Me.ToolStripButton5.Enabled = False
        Me.ToolStripButton5.Image = My.Resources.Resources.KEYF8blue
        Me.ToolStripButton5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(60, 51)
        Me.ToolStripButton5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton5.ToolTipText = "Add Lines to Current Receipt."
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.AutoSize = False
        Me.ToolStripButton6.Enabled = False
        Me.ToolStripButton6.Image = My.Resources.Resources.KEYF9blue
        Me.ToolStripButton6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolStripButton6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(60, 51)
        Me.ToolStripButton6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolStripButton6.ToolTipText = "Add Lines to Current Receipt."
        '
        'lblLine1
        '
        Me.lblLine1.BackColor = System.Drawing.Color.Black
        Me.lblLine1.Location = New System.Drawing.Point(654, 67)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(100, 2)
        Me.lblLine1.TabIndex = 5
        '
        'lblLine2
        '
        Me.lblLine2.BackColor = System.Drawing.Color.Black
        Me.lblLine2.Location = New System.Drawing.Point(654, 77)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.Size = New System.Drawing.Size(100, 2)
        Me.lblLine2.TabIndex = 6
        Me.lblLine2.Visible = False
        '
        'lblLine3
        '
        Me.lblLine3.BackColor = System.Drawing.Color.Black
        Me.lblLine3.Location = New System.Drawing.Point(654, 89)
        Me.lblLine3.Name = "lblLine3"
        Me.lblLine3.Size = New System.Drawing.Size(100, 2)
        Me.lblLine3.TabIndex = 7
        Me.lblLine3.Visible = False
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTotal.Location = New System.Drawing.Point(503, 67)
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Size = New System.Drawing.Size(134, 16)
        Me.lblSubTotal.TabIndex = 8
        Me.lblSubTotal.Text = "SubTotal:"
        Me.lblSubTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblSubTotal.Visible = False
        '
        'lblTotalsSub
        '
        Me.lblTotalsSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalsSub.ForeColor = System.Drawing.Color.Blue
        Me.lblTotalsSub.Location = New System.Drawing.Point(654, 102)
        Me.lblTotalsSub.Name = "lblTotalsSub"
        Me.lblTotalsSub.Size = New System.Drawing.Size(100, 16)
        Me.lblTotalsSub.TabIndex = 9
        Me.lblTotalsSub.Text = "123456789.00"
        Me.lblTotalsSub.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalsSub.Visible = False
        '
        'lblTaxAmount1
        '
        Me.lblTaxAmount1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxAmount1.ForeColor = System.Drawing.Color.Blue
        Me.lblTaxAmount1.Location = New System.Drawing.Point(654, 122)
        Me.lblTaxAmount1.Name = "lblTaxAmount1"
        Me.lblTaxAmount1.Size = New System.Drawing.Size(100, 16)
        Me.lblTaxAmount1.TabIndex = 10
        Me.lblTaxAmount1.Text = "123456789.00"
        Me.lblTaxAmount1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTaxAmount1.Visible = False
        '
        'lblTaxAmount2
        '
        Me.lblTaxAmount2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxAmount2.ForeColor = System.Drawing.Color.Blue
        Me.lblTaxAmount2.Location = New System.Drawing.Point(654, 145)
        Me.lblTaxAmount2.Name = "lblTaxAmount2"
        Me.lblTaxAmount2.Size = New System.Drawing.Size(100, 16)
        Me.lblTaxAmount2.TabIndex = 11
        Me.lblTaxAmount2.Text = "123456789.00"
        Me.lblTaxAmount2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTaxAmount2.Visible = False
        '
        'lblTaxAmount3
        '
        Me.lblTaxAmount3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxAmount3.ForeColor = System.Drawing.Color.Blue
        Me.lblTaxAmount3.Location = New System.Drawing.Point(654, 168)
        Me.lblTaxAmount3.Name = "lblTaxAmount3"
        Me.lblTaxAmount3.Size = New System.Drawing.Size(100, 16)
        Me.lblTaxAmount3.TabIndex = 12
        Me.lblTaxAmount3.Text = "123456789.00"
        Me.lblTaxAmount3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTaxAmount3.Visible = False
        '
        'lblAmountDue
        '
        Me.lblAmountDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountDue.ForeColor = System.Drawing.Color.Blue
        Me.lblAmountDue.Location = New System.Drawing.Point(654, 191)
        Me.lblAmountDue.Name = "lblAmountDue"
        Me.lblAmountDue.Size = New System.Drawing.Size(100, 16)
        Me.lblAmountDue.TabIndex = 13
        Me.lblAmountDue.Text = "123456789.00"
        Me.lblAmountDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAmountDue.Visible = False
        '
        'lblAmountTend
        '
        Me.lblAmountTend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountTend.ForeColor = System.Drawing.Color.Blue
        Me.lblAmountTend.Location = New System.Drawing.Point(654, 214)
        Me.lblAmountTend.Name = "lblAmountTend"
        Me.lblAmountTend.Size = New System.Drawing.Size(100, 16)
        Me.lblAmountTend.TabIndex = 14
        Me.lblAmountTend.Text = "123456789.00"
        Me.lblAmountTend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAmountTend.Visible = False
        '
        'lblAmountChange
        '
        Me.lblAmountChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAmountChange.ForeColor = System.Drawing.Color.Blue
        Me.lblAmountChange.Location = New System.Drawing.Point(654, 235)
        Me.lblAmountChange.Name = "lblAmountChange"
        Me.lblAmountChange.Size = New System.Drawing.Size(100, 16)
        Me.lblAmountChange.TabIndex = 15
        Me.lblAmountChange.Text = "123456789,00"
        Me.lblAmountChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAmountChange.Visible = False
        '
        'lblTax1
        '
        Me.lblTax1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax1.Location = New System.Drawing.Point(503, 89)
        Me.lblTax1.Name = "lblTax1"
        Me.lblTax1.Size = New System.Drawing.Size(134, 16)
        Me.lblTax1.TabIndex = 16
        Me.lblTax1.Text = "Tax1"
        Me.lblTax1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTax1.Visible = False
        '
        'lblTax2
        '
        Me.lblTax2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax2.Location = New System.Drawing.Point(503, 109)
        Me.lblTax2.Name = "lblTax2"
        Me.lblTax2.Size = New System.Drawing.Size(134, 16)
        Me.lblTax2.TabIndex = 17
        Me.lblTax2.Text = "Tax2:"
        Me.lblTax2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTax2.Visible = False
        '
        'lblTax3
        '
        Me.lblTax3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTax3.Location = New System.Drawing.Point(503, 128)
        Me.lblTax3.Name = "lblTax3"
        Me.lblTax3.Size = New System.Drawing.Size(134, 16)
        Me.lblTax3.TabIndex = 18
        Me.lblTax3.Text = "Tax3:"
        Me.lblTax3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTax3.Visible = False
        '
        'lblTotalDue
        '
        Me.lblTotalDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalDue.Location = New System.Drawing.Point(503, 149)
        Me.lblTotalDue.Name = "lblTotalDue"
        Me.lblTotalDue.Size = New System.Drawing.Size(134, 16)
        Me.lblTotalDue.TabIndex = 19
        Me.lblTotalDue.Text = "Total Due:"
        Me.lblTotalDue.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalDue.Visible = False
        '
        'lblTendered
        '
        Me.lblTendered.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTendered.Location = New System.Drawing.Point(503, 166)
        Me.lblTendered.Name = "lblTendered"
        Me.lblTendered.Size = New System.Drawing.Size(134, 16)
        Me.lblTendered.TabIndex = 20
        Me.lblTendered.Text = "Tendered:"
        Me.lblTendered.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTendered.Visible = False
        '
        'lblChange
        '
        Me.lblChange.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChange.Location = New System.Drawing.Point(503, 189)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Size = New System.Drawing.Size(134, 16)
        Me.lblChange.TabIndex = 21
        Me.lblChange.Text = "Change:"
        Me.lblChange.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblChange.Visible = False
        '
        'Picture3
        '
        Me.Picture3.Location = New System.Drawing.Point(528, 241)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.Size = New System.Drawing.Size(61, 27)
        Me.Picture3.TabIndex = 22
        Me.Picture3.TabStop = False
        Me.Picture3.Visible = False
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.KEYESCblue
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(646, 300)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 52)
        Me.Button2.TabIndex = 3
        Me.Button2.TabStop = False
        Me.Button2.Text = "Cancel"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.KEYENTERblue
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(538, 300)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(74, 52)
        Me.Button1.TabIndex = 2
        Me.Button1.TabStop = False
        Me.Button1.Text = "OK"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoSize = False
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'wb
        '
        Me.wb.Location = New System.Drawing.Point(488, 8)
        Me.wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb.Name = "wb"
        Me.wb.Size = New System.Drawing.Size(101, 30)
        Me.wb.TabIndex = 23
        Me.wb.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(770, 24)
        Me.MenuStrip1.TabIndex = 24
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.ShortcutKeyDisplayString = "Esc"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TurnOffCardProcessingToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'TurnOffCardProcessingToolStripMenuItem
        '
        Me.TurnOffCardProcessingToolStripMenuItem.Name = "TurnOffCardProcessingToolStripMenuItem"
        Me.TurnOffCardProcessingToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.TurnOffCardProcessingToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.TurnOffCardProcessingToolStripMenuItem.Text = "Turn Off Card Processing (Once)"
        '
        'TenderScrn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 381)
        Me.ControlBox = False
        Me.Controls.Add(Me.wb)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSubTotal)
        Me.Controls.Add(Me.lblChange)
        Me.Controls.Add(Me.lblTendered)
        Me.Controls.Add(Me.lblTotalDue)
        Me.Controls.Add(Me.lblTax3)
        Me.Controls.Add(Me.lblTax2)
        Me.Controls.Add(Me.lblTax1)
        Me.Controls.Add(Me.lblAmountChange)
        Me.Controls.Add(Me.lblAmountTend)
        Me.Controls.Add(Me.lblAmountDue)
        Me.Controls.Add(Me.lblTaxAmount3)
        Me.Controls.Add(Me.lblTaxAmount2)
        Me.Controls.Add(Me.lblTaxAmount1)
        Me.Controls.Add(Me.lblTotalsSub)
        Me.Controls.Add(Me.lblLine3)
        Me.Controls.Add(Me.lblLine2)
        Me.Controls.Add(Me.lblLine1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TenderScrn"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TenderScrn"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
