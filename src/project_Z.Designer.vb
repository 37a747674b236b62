<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class project_Z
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
        Me.cb35 = New System.Windows.Forms.TextBox()
        Me.b5 = New System.Windows.Forms.Label()
        Me.cb40 = New System.Windows.Forms.TextBox()
        Me.b9 = New System.Windows.Forms.Label()
        Me.cb44 = New System.Windows.Forms.TextBox()
        Me.b3 = New System.Windows.Forms.Label()
        Me.cb42 = New System.Windows.Forms.TextBox()
        Me.fname = New System.Windows.Forms.Label()
        Me.fdate = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.printy = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.cb43 = New System.Windows.Forms.TextBox()
        Me.b7 = New System.Windows.Forms.Label()
        Me.cb43x = New System.Windows.Forms.TextBox()
        Me.b6 = New System.Windows.Forms.Label()
        Me.cb58 = New System.Windows.Forms.TextBox()
        Me.b8 = New System.Windows.Forms.Label()
        Me.b4 = New System.Windows.Forms.Label()
        Me.cb41 = New System.Windows.Forms.TextBox()
        Me.b10 = New System.Windows.Forms.Label()
        Me.cb46 = New System.Windows.Forms.TextBox()
        Me.b11 = New System.Windows.Forms.Label()
        Me.cb47 = New System.Windows.Forms.TextBox()
        Me.b20 = New System.Windows.Forms.Label()
        Me.cb20z = New System.Windows.Forms.TextBox()
        Me.b19 = New System.Windows.Forms.Label()
        Me.cb15z = New System.Windows.Forms.TextBox()
        Me.b21 = New System.Windows.Forms.Label()
        Me.b22 = New System.Windows.Forms.Label()
        Me.cb70 = New System.Windows.Forms.TextBox()
        Me.b13 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.b2 = New System.Windows.Forms.Label()
        Me.b1 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.cb73 = New System.Windows.Forms.TextBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.cb69 = New System.Windows.Forms.TextBox()
        Me.cb30x = New System.Windows.Forms.TextBox()
        Me.b18 = New System.Windows.Forms.Label()
        Me.cb67 = New System.Windows.Forms.TextBox()
        Me.b17 = New System.Windows.Forms.Label()
        Me.cb57 = New System.Windows.Forms.TextBox()
        Me.b12 = New System.Windows.Forms.Label()
        Me.cb49 = New System.Windows.Forms.TextBox()
        Me.cb50 = New System.Windows.Forms.TextBox()
        Me.b14 = New System.Windows.Forms.Label()
        Me.cb51 = New System.Windows.Forms.TextBox()
        Me.cb48 = New System.Windows.Forms.TextBox()
        Me.cb34 = New System.Windows.Forms.TextBox()
        Me.cb63 = New System.Windows.Forms.TextBox()
        Me.b29 = New System.Windows.Forms.Label()
        Me.cb62 = New System.Windows.Forms.TextBox()
        Me.b28 = New System.Windows.Forms.Label()
        Me.b27 = New System.Windows.Forms.Label()
        Me.cb59 = New System.Windows.Forms.TextBox()
        Me.b26 = New System.Windows.Forms.Label()
        Me.cb21y = New System.Windows.Forms.TextBox()
        Me.b25 = New System.Windows.Forms.Label()
        Me.cb53 = New System.Windows.Forms.TextBox()
        Me.b24 = New System.Windows.Forms.Label()
        Me.cb8y = New System.Windows.Forms.TextBox()
        Me.b23 = New System.Windows.Forms.Label()
        Me.b16 = New System.Windows.Forms.Label()
        Me.b15 = New System.Windows.Forms.Label()
        Me.gb1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'cb35
        '
        Me.cb35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb35.Location = New System.Drawing.Point(230, 132)
        Me.cb35.Name = "cb35"
        Me.cb35.Size = New System.Drawing.Size(66, 20)
        Me.cb35.TabIndex = 2
        '
        'b5
        '
        Me.b5.AutoSize = True
        Me.b5.BackColor = System.Drawing.SystemColors.Control
        Me.b5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b5.Location = New System.Drawing.Point(6, 237)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(148, 14)
        Me.b5.TabIndex = 4
        Me.b5.Text = "WC Days Growth Y / Y (+/-)"
        '
        'cb40
        '
        Me.cb40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb40.Location = New System.Drawing.Point(248, 164)
        Me.cb40.Name = "cb40"
        Me.cb40.Size = New System.Drawing.Size(50, 20)
        Me.cb40.TabIndex = 3
        '
        'b9
        '
        Me.b9.AutoSize = True
        Me.b9.BackColor = System.Drawing.SystemColors.Control
        Me.b9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b9.Location = New System.Drawing.Point(7, 373)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(165, 14)
        Me.b9.TabIndex = 3
        Me.b9.Text = "Interest Coverage Ratio ( IC )"
        '
        'cb44
        '
        Me.cb44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb44.Location = New System.Drawing.Point(231, 370)
        Me.cb44.Name = "cb44"
        Me.cb44.Size = New System.Drawing.Size(66, 20)
        Me.cb44.TabIndex = 9
        '
        'b3
        '
        Me.b3.AutoSize = True
        Me.b3.BackColor = System.Drawing.SystemColors.Control
        Me.b3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b3.Location = New System.Drawing.Point(7, 167)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(231, 14)
        Me.b3.TabIndex = 2
        Me.b3.Text = "Inventory Turnover Ratio Growth Y/Y (+/-)"
        '
        'cb42
        '
        Me.cb42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb42.Location = New System.Drawing.Point(231, 234)
        Me.cb42.Name = "cb42"
        Me.cb42.Size = New System.Drawing.Size(66, 20)
        Me.cb42.TabIndex = 5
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
        Me.Label11.Text = "Add Share Details : (Page 4 / 5)"
        '
        'printy
        '
        Me.printy.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.printy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printy.Location = New System.Drawing.Point(657, 554)
        Me.printy.Name = "printy"
        Me.printy.Size = New System.Drawing.Size(52, 31)
        Me.printy.TabIndex = 32
        Me.printy.Text = "VIEW"
        Me.printy.UseVisualStyleBackColor = False
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Location = New System.Drawing.Point(304, 554)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(146, 31)
        Me.OK.TabIndex = 30
        Me.OK.Text = "BACK TO 3RD PAGE"
        Me.OK.UseVisualStyleBackColor = False
        '
        'cb43
        '
        Me.cb43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb43.Location = New System.Drawing.Point(231, 268)
        Me.cb43.Name = "cb43"
        Me.cb43.Size = New System.Drawing.Size(66, 20)
        Me.cb43.TabIndex = 6
        '
        'b7
        '
        Me.b7.AutoSize = True
        Me.b7.BackColor = System.Drawing.SystemColors.Control
        Me.b7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b7.Location = New System.Drawing.Point(7, 305)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(155, 14)
        Me.b7.TabIndex = 95
        Me.b7.Text = "CR_G_Last_5 Year in % (+/-)"
        '
        'cb43x
        '
        Me.cb43x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb43x.Location = New System.Drawing.Point(231, 302)
        Me.cb43x.Name = "cb43x"
        Me.cb43x.Size = New System.Drawing.Size(66, 20)
        Me.cb43x.TabIndex = 7
        '
        'b6
        '
        Me.b6.AutoSize = True
        Me.b6.BackColor = System.Drawing.SystemColors.Control
        Me.b6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b6.Location = New System.Drawing.Point(6, 271)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(108, 14)
        Me.b6.TabIndex = 106
        Me.b6.Text = "Current Raio ( CR )"
        '
        'cb58
        '
        Me.cb58.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb58.Location = New System.Drawing.Point(231, 336)
        Me.cb58.Name = "cb58"
        Me.cb58.Size = New System.Drawing.Size(66, 20)
        Me.cb58.TabIndex = 8
        '
        'b8
        '
        Me.b8.AutoSize = True
        Me.b8.BackColor = System.Drawing.SystemColors.Control
        Me.b8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b8.Location = New System.Drawing.Point(6, 339)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(96, 14)
        Me.b8.TabIndex = 127
        Me.b8.Text = "Quick Raio ( QR )"
        '
        'b4
        '
        Me.b4.AutoSize = True
        Me.b4.BackColor = System.Drawing.SystemColors.Control
        Me.b4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b4.Location = New System.Drawing.Point(6, 203)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(209, 14)
        Me.b4.TabIndex = 130
        Me.b4.Text = "Detor Turnover Ratio Growth Y/Y (+/-)"
        '
        'cb41
        '
        Me.cb41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb41.Location = New System.Drawing.Point(231, 200)
        Me.cb41.Name = "cb41"
        Me.cb41.Size = New System.Drawing.Size(66, 20)
        Me.cb41.TabIndex = 4
        '
        'b10
        '
        Me.b10.AutoSize = True
        Me.b10.BackColor = System.Drawing.SystemColors.Control
        Me.b10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b10.Location = New System.Drawing.Point(7, 407)
        Me.b10.Name = "b10"
        Me.b10.Size = New System.Drawing.Size(159, 14)
        Me.b10.TabIndex = 132
        Me.b10.Text = "Ave. Dividend of Last 5 Year"
        '
        'cb46
        '
        Me.cb46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb46.Location = New System.Drawing.Point(230, 404)
        Me.cb46.Name = "cb46"
        Me.cb46.Size = New System.Drawing.Size(66, 20)
        Me.cb46.TabIndex = 10
        '
        'b11
        '
        Me.b11.AutoSize = True
        Me.b11.BackColor = System.Drawing.SystemColors.Control
        Me.b11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b11.Location = New System.Drawing.Point(6, 441)
        Me.b11.Name = "b11"
        Me.b11.Size = New System.Drawing.Size(157, 14)
        Me.b11.TabIndex = 134
        Me.b11.Text = "Current Dividend per Share"
        '
        'cb47
        '
        Me.cb47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb47.Location = New System.Drawing.Point(231, 438)
        Me.cb47.Name = "cb47"
        Me.cb47.Size = New System.Drawing.Size(66, 20)
        Me.cb47.TabIndex = 11
        '
        'b20
        '
        Me.b20.AutoSize = True
        Me.b20.BackColor = System.Drawing.SystemColors.Control
        Me.b20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b20.Location = New System.Drawing.Point(402, 207)
        Me.b20.Name = "b20"
        Me.b20.Size = New System.Drawing.Size(178, 14)
        Me.b20.TabIndex = 139
        Me.b20.Text = "Lowest NPM in Last 5 Year in %"
        '
        'cb20z
        '
        Me.cb20z.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb20z.Location = New System.Drawing.Point(691, 204)
        Me.cb20z.Name = "cb20z"
        Me.cb20z.Size = New System.Drawing.Size(67, 20)
        Me.cb20z.TabIndex = 20
        '
        'b19
        '
        Me.b19.AutoSize = True
        Me.b19.BackColor = System.Drawing.SystemColors.Control
        Me.b19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b19.Location = New System.Drawing.Point(402, 167)
        Me.b19.Name = "b19"
        Me.b19.Size = New System.Drawing.Size(228, 14)
        Me.b19.TabIndex = 151
        Me.b19.Text = "Lowest Sales Growth in Last 5 Year in %"
        '
        'cb15z
        '
        Me.cb15z.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb15z.Location = New System.Drawing.Point(691, 164)
        Me.cb15z.Name = "cb15z"
        Me.cb15z.Size = New System.Drawing.Size(68, 20)
        Me.cb15z.TabIndex = 19
        '
        'b21
        '
        Me.b21.AutoSize = True
        Me.b21.BackColor = System.Drawing.SystemColors.Control
        Me.b21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b21.Location = New System.Drawing.Point(402, 242)
        Me.b21.Name = "b21"
        Me.b21.Size = New System.Drawing.Size(261, 14)
        Me.b21.TabIndex = 154
        Me.b21.Text = "Profit Before Interest + Tax ( EBIT ) Margin in %"
        '
        'b22
        '
        Me.b22.AutoSize = True
        Me.b22.BackColor = System.Drawing.SystemColors.Control
        Me.b22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b22.Location = New System.Drawing.Point(402, 276)
        Me.b22.Name = "b22"
        Me.b22.Size = New System.Drawing.Size(74, 14)
        Me.b22.TabIndex = 157
        Me.b22.Text = "Gross Block"
        '
        'cb70
        '
        Me.cb70.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb70.Location = New System.Drawing.Point(648, 273)
        Me.cb70.Name = "cb70"
        Me.cb70.Size = New System.Drawing.Size(111, 20)
        Me.cb70.TabIndex = 22
        '
        'b13
        '
        Me.b13.AutoSize = True
        Me.b13.BackColor = System.Drawing.SystemColors.Control
        Me.b13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b13.Location = New System.Drawing.Point(7, 509)
        Me.b13.Name = "b13"
        Me.b13.Size = New System.Drawing.Size(181, 14)
        Me.b13.TabIndex = 181
        Me.b13.Text = "Working Capital ( WC = CA - CL )"
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(456, 554)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(132, 31)
        Me.Button11.TabIndex = 31
        Me.Button11.Text = "GOTO NEXT PAGE"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'gb1
        '
        Me.gb1.BackColor = System.Drawing.SystemColors.Control
        Me.gb1.Controls.Add(Me.b2)
        Me.gb1.Controls.Add(Me.b1)
        Me.gb1.Controls.Add(Me.Button17)
        Me.gb1.Controls.Add(Me.cb73)
        Me.gb1.Controls.Add(Me.Button16)
        Me.gb1.Controls.Add(Me.cb69)
        Me.gb1.Controls.Add(Me.cb30x)
        Me.gb1.Controls.Add(Me.b18)
        Me.gb1.Controls.Add(Me.cb67)
        Me.gb1.Controls.Add(Me.b17)
        Me.gb1.Controls.Add(Me.cb57)
        Me.gb1.Controls.Add(Me.b12)
        Me.gb1.Controls.Add(Me.cb49)
        Me.gb1.Controls.Add(Me.cb50)
        Me.gb1.Controls.Add(Me.b14)
        Me.gb1.Controls.Add(Me.cb51)
        Me.gb1.Controls.Add(Me.cb48)
        Me.gb1.Controls.Add(Me.cb34)
        Me.gb1.Controls.Add(Me.cb63)
        Me.gb1.Controls.Add(Me.b29)
        Me.gb1.Controls.Add(Me.cb62)
        Me.gb1.Controls.Add(Me.b28)
        Me.gb1.Controls.Add(Me.b27)
        Me.gb1.Controls.Add(Me.cb59)
        Me.gb1.Controls.Add(Me.b26)
        Me.gb1.Controls.Add(Me.cb21y)
        Me.gb1.Controls.Add(Me.b25)
        Me.gb1.Controls.Add(Me.cb53)
        Me.gb1.Controls.Add(Me.b24)
        Me.gb1.Controls.Add(Me.cb8y)
        Me.gb1.Controls.Add(Me.b23)
        Me.gb1.Controls.Add(Me.b16)
        Me.gb1.Controls.Add(Me.b15)
        Me.gb1.Controls.Add(Me.Button11)
        Me.gb1.Controls.Add(Me.b13)
        Me.gb1.Controls.Add(Me.cb70)
        Me.gb1.Controls.Add(Me.b22)
        Me.gb1.Controls.Add(Me.b21)
        Me.gb1.Controls.Add(Me.cb15z)
        Me.gb1.Controls.Add(Me.b19)
        Me.gb1.Controls.Add(Me.cb20z)
        Me.gb1.Controls.Add(Me.b20)
        Me.gb1.Controls.Add(Me.cb47)
        Me.gb1.Controls.Add(Me.b11)
        Me.gb1.Controls.Add(Me.cb46)
        Me.gb1.Controls.Add(Me.b10)
        Me.gb1.Controls.Add(Me.cb41)
        Me.gb1.Controls.Add(Me.b4)
        Me.gb1.Controls.Add(Me.b8)
        Me.gb1.Controls.Add(Me.cb58)
        Me.gb1.Controls.Add(Me.b6)
        Me.gb1.Controls.Add(Me.cb43x)
        Me.gb1.Controls.Add(Me.b7)
        Me.gb1.Controls.Add(Me.cb43)
        Me.gb1.Controls.Add(Me.OK)
        Me.gb1.Controls.Add(Me.printy)
        Me.gb1.Controls.Add(Me.Label11)
        Me.gb1.Controls.Add(Me.fdate)
        Me.gb1.Controls.Add(Me.fname)
        Me.gb1.Controls.Add(Me.cb42)
        Me.gb1.Controls.Add(Me.b3)
        Me.gb1.Controls.Add(Me.cb44)
        Me.gb1.Controls.Add(Me.b9)
        Me.gb1.Controls.Add(Me.cb40)
        Me.gb1.Controls.Add(Me.b5)
        Me.gb1.Controls.Add(Me.cb35)
        Me.gb1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gb1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb1.ForeColor = System.Drawing.Color.Black
        Me.gb1.Location = New System.Drawing.Point(16, 12)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(780, 591)
        Me.gb1.TabIndex = 24
        Me.gb1.TabStop = False
        '
        'b2
        '
        Me.b2.AutoSize = True
        Me.b2.BackColor = System.Drawing.SystemColors.Control
        Me.b2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b2.Location = New System.Drawing.Point(6, 135)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(124, 14)
        Me.b2.TabIndex = 218
        Me.b2.Text = "CAGR_ATR_5_Year_%"
        '
        'b1
        '
        Me.b1.AutoSize = True
        Me.b1.BackColor = System.Drawing.SystemColors.Control
        Me.b1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b1.Location = New System.Drawing.Point(7, 103)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(125, 14)
        Me.b1.TabIndex = 217
        Me.b1.Text = "CAGR_ROA_5_Year_%"
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(715, 554)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(56, 31)
        Me.Button17.TabIndex = 216
        Me.Button17.Text = "SAVE"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'cb73
        '
        Me.cb73.BackColor = System.Drawing.Color.White
        Me.cb73.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb73.Location = New System.Drawing.Point(691, 448)
        Me.cb73.Name = "cb73"
        Me.cb73.Size = New System.Drawing.Size(66, 20)
        Me.cb73.TabIndex = 27
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(594, 554)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(57, 31)
        Me.Button16.TabIndex = 215
        Me.Button16.Text = "HELP"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'cb69
        '
        Me.cb69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb69.Location = New System.Drawing.Point(691, 239)
        Me.cb69.Name = "cb69"
        Me.cb69.Size = New System.Drawing.Size(67, 20)
        Me.cb69.TabIndex = 21
        '
        'cb30x
        '
        Me.cb30x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb30x.Location = New System.Drawing.Point(693, 126)
        Me.cb30x.Name = "cb30x"
        Me.cb30x.Size = New System.Drawing.Size(66, 20)
        Me.cb30x.TabIndex = 18
        '
        'b18
        '
        Me.b18.AutoSize = True
        Me.b18.BackColor = System.Drawing.SystemColors.Control
        Me.b18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b18.Location = New System.Drawing.Point(402, 129)
        Me.b18.Name = "b18"
        Me.b18.Size = New System.Drawing.Size(126, 14)
        Me.b18.TabIndex = 214
        Me.b18.Text = "Promoters Stake in %"
        '
        'cb67
        '
        Me.cb67.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb67.Location = New System.Drawing.Point(693, 92)
        Me.cb67.Name = "cb67"
        Me.cb67.Size = New System.Drawing.Size(65, 20)
        Me.cb67.TabIndex = 17
        '
        'b17
        '
        Me.b17.AutoSize = True
        Me.b17.BackColor = System.Drawing.SystemColors.Control
        Me.b17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b17.Location = New System.Drawing.Point(402, 95)
        Me.b17.Name = "b17"
        Me.b17.Size = New System.Drawing.Size(175, 14)
        Me.b17.TabIndex = 212
        Me.b17.Text = "Cash Earning Per Share ( CPS )"
        '
        'cb57
        '
        Me.cb57.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb57.Location = New System.Drawing.Point(232, 472)
        Me.cb57.Name = "cb57"
        Me.cb57.Size = New System.Drawing.Size(66, 20)
        Me.cb57.TabIndex = 12
        '
        'b12
        '
        Me.b12.AutoSize = True
        Me.b12.BackColor = System.Drawing.SystemColors.Control
        Me.b12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b12.Location = New System.Drawing.Point(7, 475)
        Me.b12.Name = "b12"
        Me.b12.Size = New System.Drawing.Size(180, 14)
        Me.b12.TabIndex = 210
        Me.b12.Text = "Growth in Dividend in % Y/Y (+/-)"
        '
        'cb49
        '
        Me.cb49.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb49.Location = New System.Drawing.Point(693, 24)
        Me.cb49.Name = "cb49"
        Me.cb49.Size = New System.Drawing.Size(66, 20)
        Me.cb49.TabIndex = 15
        '
        'cb50
        '
        Me.cb50.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb50.Location = New System.Drawing.Point(230, 540)
        Me.cb50.Name = "cb50"
        Me.cb50.Size = New System.Drawing.Size(66, 20)
        Me.cb50.TabIndex = 14
        '
        'b14
        '
        Me.b14.AutoSize = True
        Me.b14.BackColor = System.Drawing.SystemColors.Control
        Me.b14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b14.Location = New System.Drawing.Point(7, 543)
        Me.b14.Name = "b14"
        Me.b14.Size = New System.Drawing.Size(195, 14)
        Me.b14.TabIndex = 208
        Me.b14.Text = "Depreciation Growth Y/Y in % ( +/- )"
        '
        'cb51
        '
        Me.cb51.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb51.Location = New System.Drawing.Point(693, 58)
        Me.cb51.Name = "cb51"
        Me.cb51.Size = New System.Drawing.Size(66, 20)
        Me.cb51.TabIndex = 16
        '
        'cb48
        '
        Me.cb48.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb48.Location = New System.Drawing.Point(190, 506)
        Me.cb48.Name = "cb48"
        Me.cb48.Size = New System.Drawing.Size(111, 20)
        Me.cb48.TabIndex = 13
        '
        'cb34
        '
        Me.cb34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb34.Location = New System.Drawing.Point(230, 100)
        Me.cb34.Name = "cb34"
        Me.cb34.Size = New System.Drawing.Size(66, 20)
        Me.cb34.TabIndex = 1
        '
        'cb63
        '
        Me.cb63.BackColor = System.Drawing.Color.White
        Me.cb63.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb63.Location = New System.Drawing.Point(691, 518)
        Me.cb63.Name = "cb63"
        Me.cb63.Size = New System.Drawing.Size(66, 20)
        Me.cb63.TabIndex = 29
        '
        'b29
        '
        Me.b29.AutoSize = True
        Me.b29.BackColor = System.Drawing.SystemColors.Control
        Me.b29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b29.Location = New System.Drawing.Point(402, 521)
        Me.b29.Name = "b29"
        Me.b29.Size = New System.Drawing.Size(171, 14)
        Me.b29.TabIndex = 204
        Me.b29.Text = "Growth in Book Value Y/Y in %"
        '
        'cb62
        '
        Me.cb62.BackColor = System.Drawing.Color.White
        Me.cb62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb62.Location = New System.Drawing.Point(691, 483)
        Me.cb62.Name = "cb62"
        Me.cb62.Size = New System.Drawing.Size(66, 20)
        Me.cb62.TabIndex = 28
        '
        'b28
        '
        Me.b28.AutoSize = True
        Me.b28.BackColor = System.Drawing.SystemColors.Control
        Me.b28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b28.Location = New System.Drawing.Point(402, 486)
        Me.b28.Name = "b28"
        Me.b28.Size = New System.Drawing.Size(161, 14)
        Me.b28.TabIndex = 202
        Me.b28.Text = "Growth in Inventory Y/Y in %"
        '
        'b27
        '
        Me.b27.AutoSize = True
        Me.b27.BackColor = System.Drawing.SystemColors.Control
        Me.b27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b27.Location = New System.Drawing.Point(402, 451)
        Me.b27.Name = "b27"
        Me.b27.Size = New System.Drawing.Size(271, 14)
        Me.b27.TabIndex = 200
        Me.b27.Text = "Cash Flow from Operation_G_Last_5 Year % (+/-)"
        '
        'cb59
        '
        Me.cb59.BackColor = System.Drawing.Color.White
        Me.cb59.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb59.Location = New System.Drawing.Point(692, 413)
        Me.cb59.Name = "cb59"
        Me.cb59.Size = New System.Drawing.Size(65, 20)
        Me.cb59.TabIndex = 26
        '
        'b26
        '
        Me.b26.AutoSize = True
        Me.b26.BackColor = System.Drawing.SystemColors.Control
        Me.b26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b26.Location = New System.Drawing.Point(402, 416)
        Me.b26.Name = "b26"
        Me.b26.Size = New System.Drawing.Size(221, 14)
        Me.b26.TabIndex = 198
        Me.b26.Text = "Loans+Advances_G_Last_5 Year % (+/-)"
        '
        'cb21y
        '
        Me.cb21y.BackColor = System.Drawing.Color.White
        Me.cb21y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb21y.Location = New System.Drawing.Point(691, 378)
        Me.cb21y.Name = "cb21y"
        Me.cb21y.Size = New System.Drawing.Size(66, 20)
        Me.cb21y.TabIndex = 25
        '
        'b25
        '
        Me.b25.AutoSize = True
        Me.b25.BackColor = System.Drawing.SystemColors.Control
        Me.b25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b25.Location = New System.Drawing.Point(402, 381)
        Me.b25.Name = "b25"
        Me.b25.Size = New System.Drawing.Size(144, 14)
        Me.b25.TabIndex = 196
        Me.b25.Text = "OPM_G_Last_5_Year in %"
        '
        'cb53
        '
        Me.cb53.BackColor = System.Drawing.Color.White
        Me.cb53.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb53.Location = New System.Drawing.Point(692, 343)
        Me.cb53.Name = "cb53"
        Me.cb53.Size = New System.Drawing.Size(66, 20)
        Me.cb53.TabIndex = 24
        '
        'b24
        '
        Me.b24.AutoSize = True
        Me.b24.BackColor = System.Drawing.SystemColors.Control
        Me.b24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b24.Location = New System.Drawing.Point(402, 346)
        Me.b24.Name = "b24"
        Me.b24.Size = New System.Drawing.Size(126, 14)
        Me.b24.TabIndex = 194
        Me.b24.Text = "ROE_Growth Y / Y in %"
        '
        'cb8y
        '
        Me.cb8y.BackColor = System.Drawing.Color.White
        Me.cb8y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb8y.Location = New System.Drawing.Point(692, 308)
        Me.cb8y.Name = "cb8y"
        Me.cb8y.Size = New System.Drawing.Size(66, 20)
        Me.cb8y.TabIndex = 23
        '
        'b23
        '
        Me.b23.AutoSize = True
        Me.b23.BackColor = System.Drawing.SystemColors.Control
        Me.b23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b23.Location = New System.Drawing.Point(402, 311)
        Me.b23.Name = "b23"
        Me.b23.Size = New System.Drawing.Size(233, 14)
        Me.b23.TabIndex = 192
        Me.b23.Text = "Contingent Liability_G_Last_5 Year % (+/-)"
        '
        'b16
        '
        Me.b16.AutoSize = True
        Me.b16.BackColor = System.Drawing.SystemColors.Control
        Me.b16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b16.Location = New System.Drawing.Point(402, 61)
        Me.b16.Name = "b16"
        Me.b16.Size = New System.Drawing.Size(209, 14)
        Me.b16.TabIndex = 190
        Me.b16.Text = "Growth in Interest Paid Y/Y in % ( +/- )"
        '
        'b15
        '
        Me.b15.AutoSize = True
        Me.b15.BackColor = System.Drawing.SystemColors.Control
        Me.b15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b15.Location = New System.Drawing.Point(402, 27)
        Me.b15.Name = "b15"
        Me.b15.Size = New System.Drawing.Size(154, 14)
        Me.b15.TabIndex = 186
        Me.b15.Text = "CAGR_Tax_5_Year_%  (+ / -)"
        '
        'project_Z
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
        Me.Name = "project_Z"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Project Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents cb35 As System.Windows.Forms.TextBox
    Friend WithEvents b5 As System.Windows.Forms.Label
    Friend WithEvents cb40 As System.Windows.Forms.TextBox
    Friend WithEvents b9 As System.Windows.Forms.Label
    Friend WithEvents cb44 As System.Windows.Forms.TextBox
    Friend WithEvents b3 As System.Windows.Forms.Label
    Friend WithEvents cb42 As System.Windows.Forms.TextBox
    Friend WithEvents fname As System.Windows.Forms.Label
    Friend WithEvents fdate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents printy As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents cb43 As System.Windows.Forms.TextBox
    Friend WithEvents b7 As System.Windows.Forms.Label
    Friend WithEvents cb43x As System.Windows.Forms.TextBox
    Friend WithEvents b6 As System.Windows.Forms.Label
    Friend WithEvents cb58 As System.Windows.Forms.TextBox
    Friend WithEvents b8 As System.Windows.Forms.Label
    Friend WithEvents b4 As System.Windows.Forms.Label
    Friend WithEvents cb41 As System.Windows.Forms.TextBox
    Friend WithEvents b10 As System.Windows.Forms.Label
    Friend WithEvents cb46 As System.Windows.Forms.TextBox
    Friend WithEvents b11 As System.Windows.Forms.Label
    Friend WithEvents cb47 As System.Windows.Forms.TextBox
    Friend WithEvents b20 As System.Windows.Forms.Label
    Friend WithEvents cb20z As System.Windows.Forms.TextBox
    Friend WithEvents b19 As System.Windows.Forms.Label
    Friend WithEvents cb15z As System.Windows.Forms.TextBox
    Friend WithEvents b21 As System.Windows.Forms.Label
    Friend WithEvents b22 As System.Windows.Forms.Label
    Friend WithEvents cb70 As System.Windows.Forms.TextBox
    Friend WithEvents b13 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents b15 As System.Windows.Forms.Label
    Friend WithEvents b16 As System.Windows.Forms.Label
    Friend WithEvents cb59 As System.Windows.Forms.TextBox
    Friend WithEvents b26 As System.Windows.Forms.Label
    Friend WithEvents cb21y As System.Windows.Forms.TextBox
    Friend WithEvents b25 As System.Windows.Forms.Label
    Friend WithEvents cb53 As System.Windows.Forms.TextBox
    Friend WithEvents b24 As System.Windows.Forms.Label
    Friend WithEvents cb8y As System.Windows.Forms.TextBox
    Friend WithEvents b23 As System.Windows.Forms.Label
    Friend WithEvents cb62 As System.Windows.Forms.TextBox
    Friend WithEvents b28 As System.Windows.Forms.Label
    Friend WithEvents b27 As System.Windows.Forms.Label
    Friend WithEvents cb63 As System.Windows.Forms.TextBox
    Friend WithEvents b29 As System.Windows.Forms.Label
    Friend WithEvents cb34 As System.Windows.Forms.TextBox
    Friend WithEvents cb51 As System.Windows.Forms.TextBox
    Friend WithEvents cb48 As System.Windows.Forms.TextBox
    Friend WithEvents cb50 As System.Windows.Forms.TextBox
    Friend WithEvents b14 As System.Windows.Forms.Label
    Friend WithEvents cb49 As System.Windows.Forms.TextBox
    Friend WithEvents cb57 As System.Windows.Forms.TextBox
    Friend WithEvents b12 As System.Windows.Forms.Label
    Friend WithEvents cb30x As System.Windows.Forms.TextBox
    Friend WithEvents b18 As System.Windows.Forms.Label
    Friend WithEvents cb67 As System.Windows.Forms.TextBox
    Friend WithEvents b17 As System.Windows.Forms.Label
    Friend WithEvents cb69 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents cb73 As System.Windows.Forms.TextBox
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents b1 As System.Windows.Forms.Label
    Friend WithEvents b2 As System.Windows.Forms.Label


End Class
