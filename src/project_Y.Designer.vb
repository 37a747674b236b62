<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class project_Y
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
        Me.cb12 = New System.Windows.Forms.TextBox()
        Me.s5 = New System.Windows.Forms.Label()
        Me.cb13 = New System.Windows.Forms.TextBox()
        Me.s9 = New System.Windows.Forms.Label()
        Me.cb20 = New System.Windows.Forms.TextBox()
        Me.s3 = New System.Windows.Forms.Label()
        Me.cb15 = New System.Windows.Forms.TextBox()
        Me.s2 = New System.Windows.Forms.Label()
        Me.s1 = New System.Windows.Forms.Label()
        Me.fname = New System.Windows.Forms.Label()
        Me.fdate = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.printy = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.cb17 = New System.Windows.Forms.TextBox()
        Me.s7 = New System.Windows.Forms.Label()
        Me.cb18 = New System.Windows.Forms.TextBox()
        Me.s6 = New System.Windows.Forms.Label()
        Me.cb19 = New System.Windows.Forms.TextBox()
        Me.s8 = New System.Windows.Forms.Label()
        Me.s4 = New System.Windows.Forms.Label()
        Me.cb14 = New System.Windows.Forms.TextBox()
        Me.s10 = New System.Windows.Forms.Label()
        Me.cb20x = New System.Windows.Forms.TextBox()
        Me.s11 = New System.Windows.Forms.Label()
        Me.cb20y = New System.Windows.Forms.TextBox()
        Me.s20 = New System.Windows.Forms.Label()
        Me.cb39 = New System.Windows.Forms.TextBox()
        Me.s17 = New System.Windows.Forms.Label()
        Me.cb36 = New System.Windows.Forms.TextBox()
        Me.s18 = New System.Windows.Forms.Label()
        Me.cb37 = New System.Windows.Forms.TextBox()
        Me.s19 = New System.Windows.Forms.Label()
        Me.cb38 = New System.Windows.Forms.TextBox()
        Me.s21 = New System.Windows.Forms.Label()
        Me.s12 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.cb30 = New System.Windows.Forms.ComboBox()
        Me.cb6x = New System.Windows.Forms.TextBox()
        Me.cb6y = New System.Windows.Forms.TextBox()
        Me.cb21x = New System.Windows.Forms.TextBox()
        Me.s13 = New System.Windows.Forms.Label()
        Me.cb22 = New System.Windows.Forms.TextBox()
        Me.cb21 = New System.Windows.Forms.TextBox()
        Me.cb10 = New System.Windows.Forms.TextBox()
        Me.cb33x = New System.Windows.Forms.TextBox()
        Me.s28 = New System.Windows.Forms.Label()
        Me.cb33 = New System.Windows.Forms.TextBox()
        Me.s27 = New System.Windows.Forms.Label()
        Me.cb15y = New System.Windows.Forms.TextBox()
        Me.s26 = New System.Windows.Forms.Label()
        Me.cb13x = New System.Windows.Forms.TextBox()
        Me.s25 = New System.Windows.Forms.Label()
        Me.cb15x = New System.Windows.Forms.TextBox()
        Me.s24 = New System.Windows.Forms.Label()
        Me.cb32 = New System.Windows.Forms.TextBox()
        Me.s23 = New System.Windows.Forms.Label()
        Me.cb31 = New System.Windows.Forms.TextBox()
        Me.s22 = New System.Windows.Forms.Label()
        Me.s14 = New System.Windows.Forms.Label()
        Me.s16 = New System.Windows.Forms.Label()
        Me.s15 = New System.Windows.Forms.Label()
        Me.gb1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'cb12
        '
        Me.cb12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb12.Location = New System.Drawing.Point(230, 132)
        Me.cb12.Name = "cb12"
        Me.cb12.Size = New System.Drawing.Size(66, 20)
        Me.cb12.TabIndex = 2
        '
        's5
        '
        Me.s5.AutoSize = True
        Me.s5.BackColor = System.Drawing.SystemColors.Control
        Me.s5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s5.Location = New System.Drawing.Point(6, 237)
        Me.s5.Name = "s5"
        Me.s5.Size = New System.Drawing.Size(206, 14)
        Me.s5.TabIndex = 4
        Me.s5.Text = "Expected Sales_G_After_5_Year in %"
        '
        'cb13
        '
        Me.cb13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb13.Location = New System.Drawing.Point(230, 166)
        Me.cb13.Name = "cb13"
        Me.cb13.Size = New System.Drawing.Size(66, 20)
        Me.cb13.TabIndex = 3
        '
        's9
        '
        Me.s9.AutoSize = True
        Me.s9.BackColor = System.Drawing.SystemColors.Control
        Me.s9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s9.Location = New System.Drawing.Point(7, 373)
        Me.s9.Name = "s9"
        Me.s9.Size = New System.Drawing.Size(159, 14)
        Me.s9.TabIndex = 3
        Me.s9.Text = "Net Profit Margin (NPM) in %"
        '
        'cb20
        '
        Me.cb20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb20.Location = New System.Drawing.Point(231, 370)
        Me.cb20.Name = "cb20"
        Me.cb20.Size = New System.Drawing.Size(66, 20)
        Me.cb20.TabIndex = 9
        '
        's3
        '
        Me.s3.AutoSize = True
        Me.s3.BackColor = System.Drawing.SystemColors.Control
        Me.s3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s3.Location = New System.Drawing.Point(7, 167)
        Me.s3.Name = "s3"
        Me.s3.Size = New System.Drawing.Size(83, 14)
        Me.s3.TabIndex = 2
        Me.s3.Text = "Current Sales"
        '
        'cb15
        '
        Me.cb15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb15.Location = New System.Drawing.Point(231, 234)
        Me.cb15.Name = "cb15"
        Me.cb15.Size = New System.Drawing.Size(66, 20)
        Me.cb15.TabIndex = 5
        '
        's2
        '
        Me.s2.AutoSize = True
        Me.s2.BackColor = System.Drawing.SystemColors.Control
        Me.s2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s2.Location = New System.Drawing.Point(6, 135)
        Me.s2.Name = "s2"
        Me.s2.Size = New System.Drawing.Size(125, 14)
        Me.s2.TabIndex = 1
        Me.s2.Text = "CAGR_EPS_5_ Year_%"
        '
        's1
        '
        Me.s1.AutoSize = True
        Me.s1.BackColor = System.Drawing.SystemColors.Control
        Me.s1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s1.Location = New System.Drawing.Point(6, 103)
        Me.s1.Name = "s1"
        Me.s1.Size = New System.Drawing.Size(212, 14)
        Me.s1.TabIndex = 0
        Me.s1.Text = "Nos. of Shares Outstanding in Crores"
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
        Me.Label11.Location = New System.Drawing.Point(4, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(313, 25)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Add Share Details : (Page 3 / 5)"
        '
        'printy
        '
        Me.printy.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.printy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printy.Location = New System.Drawing.Point(696, 517)
        Me.printy.Name = "printy"
        Me.printy.Size = New System.Drawing.Size(70, 31)
        Me.printy.TabIndex = 32
        Me.printy.Text = "VIEW"
        Me.printy.UseVisualStyleBackColor = False
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Location = New System.Drawing.Point(324, 517)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(148, 31)
        Me.OK.TabIndex = 29
        Me.OK.Text = "BACK TO 2ND PAGE"
        Me.OK.UseVisualStyleBackColor = False
        '
        'cb17
        '
        Me.cb17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb17.Location = New System.Drawing.Point(231, 268)
        Me.cb17.Name = "cb17"
        Me.cb17.Size = New System.Drawing.Size(66, 20)
        Me.cb17.TabIndex = 6
        '
        's7
        '
        Me.s7.AutoSize = True
        Me.s7.BackColor = System.Drawing.SystemColors.Control
        Me.s7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s7.Location = New System.Drawing.Point(7, 305)
        Me.s7.Name = "s7"
        Me.s7.Size = New System.Drawing.Size(135, 14)
        Me.s7.TabIndex = 95
        Me.s7.Text = "Equity Capital in Crores"
        '
        'cb18
        '
        Me.cb18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb18.Location = New System.Drawing.Point(185, 302)
        Me.cb18.Name = "cb18"
        Me.cb18.Size = New System.Drawing.Size(112, 20)
        Me.cb18.TabIndex = 7
        '
        's6
        '
        Me.s6.AutoSize = True
        Me.s6.BackColor = System.Drawing.SystemColors.Control
        Me.s6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s6.Location = New System.Drawing.Point(6, 271)
        Me.s6.Name = "s6"
        Me.s6.Size = New System.Drawing.Size(160, 14)
        Me.s6.TabIndex = 106
        Me.s6.Text = "Survival Factor (Debt Rating)"
        '
        'cb19
        '
        Me.cb19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb19.Location = New System.Drawing.Point(185, 336)
        Me.cb19.Name = "cb19"
        Me.cb19.Size = New System.Drawing.Size(112, 20)
        Me.cb19.TabIndex = 8
        '
        's8
        '
        Me.s8.AutoSize = True
        Me.s8.BackColor = System.Drawing.SystemColors.Control
        Me.s8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s8.Location = New System.Drawing.Point(6, 339)
        Me.s8.Name = "s8"
        Me.s8.Size = New System.Drawing.Size(115, 14)
        Me.s8.TabIndex = 127
        Me.s8.Text = "Reserves in Crores"
        '
        's4
        '
        Me.s4.AutoSize = True
        Me.s4.BackColor = System.Drawing.SystemColors.Control
        Me.s4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s4.Location = New System.Drawing.Point(6, 203)
        Me.s4.Name = "s4"
        Me.s4.Size = New System.Drawing.Size(202, 14)
        Me.s4.TabIndex = 130
        Me.s4.Text = "Expected Sales_G_Next_5_Year in %"
        '
        'cb14
        '
        Me.cb14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb14.Location = New System.Drawing.Point(231, 200)
        Me.cb14.Name = "cb14"
        Me.cb14.Size = New System.Drawing.Size(66, 20)
        Me.cb14.TabIndex = 4
        '
        's10
        '
        Me.s10.AutoSize = True
        Me.s10.BackColor = System.Drawing.SystemColors.Control
        Me.s10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s10.Location = New System.Drawing.Point(7, 407)
        Me.s10.Name = "s10"
        Me.s10.Size = New System.Drawing.Size(92, 14)
        Me.s10.TabIndex = 132
        Me.s10.Text = "NPM_Last_Year"
        '
        'cb20x
        '
        Me.cb20x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb20x.Location = New System.Drawing.Point(230, 404)
        Me.cb20x.Name = "cb20x"
        Me.cb20x.Size = New System.Drawing.Size(66, 20)
        Me.cb20x.TabIndex = 10
        '
        's11
        '
        Me.s11.AutoSize = True
        Me.s11.BackColor = System.Drawing.SystemColors.Control
        Me.s11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s11.Location = New System.Drawing.Point(6, 441)
        Me.s11.Name = "s11"
        Me.s11.Size = New System.Drawing.Size(106, 14)
        Me.s11.TabIndex = 134
        Me.s11.Text = "NPM_2_Year_Back"
        '
        'cb20y
        '
        Me.cb20y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb20y.Location = New System.Drawing.Point(231, 438)
        Me.cb20y.Name = "cb20y"
        Me.cb20y.Size = New System.Drawing.Size(66, 20)
        Me.cb20y.TabIndex = 11
        '
        's20
        '
        Me.s20.AutoSize = True
        Me.s20.BackColor = System.Drawing.SystemColors.Control
        Me.s20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s20.Location = New System.Drawing.Point(402, 207)
        Me.s20.Name = "s20"
        Me.s20.Size = New System.Drawing.Size(96, 14)
        Me.s20.TabIndex = 139
        Me.s20.Text = "EPS_5 Year Back"
        '
        'cb39
        '
        Me.cb39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb39.Location = New System.Drawing.Point(691, 204)
        Me.cb39.Name = "cb39"
        Me.cb39.Size = New System.Drawing.Size(67, 20)
        Me.cb39.TabIndex = 20
        '
        's17
        '
        Me.s17.AutoSize = True
        Me.s17.BackColor = System.Drawing.SystemColors.Control
        Me.s17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s17.Location = New System.Drawing.Point(402, 97)
        Me.s17.Name = "s17"
        Me.s17.Size = New System.Drawing.Size(96, 14)
        Me.s17.TabIndex = 145
        Me.s17.Text = "EPS_2 Year Back"
        '
        'cb36
        '
        Me.cb36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb36.Location = New System.Drawing.Point(691, 94)
        Me.cb36.Name = "cb36"
        Me.cb36.Size = New System.Drawing.Size(67, 20)
        Me.cb36.TabIndex = 17
        '
        's18
        '
        Me.s18.AutoSize = True
        Me.s18.BackColor = System.Drawing.SystemColors.Control
        Me.s18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s18.Location = New System.Drawing.Point(402, 132)
        Me.s18.Name = "s18"
        Me.s18.Size = New System.Drawing.Size(96, 14)
        Me.s18.TabIndex = 148
        Me.s18.Text = "EPS_3 Year Back"
        '
        'cb37
        '
        Me.cb37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb37.Location = New System.Drawing.Point(691, 129)
        Me.cb37.Name = "cb37"
        Me.cb37.Size = New System.Drawing.Size(66, 20)
        Me.cb37.TabIndex = 18
        '
        's19
        '
        Me.s19.AutoSize = True
        Me.s19.BackColor = System.Drawing.SystemColors.Control
        Me.s19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s19.Location = New System.Drawing.Point(402, 167)
        Me.s19.Name = "s19"
        Me.s19.Size = New System.Drawing.Size(96, 14)
        Me.s19.TabIndex = 151
        Me.s19.Text = "EPS_4 Year Back"
        '
        'cb38
        '
        Me.cb38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb38.Location = New System.Drawing.Point(691, 164)
        Me.cb38.Name = "cb38"
        Me.cb38.Size = New System.Drawing.Size(68, 20)
        Me.cb38.TabIndex = 19
        '
        's21
        '
        Me.s21.AutoSize = True
        Me.s21.BackColor = System.Drawing.SystemColors.Control
        Me.s21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s21.Location = New System.Drawing.Point(402, 242)
        Me.s21.Name = "s21"
        Me.s21.Size = New System.Drawing.Size(167, 14)
        Me.s21.TabIndex = 154
        Me.s21.Text = "Promoters Shares Pledged ?"
        '
        's12
        '
        Me.s12.AutoSize = True
        Me.s12.BackColor = System.Drawing.SystemColors.Control
        Me.s12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s12.Location = New System.Drawing.Point(7, 475)
        Me.s12.Name = "s12"
        Me.s12.Size = New System.Drawing.Size(163, 14)
        Me.s12.TabIndex = 181
        Me.s12.Text = "Operating Margin (OPM) in %"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(478, 517)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(136, 31)
        Me.Button11.TabIndex = 30
        Me.Button11.Text = "GOTO NEXT PAGE"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'gb1
        '
        Me.gb1.BackColor = System.Drawing.SystemColors.Control
        Me.gb1.Controls.Add(Me.Label2)
        Me.gb1.Controls.Add(Me.Button17)
        Me.gb1.Controls.Add(Me.Label1)
        Me.gb1.Controls.Add(Me.Button16)
        Me.gb1.Controls.Add(Me.cb30)
        Me.gb1.Controls.Add(Me.cb6x)
        Me.gb1.Controls.Add(Me.cb6y)
        Me.gb1.Controls.Add(Me.cb21x)
        Me.gb1.Controls.Add(Me.s13)
        Me.gb1.Controls.Add(Me.cb22)
        Me.gb1.Controls.Add(Me.cb21)
        Me.gb1.Controls.Add(Me.cb10)
        Me.gb1.Controls.Add(Me.cb33x)
        Me.gb1.Controls.Add(Me.s28)
        Me.gb1.Controls.Add(Me.cb33)
        Me.gb1.Controls.Add(Me.s27)
        Me.gb1.Controls.Add(Me.cb15y)
        Me.gb1.Controls.Add(Me.s26)
        Me.gb1.Controls.Add(Me.cb13x)
        Me.gb1.Controls.Add(Me.s25)
        Me.gb1.Controls.Add(Me.cb15x)
        Me.gb1.Controls.Add(Me.s24)
        Me.gb1.Controls.Add(Me.cb32)
        Me.gb1.Controls.Add(Me.s23)
        Me.gb1.Controls.Add(Me.cb31)
        Me.gb1.Controls.Add(Me.s22)
        Me.gb1.Controls.Add(Me.s14)
        Me.gb1.Controls.Add(Me.s16)
        Me.gb1.Controls.Add(Me.s15)
        Me.gb1.Controls.Add(Me.Button11)
        Me.gb1.Controls.Add(Me.s12)
        Me.gb1.Controls.Add(Me.s21)
        Me.gb1.Controls.Add(Me.cb38)
        Me.gb1.Controls.Add(Me.s19)
        Me.gb1.Controls.Add(Me.cb37)
        Me.gb1.Controls.Add(Me.s18)
        Me.gb1.Controls.Add(Me.cb36)
        Me.gb1.Controls.Add(Me.s17)
        Me.gb1.Controls.Add(Me.cb39)
        Me.gb1.Controls.Add(Me.s20)
        Me.gb1.Controls.Add(Me.cb20y)
        Me.gb1.Controls.Add(Me.s11)
        Me.gb1.Controls.Add(Me.cb20x)
        Me.gb1.Controls.Add(Me.s10)
        Me.gb1.Controls.Add(Me.cb14)
        Me.gb1.Controls.Add(Me.s4)
        Me.gb1.Controls.Add(Me.s8)
        Me.gb1.Controls.Add(Me.cb19)
        Me.gb1.Controls.Add(Me.s6)
        Me.gb1.Controls.Add(Me.cb18)
        Me.gb1.Controls.Add(Me.s7)
        Me.gb1.Controls.Add(Me.cb17)
        Me.gb1.Controls.Add(Me.OK)
        Me.gb1.Controls.Add(Me.printy)
        Me.gb1.Controls.Add(Me.Label11)
        Me.gb1.Controls.Add(Me.fdate)
        Me.gb1.Controls.Add(Me.fname)
        Me.gb1.Controls.Add(Me.s1)
        Me.gb1.Controls.Add(Me.s2)
        Me.gb1.Controls.Add(Me.cb15)
        Me.gb1.Controls.Add(Me.s3)
        Me.gb1.Controls.Add(Me.cb20)
        Me.gb1.Controls.Add(Me.s9)
        Me.gb1.Controls.Add(Me.cb13)
        Me.gb1.Controls.Add(Me.s5)
        Me.gb1.Controls.Add(Me.cb12)
        Me.gb1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gb1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb1.ForeColor = System.Drawing.Color.Black
        Me.gb1.Location = New System.Drawing.Point(16, 12)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(780, 591)
        Me.gb1.TabIndex = 24
        Me.gb1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(576, 564)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 14)
        Me.Label2.TabIndex = 211
        Me.Label2.Text = "1 Crore = 10 Million."
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(696, 547)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(70, 31)
        Me.Button17.TabIndex = 33
        Me.Button17.Text = "SAVE"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(303, 564)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(266, 14)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "No Comma "" , "" Shall be provided between Nos."
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(620, 517)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 31)
        Me.Button16.TabIndex = 31
        Me.Button16.Text = "HELP"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'cb30
        '
        Me.cb30.FormattingEnabled = True
        Me.cb30.Items.AddRange(New Object() {"Yes", "No"})
        Me.cb30.Location = New System.Drawing.Point(691, 237)
        Me.cb30.Name = "cb30"
        Me.cb30.Size = New System.Drawing.Size(68, 21)
        Me.cb30.TabIndex = 21
        Me.cb30.Text = "No"
        '
        'cb6x
        '
        Me.cb6x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb6x.Location = New System.Drawing.Point(693, 24)
        Me.cb6x.Name = "cb6x"
        Me.cb6x.Size = New System.Drawing.Size(66, 20)
        Me.cb6x.TabIndex = 15
        '
        'cb6y
        '
        Me.cb6y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb6y.Location = New System.Drawing.Point(692, 60)
        Me.cb6y.Name = "cb6y"
        Me.cb6y.Size = New System.Drawing.Size(66, 20)
        Me.cb6y.TabIndex = 16
        '
        'cb21x
        '
        Me.cb21x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb21x.Location = New System.Drawing.Point(231, 506)
        Me.cb21x.Name = "cb21x"
        Me.cb21x.Size = New System.Drawing.Size(66, 20)
        Me.cb21x.TabIndex = 13
        '
        's13
        '
        Me.s13.AutoSize = True
        Me.s13.BackColor = System.Drawing.SystemColors.Control
        Me.s13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s13.Location = New System.Drawing.Point(7, 508)
        Me.s13.Name = "s13"
        Me.s13.Size = New System.Drawing.Size(218, 14)
        Me.s13.TabIndex = 208
        Me.s13.Text = "Operating Margin (OPM) Last Year in %"
        '
        'cb22
        '
        Me.cb22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb22.Location = New System.Drawing.Point(231, 540)
        Me.cb22.Name = "cb22"
        Me.cb22.Size = New System.Drawing.Size(66, 20)
        Me.cb22.TabIndex = 14
        '
        'cb21
        '
        Me.cb21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb21.Location = New System.Drawing.Point(231, 472)
        Me.cb21.Name = "cb21"
        Me.cb21.Size = New System.Drawing.Size(66, 20)
        Me.cb21.TabIndex = 12
        '
        'cb10
        '
        Me.cb10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb10.Location = New System.Drawing.Point(231, 100)
        Me.cb10.Name = "cb10"
        Me.cb10.Size = New System.Drawing.Size(95, 20)
        Me.cb10.TabIndex = 1
        '
        'cb33x
        '
        Me.cb33x.BackColor = System.Drawing.Color.White
        Me.cb33x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb33x.Location = New System.Drawing.Point(691, 481)
        Me.cb33x.Name = "cb33x"
        Me.cb33x.Size = New System.Drawing.Size(66, 20)
        Me.cb33x.TabIndex = 28
        '
        's28
        '
        Me.s28.AutoSize = True
        Me.s28.BackColor = System.Drawing.SystemColors.Control
        Me.s28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s28.Location = New System.Drawing.Point(402, 484)
        Me.s28.Name = "s28"
        Me.s28.Size = New System.Drawing.Size(145, 14)
        Me.s28.TabIndex = 204
        Me.s28.Text = "Debt to Equity (D / E) Ratio"
        '
        'cb33
        '
        Me.cb33.BackColor = System.Drawing.Color.White
        Me.cb33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb33.Location = New System.Drawing.Point(691, 446)
        Me.cb33.Name = "cb33"
        Me.cb33.Size = New System.Drawing.Size(66, 20)
        Me.cb33.TabIndex = 27
        '
        's27
        '
        Me.s27.AutoSize = True
        Me.s27.BackColor = System.Drawing.SystemColors.Control
        Me.s27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s27.Location = New System.Drawing.Point(402, 449)
        Me.s27.Name = "s27"
        Me.s27.Size = New System.Drawing.Size(156, 14)
        Me.s27.TabIndex = 202
        Me.s27.Text = "Growth in D/E Raio Y / Y (+/-)"
        '
        'cb15y
        '
        Me.cb15y.BackColor = System.Drawing.Color.White
        Me.cb15y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb15y.Location = New System.Drawing.Point(691, 411)
        Me.cb15y.Name = "cb15y"
        Me.cb15y.Size = New System.Drawing.Size(66, 20)
        Me.cb15y.TabIndex = 26
        '
        's26
        '
        Me.s26.AutoSize = True
        Me.s26.BackColor = System.Drawing.SystemColors.Control
        Me.s26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s26.Location = New System.Drawing.Point(402, 414)
        Me.s26.Name = "s26"
        Me.s26.Size = New System.Drawing.Size(149, 14)
        Me.s26.TabIndex = 200
        Me.s26.Text = "Sales_G_Last_5_Year in %"
        '
        'cb13x
        '
        Me.cb13x.BackColor = System.Drawing.Color.White
        Me.cb13x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb13x.Location = New System.Drawing.Point(692, 376)
        Me.cb13x.Name = "cb13x"
        Me.cb13x.Size = New System.Drawing.Size(65, 20)
        Me.cb13x.TabIndex = 25
        '
        's25
        '
        Me.s25.AutoSize = True
        Me.s25.BackColor = System.Drawing.SystemColors.Control
        Me.s25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s25.Location = New System.Drawing.Point(402, 379)
        Me.s25.Name = "s25"
        Me.s25.Size = New System.Drawing.Size(99, 14)
        Me.s25.TabIndex = 198
        Me.s25.Text = "Sales_G_Y/Y in %"
        '
        'cb15x
        '
        Me.cb15x.BackColor = System.Drawing.Color.White
        Me.cb15x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb15x.Location = New System.Drawing.Point(691, 341)
        Me.cb15x.Name = "cb15x"
        Me.cb15x.Size = New System.Drawing.Size(66, 20)
        Me.cb15x.TabIndex = 24
        '
        's24
        '
        Me.s24.AutoSize = True
        Me.s24.BackColor = System.Drawing.SystemColors.Control
        Me.s24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s24.Location = New System.Drawing.Point(402, 344)
        Me.s24.Name = "s24"
        Me.s24.Size = New System.Drawing.Size(133, 14)
        Me.s24.TabIndex = 196
        Me.s24.Text = "Sales_G_Quarterly in %"
        '
        'cb32
        '
        Me.cb32.BackColor = System.Drawing.Color.White
        Me.cb32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb32.Location = New System.Drawing.Point(692, 306)
        Me.cb32.Name = "cb32"
        Me.cb32.Size = New System.Drawing.Size(66, 20)
        Me.cb32.TabIndex = 23
        '
        's23
        '
        Me.s23.AutoSize = True
        Me.s23.BackColor = System.Drawing.SystemColors.Control
        Me.s23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s23.Location = New System.Drawing.Point(402, 309)
        Me.s23.Name = "s23"
        Me.s23.Size = New System.Drawing.Size(131, 14)
        Me.s23.TabIndex = 194
        Me.s23.Text = "ROCE_5_Year_Ave in %"
        '
        'cb31
        '
        Me.cb31.BackColor = System.Drawing.Color.White
        Me.cb31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb31.Location = New System.Drawing.Point(691, 271)
        Me.cb31.Name = "cb31"
        Me.cb31.Size = New System.Drawing.Size(67, 20)
        Me.cb31.TabIndex = 22
        '
        's22
        '
        Me.s22.AutoSize = True
        Me.s22.BackColor = System.Drawing.SystemColors.Control
        Me.s22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s22.Location = New System.Drawing.Point(402, 274)
        Me.s22.Name = "s22"
        Me.s22.Size = New System.Drawing.Size(123, 14)
        Me.s22.TabIndex = 192
        Me.s22.Text = "ROE_5_Year_Ave in %"
        '
        's14
        '
        Me.s14.AutoSize = True
        Me.s14.BackColor = System.Drawing.SystemColors.Control
        Me.s14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s14.Location = New System.Drawing.Point(7, 543)
        Me.s14.Name = "s14"
        Me.s14.Size = New System.Drawing.Size(223, 14)
        Me.s14.TabIndex = 190
        Me.s14.Text = "Return on Capital Employed (ROCE) in %"
        '
        's16
        '
        Me.s16.AutoSize = True
        Me.s16.BackColor = System.Drawing.SystemColors.Control
        Me.s16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s16.Location = New System.Drawing.Point(402, 63)
        Me.s16.Name = "s16"
        Me.s16.Size = New System.Drawing.Size(156, 14)
        Me.s16.TabIndex = 188
        Me.s16.Text = "EPS_Quarterly_Growth in %"
        '
        's15
        '
        Me.s15.AutoSize = True
        Me.s15.BackColor = System.Drawing.SystemColors.Control
        Me.s15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s15.Location = New System.Drawing.Point(402, 27)
        Me.s15.Name = "s15"
        Me.s15.Size = New System.Drawing.Size(122, 14)
        Me.s15.TabIndex = 186
        Me.s15.Text = "EPS_Growth_Y/Y in %"
        '
        'project_Y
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
        Me.Name = "project_Y"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Project Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents cb12 As System.Windows.Forms.TextBox
    Friend WithEvents s5 As System.Windows.Forms.Label
    Friend WithEvents cb13 As System.Windows.Forms.TextBox
    Friend WithEvents s9 As System.Windows.Forms.Label
    Friend WithEvents cb20 As System.Windows.Forms.TextBox
    Friend WithEvents s3 As System.Windows.Forms.Label
    Friend WithEvents cb15 As System.Windows.Forms.TextBox
    Friend WithEvents s2 As System.Windows.Forms.Label
    Friend WithEvents s1 As System.Windows.Forms.Label
    Friend WithEvents fname As System.Windows.Forms.Label
    Friend WithEvents fdate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents printy As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents cb17 As System.Windows.Forms.TextBox
    Friend WithEvents s7 As System.Windows.Forms.Label
    Friend WithEvents cb18 As System.Windows.Forms.TextBox
    Friend WithEvents s6 As System.Windows.Forms.Label
    Friend WithEvents cb19 As System.Windows.Forms.TextBox
    Friend WithEvents s8 As System.Windows.Forms.Label
    Friend WithEvents s4 As System.Windows.Forms.Label
    Friend WithEvents cb14 As System.Windows.Forms.TextBox
    Friend WithEvents s10 As System.Windows.Forms.Label
    Friend WithEvents cb20x As System.Windows.Forms.TextBox
    Friend WithEvents s11 As System.Windows.Forms.Label
    Friend WithEvents cb20y As System.Windows.Forms.TextBox
    Friend WithEvents s20 As System.Windows.Forms.Label
    Friend WithEvents cb39 As System.Windows.Forms.TextBox
    Friend WithEvents s17 As System.Windows.Forms.Label
    Friend WithEvents cb36 As System.Windows.Forms.TextBox
    Friend WithEvents s18 As System.Windows.Forms.Label
    Friend WithEvents cb37 As System.Windows.Forms.TextBox
    Friend WithEvents s19 As System.Windows.Forms.Label
    Friend WithEvents cb38 As System.Windows.Forms.TextBox
    Friend WithEvents s21 As System.Windows.Forms.Label
    Friend WithEvents s12 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents s16 As System.Windows.Forms.Label
    Friend WithEvents s15 As System.Windows.Forms.Label
    Friend WithEvents s14 As System.Windows.Forms.Label
    Friend WithEvents cb13x As System.Windows.Forms.TextBox
    Friend WithEvents s25 As System.Windows.Forms.Label
    Friend WithEvents cb15x As System.Windows.Forms.TextBox
    Friend WithEvents s24 As System.Windows.Forms.Label
    Friend WithEvents cb32 As System.Windows.Forms.TextBox
    Friend WithEvents s23 As System.Windows.Forms.Label
    Friend WithEvents cb31 As System.Windows.Forms.TextBox
    Friend WithEvents s22 As System.Windows.Forms.Label
    Friend WithEvents cb33 As System.Windows.Forms.TextBox
    Friend WithEvents s27 As System.Windows.Forms.Label
    Friend WithEvents cb15y As System.Windows.Forms.TextBox
    Friend WithEvents s26 As System.Windows.Forms.Label
    Friend WithEvents cb33x As System.Windows.Forms.TextBox
    Friend WithEvents s28 As System.Windows.Forms.Label
    Friend WithEvents cb10 As System.Windows.Forms.TextBox
    Friend WithEvents cb22 As System.Windows.Forms.TextBox
    Friend WithEvents cb21 As System.Windows.Forms.TextBox
    Friend WithEvents cb21x As System.Windows.Forms.TextBox
    Friend WithEvents s13 As System.Windows.Forms.Label
    Friend WithEvents cb6x As System.Windows.Forms.TextBox
    Friend WithEvents cb6y As System.Windows.Forms.TextBox
    Friend WithEvents cb30 As System.Windows.Forms.ComboBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
