<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class project_X
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.cb1x = New System.Windows.Forms.TextBox()
        Me.n5 = New System.Windows.Forms.Label()
        Me.cb1y = New System.Windows.Forms.TextBox()
        Me.n9 = New System.Windows.Forms.Label()
        Me.lp3 = New System.Windows.Forms.TextBox()
        Me.n3 = New System.Windows.Forms.Label()
        Me.lp1 = New System.Windows.Forms.TextBox()
        Me.n2 = New System.Windows.Forms.Label()
        Me.n1 = New System.Windows.Forms.Label()
        Me.fname = New System.Windows.Forms.Label()
        Me.fdate = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.printy = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.hp2 = New System.Windows.Forms.TextBox()
        Me.n7 = New System.Windows.Forms.Label()
        Me.lp2 = New System.Windows.Forms.TextBox()
        Me.n6 = New System.Windows.Forms.Label()
        Me.hp3 = New System.Windows.Forms.TextBox()
        Me.n8 = New System.Windows.Forms.Label()
        Me.n4 = New System.Windows.Forms.Label()
        Me.hp1 = New System.Windows.Forms.TextBox()
        Me.n10 = New System.Windows.Forms.Label()
        Me.hp4 = New System.Windows.Forms.TextBox()
        Me.n11 = New System.Windows.Forms.Label()
        Me.lp4 = New System.Windows.Forms.TextBox()
        Me.n19 = New System.Windows.Forms.Label()
        Me.t8 = New System.Windows.Forms.TextBox()
        Me.n16 = New System.Windows.Forms.Label()
        Me.t5 = New System.Windows.Forms.TextBox()
        Me.n17 = New System.Windows.Forms.Label()
        Me.t6 = New System.Windows.Forms.TextBox()
        Me.n18 = New System.Windows.Forms.Label()
        Me.t7 = New System.Windows.Forms.TextBox()
        Me.n20 = New System.Windows.Forms.Label()
        Me.t9 = New System.Windows.Forms.TextBox()
        Me.n21 = New System.Windows.Forms.Label()
        Me.cb60 = New System.Windows.Forms.TextBox()
        Me.n12 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.cb68 = New System.Windows.Forms.ComboBox()
        Me.t1 = New System.Windows.Forms.ComboBox()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.xp2 = New System.Windows.Forms.TextBox()
        Me.sp2 = New System.Windows.Forms.Label()
        Me.xp1 = New System.Windows.Forms.TextBox()
        Me.sp1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb52 = New System.Windows.Forms.TextBox()
        Me.n22 = New System.Windows.Forms.Label()
        Me.cb36x = New System.Windows.Forms.TextBox()
        Me.nx = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.t2 = New System.Windows.Forms.ComboBox()
        Me.n13 = New System.Windows.Forms.Label()
        Me.t4 = New System.Windows.Forms.ComboBox()
        Me.n15 = New System.Windows.Forms.Label()
        Me.t3 = New System.Windows.Forms.ComboBox()
        Me.n14 = New System.Windows.Forms.Label()
        Me.gb1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'cb1x
        '
        Me.cb1x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb1x.Location = New System.Drawing.Point(230, 169)
        Me.cb1x.Name = "cb1x"
        Me.cb1x.Size = New System.Drawing.Size(66, 20)
        Me.cb1x.TabIndex = 2
        '
        'n5
        '
        Me.n5.AutoSize = True
        Me.n5.BackColor = System.Drawing.SystemColors.Control
        Me.n5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n5.Location = New System.Drawing.Point(6, 274)
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(146, 14)
        Me.n5.TabIndex = 4
        Me.n5.Text = "Low Price Two Year Back"
        '
        'cb1y
        '
        Me.cb1y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb1y.Location = New System.Drawing.Point(230, 203)
        Me.cb1y.Name = "cb1y"
        Me.cb1y.Size = New System.Drawing.Size(66, 20)
        Me.cb1y.TabIndex = 3
        '
        'n9
        '
        Me.n9.AutoSize = True
        Me.n9.BackColor = System.Drawing.SystemColors.Control
        Me.n9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n9.Location = New System.Drawing.Point(6, 412)
        Me.n9.Name = "n9"
        Me.n9.Size = New System.Drawing.Size(147, 14)
        Me.n9.TabIndex = 3
        Me.n9.Text = "Low Price Four Year Back"
        '
        'lp3
        '
        Me.lp3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lp3.Location = New System.Drawing.Point(232, 409)
        Me.lp3.Name = "lp3"
        Me.lp3.Size = New System.Drawing.Size(66, 20)
        Me.lp3.TabIndex = 9
        '
        'n3
        '
        Me.n3.AutoSize = True
        Me.n3.BackColor = System.Drawing.SystemColors.Control
        Me.n3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n3.Location = New System.Drawing.Point(7, 204)
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(80, 14)
        Me.n3.TabIndex = 2
        Me.n3.Text = "52 Week Low"
        '
        'lp1
        '
        Me.lp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lp1.Location = New System.Drawing.Point(231, 271)
        Me.lp1.Name = "lp1"
        Me.lp1.Size = New System.Drawing.Size(66, 20)
        Me.lp1.TabIndex = 5
        '
        'n2
        '
        Me.n2.AutoSize = True
        Me.n2.BackColor = System.Drawing.SystemColors.Control
        Me.n2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n2.Location = New System.Drawing.Point(6, 172)
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(80, 14)
        Me.n2.TabIndex = 1
        Me.n2.Text = "52 Week High"
        '
        'n1
        '
        Me.n1.AutoSize = True
        Me.n1.BackColor = System.Drawing.SystemColors.Control
        Me.n1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n1.Location = New System.Drawing.Point(6, 140)
        Me.n1.Name = "n1"
        Me.n1.Size = New System.Drawing.Size(202, 14)
        Me.n1.TabIndex = 0
        Me.n1.Text = "Consensus Rating by >= 3 Analysist"
        '
        'fname
        '
        Me.fname.AutoSize = True
        Me.fname.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fname.ForeColor = System.Drawing.Color.Blue
        Me.fname.Location = New System.Drawing.Point(6, 48)
        Me.fname.Name = "fname"
        Me.fname.Size = New System.Drawing.Size(59, 14)
        Me.fname.TabIndex = 22
        Me.fname.Text = "File Name :"
        '
        'fdate
        '
        Me.fdate.AutoSize = True
        Me.fdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fdate.ForeColor = System.Drawing.Color.Blue
        Me.fdate.Location = New System.Drawing.Point(6, 75)
        Me.fdate.Name = "fdate"
        Me.fdate.Size = New System.Drawing.Size(35, 14)
        Me.fdate.TabIndex = 23
        Me.fdate.Text = "Date :"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(240, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(313, 25)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Add Share Details : (Page 2 / 5)"
        '
        'printy
        '
        Me.printy.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.printy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printy.Location = New System.Drawing.Point(687, 544)
        Me.printy.Name = "printy"
        Me.printy.Size = New System.Drawing.Size(70, 31)
        Me.printy.TabIndex = 28
        Me.printy.Text = "VIEW"
        Me.printy.UseVisualStyleBackColor = False
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Location = New System.Drawing.Point(310, 544)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(151, 31)
        Me.OK.TabIndex = 25
        Me.OK.Text = "BACK TO 1ST PAGE"
        Me.OK.UseVisualStyleBackColor = False
        '
        'hp2
        '
        Me.hp2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hp2.Location = New System.Drawing.Point(231, 305)
        Me.hp2.Name = "hp2"
        Me.hp2.Size = New System.Drawing.Size(66, 20)
        Me.hp2.TabIndex = 6
        '
        'n7
        '
        Me.n7.AutoSize = True
        Me.n7.BackColor = System.Drawing.SystemColors.Control
        Me.n7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n7.Location = New System.Drawing.Point(6, 342)
        Me.n7.Name = "n7"
        Me.n7.Size = New System.Drawing.Size(155, 14)
        Me.n7.TabIndex = 95
        Me.n7.Text = "Low Price Three Year Back"
        '
        'lp2
        '
        Me.lp2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lp2.Location = New System.Drawing.Point(231, 339)
        Me.lp2.Name = "lp2"
        Me.lp2.Size = New System.Drawing.Size(66, 20)
        Me.lp2.TabIndex = 7
        '
        'n6
        '
        Me.n6.AutoSize = True
        Me.n6.BackColor = System.Drawing.SystemColors.Control
        Me.n6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n6.Location = New System.Drawing.Point(6, 308)
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(155, 14)
        Me.n6.TabIndex = 106
        Me.n6.Text = "High Price Three Year Back"
        '
        'hp3
        '
        Me.hp3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hp3.Location = New System.Drawing.Point(232, 375)
        Me.hp3.Name = "hp3"
        Me.hp3.Size = New System.Drawing.Size(66, 20)
        Me.hp3.TabIndex = 8
        '
        'n8
        '
        Me.n8.AutoSize = True
        Me.n8.BackColor = System.Drawing.SystemColors.Control
        Me.n8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n8.Location = New System.Drawing.Point(7, 378)
        Me.n8.Name = "n8"
        Me.n8.Size = New System.Drawing.Size(147, 14)
        Me.n8.TabIndex = 127
        Me.n8.Text = "High Price Four Year Back"
        '
        'n4
        '
        Me.n4.AutoSize = True
        Me.n4.BackColor = System.Drawing.SystemColors.Control
        Me.n4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n4.Location = New System.Drawing.Point(6, 240)
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(146, 14)
        Me.n4.TabIndex = 130
        Me.n4.Text = "High Price Two Year Back"
        '
        'hp1
        '
        Me.hp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hp1.Location = New System.Drawing.Point(231, 237)
        Me.hp1.Name = "hp1"
        Me.hp1.Size = New System.Drawing.Size(66, 20)
        Me.hp1.TabIndex = 4
        '
        'n10
        '
        Me.n10.AutoSize = True
        Me.n10.BackColor = System.Drawing.SystemColors.Control
        Me.n10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10.Location = New System.Drawing.Point(7, 444)
        Me.n10.Name = "n10"
        Me.n10.Size = New System.Drawing.Size(144, 14)
        Me.n10.TabIndex = 132
        Me.n10.Text = "High Price Five Year Back"
        '
        'hp4
        '
        Me.hp4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hp4.Location = New System.Drawing.Point(231, 443)
        Me.hp4.Name = "hp4"
        Me.hp4.Size = New System.Drawing.Size(66, 20)
        Me.hp4.TabIndex = 10
        '
        'n11
        '
        Me.n11.AutoSize = True
        Me.n11.BackColor = System.Drawing.SystemColors.Control
        Me.n11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n11.Location = New System.Drawing.Point(6, 480)
        Me.n11.Name = "n11"
        Me.n11.Size = New System.Drawing.Size(144, 14)
        Me.n11.TabIndex = 134
        Me.n11.Text = "Low Price Five Year Back"
        '
        'lp4
        '
        Me.lp4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lp4.Location = New System.Drawing.Point(232, 477)
        Me.lp4.Name = "lp4"
        Me.lp4.Size = New System.Drawing.Size(66, 20)
        Me.lp4.TabIndex = 11
        '
        'n19
        '
        Me.n19.AutoSize = True
        Me.n19.BackColor = System.Drawing.SystemColors.Control
        Me.n19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n19.Location = New System.Drawing.Point(402, 322)
        Me.n19.Name = "n19"
        Me.n19.Size = New System.Drawing.Size(192, 14)
        Me.n19.TabIndex = 139
        Me.n19.Text = "% Change in Price in Last 1 Month"
        '
        't8
        '
        Me.t8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t8.Location = New System.Drawing.Point(648, 319)
        Me.t8.Name = "t8"
        Me.t8.Size = New System.Drawing.Size(110, 20)
        Me.t8.TabIndex = 19
        '
        'n16
        '
        Me.n16.AutoSize = True
        Me.n16.BackColor = System.Drawing.SystemColors.Control
        Me.n16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n16.Location = New System.Drawing.Point(401, 216)
        Me.n16.Name = "n16"
        Me.n16.Size = New System.Drawing.Size(96, 14)
        Me.n16.TabIndex = 145
        Me.n16.Text = "Current Volume"
        '
        't5
        '
        Me.t5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t5.Location = New System.Drawing.Point(647, 213)
        Me.t5.Name = "t5"
        Me.t5.Size = New System.Drawing.Size(110, 20)
        Me.t5.TabIndex = 16
        '
        'n17
        '
        Me.n17.AutoSize = True
        Me.n17.BackColor = System.Drawing.SystemColors.Control
        Me.n17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n17.Location = New System.Drawing.Point(401, 251)
        Me.n17.Name = "n17"
        Me.n17.Size = New System.Drawing.Size(187, 14)
        Me.n17.TabIndex = 148
        Me.n17.Text = "Average Volume of Last 1 Month"
        '
        't6
        '
        Me.t6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t6.Location = New System.Drawing.Point(647, 248)
        Me.t6.Name = "t6"
        Me.t6.Size = New System.Drawing.Size(111, 20)
        Me.t6.TabIndex = 17
        '
        'n18
        '
        Me.n18.AutoSize = True
        Me.n18.BackColor = System.Drawing.SystemColors.Control
        Me.n18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n18.Location = New System.Drawing.Point(402, 286)
        Me.n18.Name = "n18"
        Me.n18.Size = New System.Drawing.Size(188, 14)
        Me.n18.TabIndex = 151
        Me.n18.Text = "% Change in Price in Last 1 Week"
        '
        't7
        '
        Me.t7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t7.Location = New System.Drawing.Point(648, 283)
        Me.t7.Name = "t7"
        Me.t7.Size = New System.Drawing.Size(111, 20)
        Me.t7.TabIndex = 18
        '
        'n20
        '
        Me.n20.AutoSize = True
        Me.n20.BackColor = System.Drawing.SystemColors.Control
        Me.n20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n20.Location = New System.Drawing.Point(402, 357)
        Me.n20.Name = "n20"
        Me.n20.Size = New System.Drawing.Size(192, 14)
        Me.n20.TabIndex = 154
        Me.n20.Text = "% Change in Price in Last 3 Month"
        '
        't9
        '
        Me.t9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t9.Location = New System.Drawing.Point(648, 354)
        Me.t9.Name = "t9"
        Me.t9.Size = New System.Drawing.Size(111, 20)
        Me.t9.TabIndex = 20
        '
        'n21
        '
        Me.n21.AutoSize = True
        Me.n21.BackColor = System.Drawing.SystemColors.Control
        Me.n21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n21.Location = New System.Drawing.Point(403, 400)
        Me.n21.Name = "n21"
        Me.n21.Size = New System.Drawing.Size(262, 14)
        Me.n21.TabIndex = 157
        Me.n21.Text = "90 Days NPA / Net Advance Ratio (if Bank Stock)"
        '
        'cb60
        '
        Me.cb60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb60.Location = New System.Drawing.Point(671, 397)
        Me.cb60.Name = "cb60"
        Me.cb60.Size = New System.Drawing.Size(89, 20)
        Me.cb60.TabIndex = 21
        '
        'n12
        '
        Me.n12.AutoSize = True
        Me.n12.BackColor = System.Drawing.SystemColors.Control
        Me.n12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n12.Location = New System.Drawing.Point(402, 66)
        Me.n12.Name = "n12"
        Me.n12.Size = New System.Drawing.Size(117, 14)
        Me.n12.TabIndex = 181
        Me.n12.Text = "Sensex / Nifty Trend"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(467, 544)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(138, 31)
        Me.Button11.TabIndex = 26
        Me.Button11.Text = "GOTO NEXT PAGE"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'cb68
        '
        Me.cb68.FormattingEnabled = True
        Me.cb68.Items.AddRange(New Object() {"Buy", "Sell", "Hold"})
        Me.cb68.Location = New System.Drawing.Point(230, 137)
        Me.cb68.Name = "cb68"
        Me.cb68.Size = New System.Drawing.Size(66, 21)
        Me.cb68.TabIndex = 1
        Me.cb68.Text = "Buy"
        '
        't1
        '
        Me.t1.FormattingEnabled = True
        Me.t1.Items.AddRange(New Object() {"Up", "Down", "Trading Zone"})
        Me.t1.Location = New System.Drawing.Point(647, 63)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(110, 21)
        Me.t1.TabIndex = 12
        Me.t1.Text = "Up"
        '
        'gb1
        '
        Me.gb1.BackColor = System.Drawing.SystemColors.Control
        Me.gb1.Controls.Add(Me.xp2)
        Me.gb1.Controls.Add(Me.sp2)
        Me.gb1.Controls.Add(Me.xp1)
        Me.gb1.Controls.Add(Me.sp1)
        Me.gb1.Controls.Add(Me.Label1)
        Me.gb1.Controls.Add(Me.cb52)
        Me.gb1.Controls.Add(Me.n22)
        Me.gb1.Controls.Add(Me.cb36x)
        Me.gb1.Controls.Add(Me.nx)
        Me.gb1.Controls.Add(Me.Button16)
        Me.gb1.Controls.Add(Me.t2)
        Me.gb1.Controls.Add(Me.n13)
        Me.gb1.Controls.Add(Me.t4)
        Me.gb1.Controls.Add(Me.n15)
        Me.gb1.Controls.Add(Me.t3)
        Me.gb1.Controls.Add(Me.n14)
        Me.gb1.Controls.Add(Me.t1)
        Me.gb1.Controls.Add(Me.cb68)
        Me.gb1.Controls.Add(Me.Button11)
        Me.gb1.Controls.Add(Me.n12)
        Me.gb1.Controls.Add(Me.cb60)
        Me.gb1.Controls.Add(Me.n21)
        Me.gb1.Controls.Add(Me.t9)
        Me.gb1.Controls.Add(Me.n20)
        Me.gb1.Controls.Add(Me.t7)
        Me.gb1.Controls.Add(Me.n18)
        Me.gb1.Controls.Add(Me.t6)
        Me.gb1.Controls.Add(Me.n17)
        Me.gb1.Controls.Add(Me.t5)
        Me.gb1.Controls.Add(Me.n16)
        Me.gb1.Controls.Add(Me.t8)
        Me.gb1.Controls.Add(Me.n19)
        Me.gb1.Controls.Add(Me.lp4)
        Me.gb1.Controls.Add(Me.n11)
        Me.gb1.Controls.Add(Me.hp4)
        Me.gb1.Controls.Add(Me.n10)
        Me.gb1.Controls.Add(Me.hp1)
        Me.gb1.Controls.Add(Me.n4)
        Me.gb1.Controls.Add(Me.n8)
        Me.gb1.Controls.Add(Me.hp3)
        Me.gb1.Controls.Add(Me.n6)
        Me.gb1.Controls.Add(Me.lp2)
        Me.gb1.Controls.Add(Me.n7)
        Me.gb1.Controls.Add(Me.hp2)
        Me.gb1.Controls.Add(Me.OK)
        Me.gb1.Controls.Add(Me.printy)
        Me.gb1.Controls.Add(Me.Label11)
        Me.gb1.Controls.Add(Me.fdate)
        Me.gb1.Controls.Add(Me.fname)
        Me.gb1.Controls.Add(Me.n1)
        Me.gb1.Controls.Add(Me.n2)
        Me.gb1.Controls.Add(Me.lp1)
        Me.gb1.Controls.Add(Me.n3)
        Me.gb1.Controls.Add(Me.lp3)
        Me.gb1.Controls.Add(Me.n9)
        Me.gb1.Controls.Add(Me.cb1y)
        Me.gb1.Controls.Add(Me.n5)
        Me.gb1.Controls.Add(Me.cb1x)
        Me.gb1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gb1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb1.ForeColor = System.Drawing.Color.Black
        Me.gb1.Location = New System.Drawing.Point(16, 12)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(780, 591)
        Me.gb1.TabIndex = 0
        Me.gb1.TabStop = False
        '
        'xp2
        '
        Me.xp2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xp2.Location = New System.Drawing.Point(648, 507)
        Me.xp2.Name = "xp2"
        Me.xp2.Size = New System.Drawing.Size(86, 20)
        Me.xp2.TabIndex = 24
        '
        'sp2
        '
        Me.sp2.AutoSize = True
        Me.sp2.BackColor = System.Drawing.SystemColors.Control
        Me.sp2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sp2.Location = New System.Drawing.Point(403, 510)
        Me.sp2.Name = "sp2"
        Me.sp2.Size = New System.Drawing.Size(104, 14)
        Me.sp2.TabIndex = 204
        Me.sp2.Text = "CMP of Peer no. 2"
        '
        'xp1
        '
        Me.xp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xp1.Location = New System.Drawing.Point(647, 474)
        Me.xp1.Name = "xp1"
        Me.xp1.Size = New System.Drawing.Size(86, 20)
        Me.xp1.TabIndex = 23
        '
        'sp1
        '
        Me.sp1.AutoSize = True
        Me.sp1.BackColor = System.Drawing.SystemColors.Control
        Me.sp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sp1.Location = New System.Drawing.Point(401, 477)
        Me.sp1.Name = "sp1"
        Me.sp1.Size = New System.Drawing.Size(104, 14)
        Me.sp1.TabIndex = 202
        Me.sp1.Text = "CMP of Peer no. 1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(6, 510)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(266, 14)
        Me.Label1.TabIndex = 196
        Me.Label1.Text = "No Comma "" , "" Shall be provided between Nos."
        '
        'cb52
        '
        Me.cb52.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb52.Location = New System.Drawing.Point(648, 436)
        Me.cb52.Name = "cb52"
        Me.cb52.Size = New System.Drawing.Size(112, 20)
        Me.cb52.TabIndex = 22
        '
        'n22
        '
        Me.n22.AutoSize = True
        Me.n22.BackColor = System.Drawing.SystemColors.Control
        Me.n22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n22.Location = New System.Drawing.Point(403, 439)
        Me.n22.Name = "n22"
        Me.n22.Size = New System.Drawing.Size(155, 14)
        Me.n22.TabIndex = 195
        Me.n22.Text = "Total Nos. of Stock Holders"
        '
        'cb36x
        '
        Me.cb36x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb36x.Location = New System.Drawing.Point(235, 103)
        Me.cb36x.Name = "cb36x"
        Me.cb36x.Size = New System.Drawing.Size(66, 20)
        Me.cb36x.TabIndex = 0
        '
        'nx
        '
        Me.nx.AutoSize = True
        Me.nx.BackColor = System.Drawing.SystemColors.Control
        Me.nx.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nx.Location = New System.Drawing.Point(6, 106)
        Me.nx.Name = "nx"
        Me.nx.Size = New System.Drawing.Size(211, 14)
        Me.nx.TabIndex = 193
        Me.nx.Text = "Ave. Consensus EPS for Next 3 Years"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(611, 544)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 31)
        Me.Button16.TabIndex = 27
        Me.Button16.Text = "HELP"
        Me.Button16.UseVisualStyleBackColor = False
        '
        't2
        '
        Me.t2.FormattingEnabled = True
        Me.t2.Items.AddRange(New Object() {"Up", "Down", "Trading Zone"})
        Me.t2.Location = New System.Drawing.Point(647, 100)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(110, 21)
        Me.t2.TabIndex = 13
        Me.t2.Text = "Trading Zone"
        '
        'n13
        '
        Me.n13.AutoSize = True
        Me.n13.BackColor = System.Drawing.SystemColors.Control
        Me.n13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n13.Location = New System.Drawing.Point(401, 103)
        Me.n13.Name = "n13"
        Me.n13.Size = New System.Drawing.Size(113, 14)
        Me.n13.TabIndex = 190
        Me.n13.Text = "Stock Sector Trend"
        '
        't4
        '
        Me.t4.FormattingEnabled = True
        Me.t4.Items.AddRange(New Object() {"Up", "Down", "Trading Zone"})
        Me.t4.Location = New System.Drawing.Point(647, 179)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(110, 21)
        Me.t4.TabIndex = 15
        Me.t4.Text = "Up"
        '
        'n15
        '
        Me.n15.AutoSize = True
        Me.n15.BackColor = System.Drawing.SystemColors.Control
        Me.n15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n15.Location = New System.Drawing.Point(401, 182)
        Me.n15.Name = "n15"
        Me.n15.Size = New System.Drawing.Size(74, 14)
        Me.n15.TabIndex = 188
        Me.n15.Text = "Stock Trend"
        '
        't3
        '
        Me.t3.FormattingEnabled = True
        Me.t3.Items.AddRange(New Object() {"Yes", "No"})
        Me.t3.Location = New System.Drawing.Point(691, 141)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(66, 21)
        Me.t3.TabIndex = 14
        Me.t3.Text = "No"
        '
        'n14
        '
        Me.n14.AutoSize = True
        Me.n14.BackColor = System.Drawing.SystemColors.Control
        Me.n14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n14.Location = New System.Drawing.Point(401, 144)
        Me.n14.Name = "n14"
        Me.n14.Size = New System.Drawing.Size(284, 14)
        Me.n14.TabIndex = 186
        Me.n14.Text = "Stock Outperforming Sensex / Nifty, Last 3 Months"
        '
        'project_X
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(812, 612)
        Me.Controls.Add(Me.gb1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "project_X"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Project Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents cb1x As System.Windows.Forms.TextBox
    Friend WithEvents n5 As System.Windows.Forms.Label
    Friend WithEvents cb1y As System.Windows.Forms.TextBox
    Friend WithEvents n9 As System.Windows.Forms.Label
    Friend WithEvents lp3 As System.Windows.Forms.TextBox
    Friend WithEvents n3 As System.Windows.Forms.Label
    Friend WithEvents lp1 As System.Windows.Forms.TextBox
    Friend WithEvents n2 As System.Windows.Forms.Label
    Friend WithEvents n1 As System.Windows.Forms.Label
    Friend WithEvents fname As System.Windows.Forms.Label
    Friend WithEvents fdate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents printy As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents hp2 As System.Windows.Forms.TextBox
    Friend WithEvents n7 As System.Windows.Forms.Label
    Friend WithEvents lp2 As System.Windows.Forms.TextBox
    Friend WithEvents n6 As System.Windows.Forms.Label
    Friend WithEvents hp3 As System.Windows.Forms.TextBox
    Friend WithEvents n8 As System.Windows.Forms.Label
    Friend WithEvents n4 As System.Windows.Forms.Label
    Friend WithEvents hp1 As System.Windows.Forms.TextBox
    Friend WithEvents n10 As System.Windows.Forms.Label
    Friend WithEvents hp4 As System.Windows.Forms.TextBox
    Friend WithEvents n11 As System.Windows.Forms.Label
    Friend WithEvents lp4 As System.Windows.Forms.TextBox
    Friend WithEvents n19 As System.Windows.Forms.Label
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    Friend WithEvents n16 As System.Windows.Forms.Label
    Friend WithEvents t5 As System.Windows.Forms.TextBox
    Friend WithEvents n17 As System.Windows.Forms.Label
    Friend WithEvents t6 As System.Windows.Forms.TextBox
    Friend WithEvents n18 As System.Windows.Forms.Label
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents n20 As System.Windows.Forms.Label
    Friend WithEvents t9 As System.Windows.Forms.TextBox
    Friend WithEvents n21 As System.Windows.Forms.Label
    Friend WithEvents cb60 As System.Windows.Forms.TextBox
    Friend WithEvents n12 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents cb68 As System.Windows.Forms.ComboBox
    Friend WithEvents t1 As System.Windows.Forms.ComboBox
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents t4 As System.Windows.Forms.ComboBox
    Friend WithEvents n15 As System.Windows.Forms.Label
    Friend WithEvents t3 As System.Windows.Forms.ComboBox
    Friend WithEvents n14 As System.Windows.Forms.Label
    Friend WithEvents t2 As System.Windows.Forms.ComboBox
    Friend WithEvents n13 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents cb36x As System.Windows.Forms.TextBox
    Friend WithEvents nx As System.Windows.Forms.Label
    Friend WithEvents cb52 As System.Windows.Forms.TextBox
    Friend WithEvents n22 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents xp2 As System.Windows.Forms.TextBox
    Friend WithEvents sp2 As System.Windows.Forms.Label
    Friend WithEvents xp1 As System.Windows.Forms.TextBox
    Friend WithEvents sp1 As System.Windows.Forms.Label
End Class
