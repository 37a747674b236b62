<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class project_ZZ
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
        Me.c23 = New System.Windows.Forms.Label()
        Me.cb16 = New System.Windows.Forms.TextBox()
        Me.fname = New System.Windows.Forms.Label()
        Me.fdate = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.printy = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.cb64 = New System.Windows.Forms.TextBox()
        Me.c8 = New System.Windows.Forms.Label()
        Me.c24 = New System.Windows.Forms.Label()
        Me.cb23 = New System.Windows.Forms.TextBox()
        Me.c11 = New System.Windows.Forms.Label()
        Me.cb24 = New System.Windows.Forms.TextBox()
        Me.c12 = New System.Windows.Forms.Label()
        Me.cb56 = New System.Windows.Forms.TextBox()
        Me.c19 = New System.Windows.Forms.Label()
        Me.cb55 = New System.Windows.Forms.TextBox()
        Me.c21 = New System.Windows.Forms.Label()
        Me.cb40x = New System.Windows.Forms.TextBox()
        Me.c13 = New System.Windows.Forms.Label()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.itr = New System.Windows.Forms.TextBox()
        Me.c10 = New System.Windows.Forms.Label()
        Me.bva = New System.Windows.Forms.TextBox()
        Me.c9 = New System.Windows.Forms.Label()
        Me.xp4 = New System.Windows.Forms.TextBox()
        Me.c29 = New System.Windows.Forms.Label()
        Me.xp3 = New System.Windows.Forms.TextBox()
        Me.c28 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.cb9 = New System.Windows.Forms.TextBox()
        Me.c7 = New System.Windows.Forms.Label()
        Me.cb8x = New System.Windows.Forms.TextBox()
        Me.c6 = New System.Windows.Forms.Label()
        Me.cb8 = New System.Windows.Forms.TextBox()
        Me.c5 = New System.Windows.Forms.Label()
        Me.cb7 = New System.Windows.Forms.TextBox()
        Me.c4 = New System.Windows.Forms.Label()
        Me.cb6 = New System.Windows.Forms.TextBox()
        Me.c3 = New System.Windows.Forms.Label()
        Me.cb5 = New System.Windows.Forms.TextBox()
        Me.c2 = New System.Windows.Forms.Label()
        Me.cb4 = New System.Windows.Forms.TextBox()
        Me.c1 = New System.Windows.Forms.Label()
        Me.cb54 = New System.Windows.Forms.TextBox()
        Me.c18 = New System.Windows.Forms.Label()
        Me.cb71 = New System.Windows.Forms.TextBox()
        Me.c17 = New System.Windows.Forms.Label()
        Me.cb25 = New System.Windows.Forms.TextBox()
        Me.c20 = New System.Windows.Forms.Label()
        Me.cb28 = New System.Windows.Forms.TextBox()
        Me.cb27 = New System.Windows.Forms.TextBox()
        Me.c14 = New System.Windows.Forms.Label()
        Me.cb45 = New System.Windows.Forms.TextBox()
        Me.cb26 = New System.Windows.Forms.TextBox()
        Me.cb72 = New System.Windows.Forms.TextBox()
        Me.c22 = New System.Windows.Forms.Label()
        Me.c16 = New System.Windows.Forms.Label()
        Me.c15 = New System.Windows.Forms.Label()
        Me.cb74 = New System.Windows.Forms.TextBox()
        Me.c25 = New System.Windows.Forms.Label()
        Me.cb75 = New System.Windows.Forms.TextBox()
        Me.c26 = New System.Windows.Forms.Label()
        Me.cb76 = New System.Windows.Forms.TextBox()
        Me.c27 = New System.Windows.Forms.Label()
        Me.gb1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'c23
        '
        Me.c23.AutoSize = True
        Me.c23.BackColor = System.Drawing.SystemColors.Control
        Me.c23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c23.Location = New System.Drawing.Point(402, 305)
        Me.c23.Name = "c23"
        Me.c23.Size = New System.Drawing.Size(113, 14)
        Me.c23.TabIndex = 3
        Me.c23.Text = "EV / Sales of Sector"
        '
        'cb16
        '
        Me.cb16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb16.Location = New System.Drawing.Point(691, 302)
        Me.cb16.Name = "cb16"
        Me.cb16.Size = New System.Drawing.Size(66, 20)
        Me.cb16.TabIndex = 23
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
        Me.Label11.Text = "Add Share Details : (Page 5 / 5)"
        '
        'printy
        '
        Me.printy.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.printy.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.printy.Location = New System.Drawing.Point(541, 526)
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
        Me.OK.Location = New System.Drawing.Point(313, 526)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(146, 31)
        Me.OK.TabIndex = 30
        Me.OK.Text = "BACK TO 4TH PAGE"
        Me.OK.UseVisualStyleBackColor = False
        '
        'cb64
        '
        Me.cb64.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb64.Location = New System.Drawing.Point(231, 336)
        Me.cb64.Name = "cb64"
        Me.cb64.Size = New System.Drawing.Size(66, 20)
        Me.cb64.TabIndex = 8
        '
        'c8
        '
        Me.c8.AutoSize = True
        Me.c8.BackColor = System.Drawing.SystemColors.Control
        Me.c8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c8.Location = New System.Drawing.Point(6, 339)
        Me.c8.Name = "c8"
        Me.c8.Size = New System.Drawing.Size(134, 14)
        Me.c8.TabIndex = 127
        Me.c8.Text = "BV_G_Last_5_Year in %"
        '
        'c24
        '
        Me.c24.AutoSize = True
        Me.c24.BackColor = System.Drawing.SystemColors.Control
        Me.c24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c24.Location = New System.Drawing.Point(402, 339)
        Me.c24.Name = "c24"
        Me.c24.Size = New System.Drawing.Size(146, 14)
        Me.c24.TabIndex = 132
        Me.c24.Text = "P / E of Sector or Industry"
        '
        'cb23
        '
        Me.cb23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb23.Location = New System.Drawing.Point(691, 336)
        Me.cb23.Name = "cb23"
        Me.cb23.Size = New System.Drawing.Size(66, 20)
        Me.cb23.TabIndex = 24
        '
        'c11
        '
        Me.c11.AutoSize = True
        Me.c11.BackColor = System.Drawing.SystemColors.Control
        Me.c11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c11.Location = New System.Drawing.Point(6, 441)
        Me.c11.Name = "c11"
        Me.c11.Size = New System.Drawing.Size(131, 14)
        Me.c11.TabIndex = 134
        Me.c11.Text = "EPS_G_Sector_Y/Y in %"
        '
        'cb24
        '
        Me.cb24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb24.Location = New System.Drawing.Point(231, 438)
        Me.cb24.Name = "cb24"
        Me.cb24.Size = New System.Drawing.Size(66, 20)
        Me.cb24.TabIndex = 11
        '
        'c12
        '
        Me.c12.AutoSize = True
        Me.c12.BackColor = System.Drawing.SystemColors.Control
        Me.c12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c12.Location = New System.Drawing.Point(6, 475)
        Me.c12.Name = "c12"
        Me.c12.Size = New System.Drawing.Size(181, 14)
        Me.c12.TabIndex = 139
        Me.c12.Text = "EPS_G_Sector_Last_5_Year in %"
        '
        'cb56
        '
        Me.cb56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb56.Location = New System.Drawing.Point(232, 472)
        Me.cb56.Name = "cb56"
        Me.cb56.Size = New System.Drawing.Size(66, 20)
        Me.cb56.TabIndex = 12
        '
        'c19
        '
        Me.c19.AutoSize = True
        Me.c19.BackColor = System.Drawing.SystemColors.Control
        Me.c19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c19.Location = New System.Drawing.Point(402, 167)
        Me.c19.Name = "c19"
        Me.c19.Size = New System.Drawing.Size(191, 14)
        Me.c19.TabIndex = 151
        Me.c19.Text = "Sales_G_Sector_Last_5_Year in %"
        '
        'cb55
        '
        Me.cb55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb55.Location = New System.Drawing.Point(691, 164)
        Me.cb55.Name = "cb55"
        Me.cb55.Size = New System.Drawing.Size(66, 20)
        Me.cb55.TabIndex = 19
        '
        'c21
        '
        Me.c21.AutoSize = True
        Me.c21.BackColor = System.Drawing.SystemColors.Control
        Me.c21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c21.Location = New System.Drawing.Point(402, 235)
        Me.c21.Name = "c21"
        Me.c21.Size = New System.Drawing.Size(170, 14)
        Me.c21.TabIndex = 157
        Me.c21.Text = "Inventory Turn Over of Sector"
        '
        'cb40x
        '
        Me.cb40x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb40x.Location = New System.Drawing.Point(691, 232)
        Me.cb40x.Name = "cb40x"
        Me.cb40x.Size = New System.Drawing.Size(66, 20)
        Me.cb40x.TabIndex = 21
        '
        'c13
        '
        Me.c13.AutoSize = True
        Me.c13.BackColor = System.Drawing.SystemColors.Control
        Me.c13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c13.Location = New System.Drawing.Point(6, 509)
        Me.c13.Name = "c13"
        Me.c13.Size = New System.Drawing.Size(136, 14)
        Me.c13.TabIndex = 181
        Me.c13.Text = "ROE of Sector / Industry"
        '
        'gb1
        '
        Me.gb1.BackColor = System.Drawing.SystemColors.Control
        Me.gb1.Controls.Add(Me.cb76)
        Me.gb1.Controls.Add(Me.c27)
        Me.gb1.Controls.Add(Me.cb75)
        Me.gb1.Controls.Add(Me.c26)
        Me.gb1.Controls.Add(Me.cb74)
        Me.gb1.Controls.Add(Me.c25)
        Me.gb1.Controls.Add(Me.Label2)
        Me.gb1.Controls.Add(Me.itr)
        Me.gb1.Controls.Add(Me.c10)
        Me.gb1.Controls.Add(Me.bva)
        Me.gb1.Controls.Add(Me.c9)
        Me.gb1.Controls.Add(Me.xp4)
        Me.gb1.Controls.Add(Me.c29)
        Me.gb1.Controls.Add(Me.xp3)
        Me.gb1.Controls.Add(Me.c28)
        Me.gb1.Controls.Add(Me.Label3)
        Me.gb1.Controls.Add(Me.Label1)
        Me.gb1.Controls.Add(Me.Button1)
        Me.gb1.Controls.Add(Me.Button16)
        Me.gb1.Controls.Add(Me.cb9)
        Me.gb1.Controls.Add(Me.c7)
        Me.gb1.Controls.Add(Me.cb8x)
        Me.gb1.Controls.Add(Me.c6)
        Me.gb1.Controls.Add(Me.cb8)
        Me.gb1.Controls.Add(Me.c5)
        Me.gb1.Controls.Add(Me.cb7)
        Me.gb1.Controls.Add(Me.c4)
        Me.gb1.Controls.Add(Me.cb6)
        Me.gb1.Controls.Add(Me.c3)
        Me.gb1.Controls.Add(Me.cb5)
        Me.gb1.Controls.Add(Me.c2)
        Me.gb1.Controls.Add(Me.cb4)
        Me.gb1.Controls.Add(Me.c1)
        Me.gb1.Controls.Add(Me.cb54)
        Me.gb1.Controls.Add(Me.c18)
        Me.gb1.Controls.Add(Me.cb71)
        Me.gb1.Controls.Add(Me.c17)
        Me.gb1.Controls.Add(Me.cb25)
        Me.gb1.Controls.Add(Me.c20)
        Me.gb1.Controls.Add(Me.cb28)
        Me.gb1.Controls.Add(Me.cb27)
        Me.gb1.Controls.Add(Me.c14)
        Me.gb1.Controls.Add(Me.cb45)
        Me.gb1.Controls.Add(Me.cb26)
        Me.gb1.Controls.Add(Me.cb72)
        Me.gb1.Controls.Add(Me.c22)
        Me.gb1.Controls.Add(Me.c16)
        Me.gb1.Controls.Add(Me.c15)
        Me.gb1.Controls.Add(Me.c13)
        Me.gb1.Controls.Add(Me.cb40x)
        Me.gb1.Controls.Add(Me.c21)
        Me.gb1.Controls.Add(Me.cb55)
        Me.gb1.Controls.Add(Me.c19)
        Me.gb1.Controls.Add(Me.cb56)
        Me.gb1.Controls.Add(Me.c12)
        Me.gb1.Controls.Add(Me.cb24)
        Me.gb1.Controls.Add(Me.c11)
        Me.gb1.Controls.Add(Me.cb23)
        Me.gb1.Controls.Add(Me.c24)
        Me.gb1.Controls.Add(Me.c8)
        Me.gb1.Controls.Add(Me.cb64)
        Me.gb1.Controls.Add(Me.OK)
        Me.gb1.Controls.Add(Me.printy)
        Me.gb1.Controls.Add(Me.Label11)
        Me.gb1.Controls.Add(Me.fdate)
        Me.gb1.Controls.Add(Me.fname)
        Me.gb1.Controls.Add(Me.cb16)
        Me.gb1.Controls.Add(Me.c23)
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
        Me.Label2.Location = New System.Drawing.Point(6, 564)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 14)
        Me.Label2.TabIndex = 240
        Me.Label2.Text = "1 Crore = 10 Million."
        '
        'itr
        '
        Me.itr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.itr.Location = New System.Drawing.Point(232, 407)
        Me.itr.Name = "itr"
        Me.itr.Size = New System.Drawing.Size(69, 20)
        Me.itr.TabIndex = 10
        '
        'c10
        '
        Me.c10.AutoSize = True
        Me.c10.BackColor = System.Drawing.SystemColors.Control
        Me.c10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c10.Location = New System.Drawing.Point(6, 410)
        Me.c10.Name = "c10"
        Me.c10.Size = New System.Drawing.Size(147, 14)
        Me.c10.TabIndex = 239
        Me.c10.Text = "Inventory Turn Over Ratio"
        '
        'bva
        '
        Me.bva.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bva.Location = New System.Drawing.Point(232, 370)
        Me.bva.Name = "bva"
        Me.bva.Size = New System.Drawing.Size(66, 20)
        Me.bva.TabIndex = 9
        '
        'c9
        '
        Me.c9.AutoSize = True
        Me.c9.BackColor = System.Drawing.SystemColors.Control
        Me.c9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c9.Location = New System.Drawing.Point(6, 373)
        Me.c9.Name = "c9"
        Me.c9.Size = New System.Drawing.Size(126, 14)
        Me.c9.TabIndex = 237
        Me.c9.Text = "Book Value per Share"
        '
        'xp4
        '
        Me.xp4.BackColor = System.Drawing.Color.White
        Me.xp4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xp4.Location = New System.Drawing.Point(691, 495)
        Me.xp4.Name = "xp4"
        Me.xp4.Size = New System.Drawing.Size(83, 20)
        Me.xp4.TabIndex = 29
        '
        'c29
        '
        Me.c29.AutoSize = True
        Me.c29.BackColor = System.Drawing.SystemColors.Control
        Me.c29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c29.Location = New System.Drawing.Point(402, 498)
        Me.c29.Name = "c29"
        Me.c29.Size = New System.Drawing.Size(284, 14)
        Me.c29.TabIndex = 236
        Me.c29.Text = "Nos. of Shares Outstanding of Peer No. 2 in Crores"
        '
        'xp3
        '
        Me.xp3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xp3.Location = New System.Drawing.Point(691, 464)
        Me.xp3.Name = "xp3"
        Me.xp3.Size = New System.Drawing.Size(83, 20)
        Me.xp3.TabIndex = 28
        '
        'c28
        '
        Me.c28.AutoSize = True
        Me.c28.BackColor = System.Drawing.SystemColors.Control
        Me.c28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c28.Location = New System.Drawing.Point(402, 467)
        Me.c28.Name = "c28"
        Me.c28.Size = New System.Drawing.Size(284, 14)
        Me.c28.TabIndex = 235
        Me.c28.Text = "Nos. of Shares Outstanding of Peer no. 1 in Crores"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(642, 560)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 14)
        Me.Label3.TabIndex = 232
        Me.Label3.Text = "your work will be lost."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(310, 560)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(331, 14)
        Me.Label1.TabIndex = 230
        Me.Label1.Text = "Note : If you do not save your work after filling parameters,"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(616, 526)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(158, 31)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "SAVE PAGE NOS. 1 TO 5"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(465, 526)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 31)
        Me.Button16.TabIndex = 31
        Me.Button16.Text = "HELP"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'cb9
        '
        Me.cb9.BackColor = System.Drawing.Color.White
        Me.cb9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb9.Location = New System.Drawing.Point(246, 302)
        Me.cb9.Name = "cb9"
        Me.cb9.Size = New System.Drawing.Size(96, 20)
        Me.cb9.TabIndex = 7
        '
        'c7
        '
        Me.c7.AutoSize = True
        Me.c7.BackColor = System.Drawing.SystemColors.Control
        Me.c7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c7.Location = New System.Drawing.Point(6, 305)
        Me.c7.Name = "c7"
        Me.c7.Size = New System.Drawing.Size(244, 14)
        Me.c7.TabIndex = 228
        Me.c7.Text = "Cash from Operating Activities (Cash Flow)"
        '
        'cb8x
        '
        Me.cb8x.BackColor = System.Drawing.Color.White
        Me.cb8x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb8x.Location = New System.Drawing.Point(232, 267)
        Me.cb8x.Name = "cb8x"
        Me.cb8x.Size = New System.Drawing.Size(110, 20)
        Me.cb8x.TabIndex = 6
        '
        'c6
        '
        Me.c6.AutoSize = True
        Me.c6.BackColor = System.Drawing.SystemColors.Control
        Me.c6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c6.Location = New System.Drawing.Point(6, 270)
        Me.c6.Name = "c6"
        Me.c6.Size = New System.Drawing.Size(179, 14)
        Me.c6.TabIndex = 227
        Me.c6.Text = "Contingent Liabilities in Crores"
        '
        'cb8
        '
        Me.cb8.BackColor = System.Drawing.Color.White
        Me.cb8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb8.Location = New System.Drawing.Point(231, 232)
        Me.cb8.Name = "cb8"
        Me.cb8.Size = New System.Drawing.Size(110, 20)
        Me.cb8.TabIndex = 5
        '
        'c5
        '
        Me.c5.AutoSize = True
        Me.c5.BackColor = System.Drawing.SystemColors.Control
        Me.c5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c5.Location = New System.Drawing.Point(6, 235)
        Me.c5.Name = "c5"
        Me.c5.Size = New System.Drawing.Size(179, 14)
        Me.c5.TabIndex = 226
        Me.c5.Text = "Long Term Liabilities in Crores"
        '
        'cb7
        '
        Me.cb7.BackColor = System.Drawing.Color.White
        Me.cb7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb7.Location = New System.Drawing.Point(232, 197)
        Me.cb7.Name = "cb7"
        Me.cb7.Size = New System.Drawing.Size(110, 20)
        Me.cb7.TabIndex = 4
        '
        'c4
        '
        Me.c4.AutoSize = True
        Me.c4.BackColor = System.Drawing.SystemColors.Control
        Me.c4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c4.Location = New System.Drawing.Point(6, 200)
        Me.c4.Name = "c4"
        Me.c4.Size = New System.Drawing.Size(172, 14)
        Me.c4.TabIndex = 225
        Me.c4.Text = "Total Available Cash in Crores"
        '
        'cb6
        '
        Me.cb6.BackColor = System.Drawing.Color.White
        Me.cb6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb6.Location = New System.Drawing.Point(232, 164)
        Me.cb6.Name = "cb6"
        Me.cb6.Size = New System.Drawing.Size(66, 20)
        Me.cb6.TabIndex = 3
        '
        'c3
        '
        Me.c3.AutoSize = True
        Me.c3.BackColor = System.Drawing.SystemColors.Control
        Me.c3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c3.Location = New System.Drawing.Point(6, 165)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(131, 14)
        Me.c3.TabIndex = 224
        Me.c3.Text = "Trailing 12 Months EPS"
        '
        'cb5
        '
        Me.cb5.BackColor = System.Drawing.Color.White
        Me.cb5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb5.Location = New System.Drawing.Point(232, 127)
        Me.cb5.Name = "cb5"
        Me.cb5.Size = New System.Drawing.Size(66, 20)
        Me.cb5.TabIndex = 2
        '
        'c2
        '
        Me.c2.AutoSize = True
        Me.c2.BackColor = System.Drawing.SystemColors.Control
        Me.c2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c2.Location = New System.Drawing.Point(6, 130)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(162, 14)
        Me.c2.TabIndex = 223
        Me.c2.Text = "Earning Retension Ratio in %"
        '
        'cb4
        '
        Me.cb4.BackColor = System.Drawing.Color.White
        Me.cb4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb4.Location = New System.Drawing.Point(232, 92)
        Me.cb4.Name = "cb4"
        Me.cb4.Size = New System.Drawing.Size(66, 20)
        Me.cb4.TabIndex = 1
        '
        'c1
        '
        Me.c1.AutoSize = True
        Me.c1.BackColor = System.Drawing.SystemColors.Control
        Me.c1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1.Location = New System.Drawing.Point(6, 95)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(129, 14)
        Me.c1.TabIndex = 222
        Me.c1.Text = "Return on Equity (ROE)"
        '
        'cb54
        '
        Me.cb54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb54.Location = New System.Drawing.Point(691, 127)
        Me.cb54.Name = "cb54"
        Me.cb54.Size = New System.Drawing.Size(66, 20)
        Me.cb54.TabIndex = 18
        '
        'c18
        '
        Me.c18.AutoSize = True
        Me.c18.BackColor = System.Drawing.SystemColors.Control
        Me.c18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c18.Location = New System.Drawing.Point(402, 129)
        Me.c18.Name = "c18"
        Me.c18.Size = New System.Drawing.Size(141, 14)
        Me.c18.TabIndex = 214
        Me.c18.Text = "Sales_G_Sector_Y/Y in %"
        '
        'cb71
        '
        Me.cb71.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb71.Location = New System.Drawing.Point(691, 92)
        Me.cb71.Name = "cb71"
        Me.cb71.Size = New System.Drawing.Size(66, 20)
        Me.cb71.TabIndex = 17
        '
        'c17
        '
        Me.c17.AutoSize = True
        Me.c17.BackColor = System.Drawing.SystemColors.Control
        Me.c17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c17.Location = New System.Drawing.Point(402, 95)
        Me.c17.Name = "c17"
        Me.c17.Size = New System.Drawing.Size(168, 14)
        Me.c17.TabIndex = 212
        Me.c17.Text = "Re-Investment Rate of Sector"
        '
        'cb25
        '
        Me.cb25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb25.Location = New System.Drawing.Point(691, 197)
        Me.cb25.Name = "cb25"
        Me.cb25.Size = New System.Drawing.Size(66, 20)
        Me.cb25.TabIndex = 20
        '
        'c20
        '
        Me.c20.AutoSize = True
        Me.c20.BackColor = System.Drawing.SystemColors.Control
        Me.c20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c20.Location = New System.Drawing.Point(402, 200)
        Me.c20.Name = "c20"
        Me.c20.Size = New System.Drawing.Size(91, 14)
        Me.c20.TabIndex = 210
        Me.c20.Text = "P / BV of Sector"
        '
        'cb28
        '
        Me.cb28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb28.Location = New System.Drawing.Point(691, 24)
        Me.cb28.Name = "cb28"
        Me.cb28.Size = New System.Drawing.Size(66, 20)
        Me.cb28.TabIndex = 15
        '
        'cb27
        '
        Me.cb27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb27.Location = New System.Drawing.Point(230, 540)
        Me.cb27.Name = "cb27"
        Me.cb27.Size = New System.Drawing.Size(66, 20)
        Me.cb27.TabIndex = 14
        '
        'c14
        '
        Me.c14.AutoSize = True
        Me.c14.BackColor = System.Drawing.SystemColors.Control
        Me.c14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c14.Location = New System.Drawing.Point(6, 543)
        Me.c14.Name = "c14"
        Me.c14.Size = New System.Drawing.Size(147, 14)
        Me.c14.TabIndex = 208
        Me.c14.Text = "Mkt Cap. / Sales of Sector"
        '
        'cb45
        '
        Me.cb45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb45.Location = New System.Drawing.Point(691, 58)
        Me.cb45.Name = "cb45"
        Me.cb45.Size = New System.Drawing.Size(66, 20)
        Me.cb45.TabIndex = 16
        '
        'cb26
        '
        Me.cb26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb26.Location = New System.Drawing.Point(231, 506)
        Me.cb26.Name = "cb26"
        Me.cb26.Size = New System.Drawing.Size(66, 20)
        Me.cb26.TabIndex = 13
        '
        'cb72
        '
        Me.cb72.BackColor = System.Drawing.Color.White
        Me.cb72.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb72.Location = New System.Drawing.Point(691, 266)
        Me.cb72.Name = "cb72"
        Me.cb72.Size = New System.Drawing.Size(66, 20)
        Me.cb72.TabIndex = 22
        '
        'c22
        '
        Me.c22.AutoSize = True
        Me.c22.BackColor = System.Drawing.SystemColors.Control
        Me.c22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c22.Location = New System.Drawing.Point(402, 269)
        Me.c22.Name = "c22"
        Me.c22.Size = New System.Drawing.Size(81, 14)
        Me.c22.TabIndex = 192
        Me.c22.Text = "PEG of Sector"
        '
        'c16
        '
        Me.c16.AutoSize = True
        Me.c16.BackColor = System.Drawing.SystemColors.Control
        Me.c16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c16.Location = New System.Drawing.Point(402, 61)
        Me.c16.Name = "c16"
        Me.c16.Size = New System.Drawing.Size(121, 14)
        Me.c16.TabIndex = 190
        Me.c16.Text = "EV / EBITDA of Sector"
        '
        'c15
        '
        Me.c15.AutoSize = True
        Me.c15.BackColor = System.Drawing.SystemColors.Control
        Me.c15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c15.Location = New System.Drawing.Point(402, 27)
        Me.c15.Name = "c15"
        Me.c15.Size = New System.Drawing.Size(164, 14)
        Me.c15.TabIndex = 186
        Me.c15.Text = "NPM of Sector / Industry in %"
        '
        'cb74
        '
        Me.cb74.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb74.Location = New System.Drawing.Point(691, 367)
        Me.cb74.Name = "cb74"
        Me.cb74.Size = New System.Drawing.Size(66, 20)
        Me.cb74.TabIndex = 25
        '
        'c25
        '
        Me.c25.AutoSize = True
        Me.c25.BackColor = System.Drawing.SystemColors.Control
        Me.c25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c25.Location = New System.Drawing.Point(402, 370)
        Me.c25.Name = "c25"
        Me.c25.Size = New System.Drawing.Size(110, 14)
        Me.c25.TabIndex = 242
        Me.c25.Text = "OPM of Sector in %"
        '
        'cb75
        '
        Me.cb75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb75.Location = New System.Drawing.Point(691, 401)
        Me.cb75.Name = "cb75"
        Me.cb75.Size = New System.Drawing.Size(66, 20)
        Me.cb75.TabIndex = 26
        '
        'c26
        '
        Me.c26.AutoSize = True
        Me.c26.BackColor = System.Drawing.SystemColors.Control
        Me.c26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c26.Location = New System.Drawing.Point(402, 404)
        Me.c26.Name = "c26"
        Me.c26.Size = New System.Drawing.Size(89, 14)
        Me.c26.TabIndex = 244
        Me.c26.Text = "ROCE of Sector"
        '
        'cb76
        '
        Me.cb76.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb76.Location = New System.Drawing.Point(691, 435)
        Me.cb76.Name = "cb76"
        Me.cb76.Size = New System.Drawing.Size(66, 20)
        Me.cb76.TabIndex = 27
        '
        'c27
        '
        Me.c27.AutoSize = True
        Me.c27.BackColor = System.Drawing.SystemColors.Control
        Me.c27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c27.Location = New System.Drawing.Point(402, 438)
        Me.c27.Name = "c27"
        Me.c27.Size = New System.Drawing.Size(97, 14)
        Me.c27.TabIndex = 246
        Me.c27.Text = "EV / CE of Sector"
        '
        'project_ZZ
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
        Me.Name = "project_ZZ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Project Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents c23 As System.Windows.Forms.Label
    Friend WithEvents cb16 As System.Windows.Forms.TextBox
    Friend WithEvents fname As System.Windows.Forms.Label
    Friend WithEvents fdate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents printy As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents cb64 As System.Windows.Forms.TextBox
    Friend WithEvents c8 As System.Windows.Forms.Label
    Friend WithEvents c24 As System.Windows.Forms.Label
    Friend WithEvents cb23 As System.Windows.Forms.TextBox
    Friend WithEvents c11 As System.Windows.Forms.Label
    Friend WithEvents cb24 As System.Windows.Forms.TextBox
    Friend WithEvents c12 As System.Windows.Forms.Label
    Friend WithEvents cb56 As System.Windows.Forms.TextBox
    Friend WithEvents c19 As System.Windows.Forms.Label
    Friend WithEvents cb55 As System.Windows.Forms.TextBox
    Friend WithEvents c21 As System.Windows.Forms.Label
    Friend WithEvents cb40x As System.Windows.Forms.TextBox
    Friend WithEvents c13 As System.Windows.Forms.Label
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents c15 As System.Windows.Forms.Label
    Friend WithEvents c16 As System.Windows.Forms.Label
    Friend WithEvents cb72 As System.Windows.Forms.TextBox
    Friend WithEvents c22 As System.Windows.Forms.Label
    Friend WithEvents cb45 As System.Windows.Forms.TextBox
    Friend WithEvents cb26 As System.Windows.Forms.TextBox
    Friend WithEvents cb27 As System.Windows.Forms.TextBox
    Friend WithEvents c14 As System.Windows.Forms.Label
    Friend WithEvents cb28 As System.Windows.Forms.TextBox
    Friend WithEvents cb25 As System.Windows.Forms.TextBox
    Friend WithEvents c20 As System.Windows.Forms.Label
    Friend WithEvents cb54 As System.Windows.Forms.TextBox
    Friend WithEvents c18 As System.Windows.Forms.Label
    Friend WithEvents cb71 As System.Windows.Forms.TextBox
    Friend WithEvents c17 As System.Windows.Forms.Label
    Friend WithEvents cb9 As System.Windows.Forms.TextBox
    Friend WithEvents c7 As System.Windows.Forms.Label
    Friend WithEvents cb8x As System.Windows.Forms.TextBox
    Friend WithEvents c6 As System.Windows.Forms.Label
    Friend WithEvents cb8 As System.Windows.Forms.TextBox
    Friend WithEvents c5 As System.Windows.Forms.Label
    Friend WithEvents cb7 As System.Windows.Forms.TextBox
    Friend WithEvents c4 As System.Windows.Forms.Label
    Friend WithEvents cb6 As System.Windows.Forms.TextBox
    Friend WithEvents c3 As System.Windows.Forms.Label
    Friend WithEvents cb5 As System.Windows.Forms.TextBox
    Friend WithEvents c2 As System.Windows.Forms.Label
    Friend WithEvents cb4 As System.Windows.Forms.TextBox
    Friend WithEvents c1 As System.Windows.Forms.Label
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents xp4 As System.Windows.Forms.TextBox
    Friend WithEvents c29 As System.Windows.Forms.Label
    Friend WithEvents xp3 As System.Windows.Forms.TextBox
    Friend WithEvents c28 As System.Windows.Forms.Label
    Friend WithEvents itr As System.Windows.Forms.TextBox
    Friend WithEvents c10 As System.Windows.Forms.Label
    Friend WithEvents bva As System.Windows.Forms.TextBox
    Friend WithEvents c9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb76 As System.Windows.Forms.TextBox
    Friend WithEvents c27 As System.Windows.Forms.Label
    Friend WithEvents cb75 As System.Windows.Forms.TextBox
    Friend WithEvents c26 As System.Windows.Forms.Label
    Friend WithEvents cb74 As System.Windows.Forms.TextBox
    Friend WithEvents c25 As System.Windows.Forms.Label
End Class
