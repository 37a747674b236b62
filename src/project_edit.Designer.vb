<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class project_edit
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
        Me.gb1 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.cb66 = New System.Windows.Forms.TextBox
        Me.m12 = New System.Windows.Forms.Label
        Me.b13 = New System.Windows.Forms.Button
        Me.p2qr = New System.Windows.Forms.TextBox
        Me.m27 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.p2ra = New System.Windows.Forms.TextBox
        Me.m26 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.p2cf = New System.Windows.Forms.TextBox
        Me.m25 = New System.Windows.Forms.Label
        Me.Button14 = New System.Windows.Forms.Button
        Me.p2pl = New System.Windows.Forms.TextBox
        Me.m24 = New System.Windows.Forms.Label
        Me.Button15 = New System.Windows.Forms.Button
        Me.p2bs = New System.Windows.Forms.TextBox
        Me.m23 = New System.Windows.Forms.Label
        Me.Button10 = New System.Windows.Forms.Button
        Me.p1qr = New System.Windows.Forms.TextBox
        Me.m22 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.p1ra = New System.Windows.Forms.TextBox
        Me.m21 = New System.Windows.Forms.Label
        Me.Button8 = New System.Windows.Forms.Button
        Me.p1cf = New System.Windows.Forms.TextBox
        Me.m20 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.p1pl = New System.Windows.Forms.TextBox
        Me.m19 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.qr = New System.Windows.Forms.TextBox
        Me.m17 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.ra = New System.Windows.Forms.TextBox
        Me.m16 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.cf = New System.Windows.Forms.TextBox
        Me.m15 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.pl = New System.Windows.Forms.TextBox
        Me.m14 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.p1bs = New System.Windows.Forms.TextBox
        Me.m18 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.bs = New System.Windows.Forms.TextBox
        Me.m13 = New System.Windows.Forms.Label
        Me.cb65 = New System.Windows.Forms.TextBox
        Me.m11 = New System.Windows.Forms.Label
        Me.cb29 = New System.Windows.Forms.TextBox
        Me.m10 = New System.Windows.Forms.Label
        Me.cb61 = New System.Windows.Forms.TextBox
        Me.m4 = New System.Windows.Forms.Label
        Me.m8x = New System.Windows.Forms.Label
        Me.m8 = New System.Windows.Forms.Label
        Me.cb11 = New System.Windows.Forms.TextBox
        Me.m7x = New System.Windows.Forms.Label
        Me.m6 = New System.Windows.Forms.Label
        Me.m6x = New System.Windows.Forms.Label
        Me.m5x = New System.Windows.Forms.Label
        Me.cb3 = New System.Windows.Forms.TextBox
        Me.m7 = New System.Windows.Forms.Label
        Me.cb2 = New System.Windows.Forms.TextBox
        Me.OK = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.fdate = New System.Windows.Forms.Label
        Me.fname = New System.Windows.Forms.Label
        Me.m1 = New System.Windows.Forms.Label
        Me.m2 = New System.Windows.Forms.Label
        Me.cbz = New System.Windows.Forms.TextBox
        Me.m3 = New System.Windows.Forms.Label
        Me.cb1 = New System.Windows.Forms.TextBox
        Me.m9 = New System.Windows.Forms.Label
        Me.cby = New System.Windows.Forms.TextBox
        Me.m5 = New System.Windows.Forms.Label
        Me.cbx = New System.Windows.Forms.TextBox
        Me.cbw = New System.Windows.Forms.TextBox
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.gb1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb1
        '
        Me.gb1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.gb1.Controls.Add(Me.Label6)
        Me.gb1.Controls.Add(Me.Label5)
        Me.gb1.Controls.Add(Me.Label4)
        Me.gb1.Controls.Add(Me.Label3)
        Me.gb1.Controls.Add(Me.Label2)
        Me.gb1.Controls.Add(Me.Label1)
        Me.gb1.Controls.Add(Me.Button16)
        Me.gb1.Controls.Add(Me.Button11)
        Me.gb1.Controls.Add(Me.cb66)
        Me.gb1.Controls.Add(Me.m12)
        Me.gb1.Controls.Add(Me.b13)
        Me.gb1.Controls.Add(Me.p2qr)
        Me.gb1.Controls.Add(Me.m27)
        Me.gb1.Controls.Add(Me.Button12)
        Me.gb1.Controls.Add(Me.p2ra)
        Me.gb1.Controls.Add(Me.m26)
        Me.gb1.Controls.Add(Me.Button13)
        Me.gb1.Controls.Add(Me.p2cf)
        Me.gb1.Controls.Add(Me.m25)
        Me.gb1.Controls.Add(Me.Button14)
        Me.gb1.Controls.Add(Me.p2pl)
        Me.gb1.Controls.Add(Me.m24)
        Me.gb1.Controls.Add(Me.Button15)
        Me.gb1.Controls.Add(Me.p2bs)
        Me.gb1.Controls.Add(Me.m23)
        Me.gb1.Controls.Add(Me.Button10)
        Me.gb1.Controls.Add(Me.p1qr)
        Me.gb1.Controls.Add(Me.m22)
        Me.gb1.Controls.Add(Me.Button9)
        Me.gb1.Controls.Add(Me.p1ra)
        Me.gb1.Controls.Add(Me.m21)
        Me.gb1.Controls.Add(Me.Button8)
        Me.gb1.Controls.Add(Me.p1cf)
        Me.gb1.Controls.Add(Me.m20)
        Me.gb1.Controls.Add(Me.Button7)
        Me.gb1.Controls.Add(Me.p1pl)
        Me.gb1.Controls.Add(Me.m19)
        Me.gb1.Controls.Add(Me.Button6)
        Me.gb1.Controls.Add(Me.qr)
        Me.gb1.Controls.Add(Me.m17)
        Me.gb1.Controls.Add(Me.Button5)
        Me.gb1.Controls.Add(Me.ra)
        Me.gb1.Controls.Add(Me.m16)
        Me.gb1.Controls.Add(Me.Button4)
        Me.gb1.Controls.Add(Me.cf)
        Me.gb1.Controls.Add(Me.m15)
        Me.gb1.Controls.Add(Me.Button3)
        Me.gb1.Controls.Add(Me.pl)
        Me.gb1.Controls.Add(Me.m14)
        Me.gb1.Controls.Add(Me.Button2)
        Me.gb1.Controls.Add(Me.p1bs)
        Me.gb1.Controls.Add(Me.m18)
        Me.gb1.Controls.Add(Me.Button1)
        Me.gb1.Controls.Add(Me.bs)
        Me.gb1.Controls.Add(Me.m13)
        Me.gb1.Controls.Add(Me.cb65)
        Me.gb1.Controls.Add(Me.m11)
        Me.gb1.Controls.Add(Me.cb29)
        Me.gb1.Controls.Add(Me.m10)
        Me.gb1.Controls.Add(Me.cb61)
        Me.gb1.Controls.Add(Me.m4)
        Me.gb1.Controls.Add(Me.m8x)
        Me.gb1.Controls.Add(Me.m8)
        Me.gb1.Controls.Add(Me.cb11)
        Me.gb1.Controls.Add(Me.m7x)
        Me.gb1.Controls.Add(Me.m6)
        Me.gb1.Controls.Add(Me.m6x)
        Me.gb1.Controls.Add(Me.m5x)
        Me.gb1.Controls.Add(Me.cb3)
        Me.gb1.Controls.Add(Me.m7)
        Me.gb1.Controls.Add(Me.cb2)
        Me.gb1.Controls.Add(Me.OK)
        Me.gb1.Controls.Add(Me.Label11)
        Me.gb1.Controls.Add(Me.fdate)
        Me.gb1.Controls.Add(Me.fname)
        Me.gb1.Controls.Add(Me.m1)
        Me.gb1.Controls.Add(Me.m2)
        Me.gb1.Controls.Add(Me.cbz)
        Me.gb1.Controls.Add(Me.m3)
        Me.gb1.Controls.Add(Me.cb1)
        Me.gb1.Controls.Add(Me.m9)
        Me.gb1.Controls.Add(Me.cby)
        Me.gb1.Controls.Add(Me.m5)
        Me.gb1.Controls.Add(Me.cbx)
        Me.gb1.Controls.Add(Me.cbw)
        Me.gb1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.gb1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gb1.ForeColor = System.Drawing.Color.Black
        Me.gb1.Location = New System.Drawing.Point(16, 12)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(780, 591)
        Me.gb1.TabIndex = 24
        Me.gb1.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(337, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 14)
        Me.Label6.TabIndex = 187
        Me.Label6.Text = "## Main Stock Files"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(338, 369)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 14)
        Me.Label5.TabIndex = 186
        Me.Label5.Text = "## Peer No. 2 Files"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(337, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 14)
        Me.Label4.TabIndex = 185
        Me.Label4.Text = "## Peer No. 1 Files"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(6, 570)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(232, 14)
        Me.Label3.TabIndex = 184
        Me.Label3.Text = "you will have to fill these parameters manually."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(7, 553)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(268, 14)
        Me.Label2.TabIndex = 183
        Me.Label2.Text = "on Page nos 3, 4 and 5  will be automatically filled else"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(7, 537)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(311, 14)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "## If you have correctly downloaded the files then, Parameters"
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(693, 557)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 31)
        Me.Button16.TabIndex = 30
        Me.Button16.Text = "HELP"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(545, 557)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(142, 31)
        Me.Button11.TabIndex = 29
        Me.Button11.Text = "GOTO NEXT PAGE"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'cb66
        '
        Me.cb66.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb66.Location = New System.Drawing.Point(231, 508)
        Me.cb66.Name = "cb66"
        Me.cb66.Size = New System.Drawing.Size(66, 20)
        Me.cb66.TabIndex = 12
        '
        'm12
        '
        Me.m12.AutoSize = True
        Me.m12.BackColor = System.Drawing.SystemColors.Control
        Me.m12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m12.Location = New System.Drawing.Point(7, 511)
        Me.m12.Name = "m12"
        Me.m12.Size = New System.Drawing.Size(209, 14)
        Me.m12.TabIndex = 181
        Me.m12.Text = "Return of Stock in Last one Year in %"
        '
        'b13
        '
        Me.b13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.b13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b13.Location = New System.Drawing.Point(699, 523)
        Me.b13.Name = "b13"
        Me.b13.Size = New System.Drawing.Size(65, 28)
        Me.b13.TabIndex = 27
        Me.b13.Text = "QR File 2"
        Me.b13.UseVisualStyleBackColor = False
        '
        'p2qr
        '
        Me.p2qr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p2qr.Location = New System.Drawing.Point(514, 527)
        Me.p2qr.Name = "p2qr"
        Me.p2qr.Size = New System.Drawing.Size(178, 20)
        Me.p2qr.TabIndex = 64
        '
        'm27
        '
        Me.m27.AutoSize = True
        Me.m27.BackColor = System.Drawing.SystemColors.Control
        Me.m27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m27.Location = New System.Drawing.Point(337, 530)
        Me.m27.Name = "m27"
        Me.m27.Size = New System.Drawing.Size(179, 14)
        Me.m27.TabIndex = 178
        Me.m27.Text = "Quarterly Result File of Peer # 2"
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(698, 488)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(65, 28)
        Me.Button12.TabIndex = 26
        Me.Button12.Text = "RA File 2"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'p2ra
        '
        Me.p2ra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p2ra.Location = New System.Drawing.Point(510, 492)
        Me.p2ra.Name = "p2ra"
        Me.p2ra.Size = New System.Drawing.Size(182, 20)
        Me.p2ra.TabIndex = 63
        '
        'm26
        '
        Me.m26.AutoSize = True
        Me.m26.BackColor = System.Drawing.SystemColors.Control
        Me.m26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m26.Location = New System.Drawing.Point(337, 495)
        Me.m26.Name = "m26"
        Me.m26.Size = New System.Drawing.Size(141, 14)
        Me.m26.TabIndex = 175
        Me.m26.Text = "Ratio Ana File of Peer # 2"
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(698, 453)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(65, 28)
        Me.Button13.TabIndex = 25
        Me.Button13.Text = "CF File 2"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'p2cf
        '
        Me.p2cf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p2cf.Location = New System.Drawing.Point(511, 457)
        Me.p2cf.Name = "p2cf"
        Me.p2cf.Size = New System.Drawing.Size(182, 20)
        Me.p2cf.TabIndex = 62
        '
        'm25
        '
        Me.m25.AutoSize = True
        Me.m25.BackColor = System.Drawing.SystemColors.Control
        Me.m25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m25.Location = New System.Drawing.Point(338, 460)
        Me.m25.Name = "m25"
        Me.m25.Size = New System.Drawing.Size(147, 14)
        Me.m25.TabIndex = 172
        Me.m25.Text = "Cash Flow File of Peer # 2"
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(698, 418)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(65, 28)
        Me.Button14.TabIndex = 24
        Me.Button14.Text = "PL File 2"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'p2pl
        '
        Me.p2pl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p2pl.Location = New System.Drawing.Point(511, 422)
        Me.p2pl.Name = "p2pl"
        Me.p2pl.Size = New System.Drawing.Size(182, 20)
        Me.p2pl.TabIndex = 61
        '
        'm24
        '
        Me.m24.AutoSize = True
        Me.m24.BackColor = System.Drawing.SystemColors.Control
        Me.m24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m24.Location = New System.Drawing.Point(338, 425)
        Me.m24.Name = "m24"
        Me.m24.Size = New System.Drawing.Size(130, 14)
        Me.m24.TabIndex = 169
        Me.m24.Text = "P and L File of Peer # 2"
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(698, 383)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(65, 28)
        Me.Button15.TabIndex = 23
        Me.Button15.Text = "BS File 2"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'p2bs
        '
        Me.p2bs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p2bs.Location = New System.Drawing.Point(510, 387)
        Me.p2bs.Name = "p2bs"
        Me.p2bs.Size = New System.Drawing.Size(182, 20)
        Me.p2bs.TabIndex = 60
        '
        'm23
        '
        Me.m23.AutoSize = True
        Me.m23.BackColor = System.Drawing.SystemColors.Control
        Me.m23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m23.Location = New System.Drawing.Point(338, 390)
        Me.m23.Name = "m23"
        Me.m23.Size = New System.Drawing.Size(167, 14)
        Me.m23.TabIndex = 166
        Me.m23.Text = "Balance Sheet File of Peer # 2"
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(699, 340)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(65, 28)
        Me.Button10.TabIndex = 22
        Me.Button10.Text = "QR File 1"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'p1qr
        '
        Me.p1qr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1qr.Location = New System.Drawing.Point(515, 344)
        Me.p1qr.Name = "p1qr"
        Me.p1qr.Size = New System.Drawing.Size(178, 20)
        Me.p1qr.TabIndex = 59
        '
        'm22
        '
        Me.m22.AutoSize = True
        Me.m22.BackColor = System.Drawing.SystemColors.Control
        Me.m22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m22.Location = New System.Drawing.Point(337, 347)
        Me.m22.Name = "m22"
        Me.m22.Size = New System.Drawing.Size(179, 14)
        Me.m22.TabIndex = 163
        Me.m22.Text = "Quarterly Result File of Peer # 1"
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(698, 305)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(65, 28)
        Me.Button9.TabIndex = 21
        Me.Button9.Text = "RA File 1"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'p1ra
        '
        Me.p1ra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1ra.Location = New System.Drawing.Point(510, 309)
        Me.p1ra.Name = "p1ra"
        Me.p1ra.Size = New System.Drawing.Size(182, 20)
        Me.p1ra.TabIndex = 58
        '
        'm21
        '
        Me.m21.AutoSize = True
        Me.m21.BackColor = System.Drawing.SystemColors.Control
        Me.m21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m21.Location = New System.Drawing.Point(337, 312)
        Me.m21.Name = "m21"
        Me.m21.Size = New System.Drawing.Size(141, 14)
        Me.m21.TabIndex = 160
        Me.m21.Text = "Ratio Ana File of Peer # 1"
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(698, 270)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(65, 28)
        Me.Button8.TabIndex = 20
        Me.Button8.Text = "CF File 1"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'p1cf
        '
        Me.p1cf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1cf.Location = New System.Drawing.Point(511, 274)
        Me.p1cf.Name = "p1cf"
        Me.p1cf.Size = New System.Drawing.Size(182, 20)
        Me.p1cf.TabIndex = 57
        '
        'm20
        '
        Me.m20.AutoSize = True
        Me.m20.BackColor = System.Drawing.SystemColors.Control
        Me.m20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m20.Location = New System.Drawing.Point(338, 277)
        Me.m20.Name = "m20"
        Me.m20.Size = New System.Drawing.Size(147, 14)
        Me.m20.TabIndex = 157
        Me.m20.Text = "Cash Flow File of Peer # 1"
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(698, 235)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(65, 28)
        Me.Button7.TabIndex = 19
        Me.Button7.Text = "PL File 1"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'p1pl
        '
        Me.p1pl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1pl.Location = New System.Drawing.Point(511, 239)
        Me.p1pl.Name = "p1pl"
        Me.p1pl.Size = New System.Drawing.Size(182, 20)
        Me.p1pl.TabIndex = 56
        '
        'm19
        '
        Me.m19.AutoSize = True
        Me.m19.BackColor = System.Drawing.SystemColors.Control
        Me.m19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m19.Location = New System.Drawing.Point(338, 242)
        Me.m19.Name = "m19"
        Me.m19.Size = New System.Drawing.Size(130, 14)
        Me.m19.TabIndex = 154
        Me.m19.Text = "P and L File of Peer # 1"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(710, 160)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(54, 28)
        Me.Button6.TabIndex = 17
        Me.Button6.Text = "QR File"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'qr
        '
        Me.qr.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.qr.Location = New System.Drawing.Point(449, 164)
        Me.qr.Name = "qr"
        Me.qr.Size = New System.Drawing.Size(244, 20)
        Me.qr.TabIndex = 54
        '
        'm17
        '
        Me.m17.AutoSize = True
        Me.m17.BackColor = System.Drawing.SystemColors.Control
        Me.m17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m17.Location = New System.Drawing.Point(337, 167)
        Me.m17.Name = "m17"
        Me.m17.Size = New System.Drawing.Size(118, 14)
        Me.m17.TabIndex = 151
        Me.m17.Text = "Quarterly Result File"
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(709, 125)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(54, 28)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "RA File"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'ra
        '
        Me.ra.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ra.Location = New System.Drawing.Point(449, 129)
        Me.ra.Name = "ra"
        Me.ra.Size = New System.Drawing.Size(244, 20)
        Me.ra.TabIndex = 53
        '
        'm16
        '
        Me.m16.AutoSize = True
        Me.m16.BackColor = System.Drawing.SystemColors.Control
        Me.m16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m16.Location = New System.Drawing.Point(338, 132)
        Me.m16.Name = "m16"
        Me.m16.Size = New System.Drawing.Size(80, 14)
        Me.m16.TabIndex = 148
        Me.m16.Text = "Ratio Ana File"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(709, 90)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(54, 28)
        Me.Button4.TabIndex = 15
        Me.Button4.Text = "CF File"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'cf
        '
        Me.cf.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cf.Location = New System.Drawing.Point(448, 94)
        Me.cf.Name = "cf"
        Me.cf.Size = New System.Drawing.Size(244, 20)
        Me.cf.TabIndex = 52
        '
        'm15
        '
        Me.m15.AutoSize = True
        Me.m15.BackColor = System.Drawing.SystemColors.Control
        Me.m15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m15.Location = New System.Drawing.Point(337, 97)
        Me.m15.Name = "m15"
        Me.m15.Size = New System.Drawing.Size(86, 14)
        Me.m15.TabIndex = 145
        Me.m15.Text = "Cash Flow File"
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(709, 55)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(54, 28)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "PL File"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'pl
        '
        Me.pl.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pl.Location = New System.Drawing.Point(448, 59)
        Me.pl.Name = "pl"
        Me.pl.Size = New System.Drawing.Size(244, 20)
        Me.pl.TabIndex = 51
        '
        'm14
        '
        Me.m14.AutoSize = True
        Me.m14.BackColor = System.Drawing.SystemColors.Control
        Me.m14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m14.Location = New System.Drawing.Point(338, 62)
        Me.m14.Name = "m14"
        Me.m14.Size = New System.Drawing.Size(69, 14)
        Me.m14.TabIndex = 142
        Me.m14.Text = "P and L File"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(698, 200)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 28)
        Me.Button2.TabIndex = 18
        Me.Button2.Text = "BS File 1"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'p1bs
        '
        Me.p1bs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1bs.Location = New System.Drawing.Point(510, 204)
        Me.p1bs.Name = "p1bs"
        Me.p1bs.Size = New System.Drawing.Size(182, 20)
        Me.p1bs.TabIndex = 55
        '
        'm18
        '
        Me.m18.AutoSize = True
        Me.m18.BackColor = System.Drawing.SystemColors.Control
        Me.m18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m18.Location = New System.Drawing.Point(338, 207)
        Me.m18.Name = "m18"
        Me.m18.Size = New System.Drawing.Size(167, 14)
        Me.m18.TabIndex = 139
        Me.m18.Text = "Balance Sheet File of Peer # 1"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(709, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(54, 28)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "BS File"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'bs
        '
        Me.bs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bs.Location = New System.Drawing.Point(448, 23)
        Me.bs.Name = "bs"
        Me.bs.Size = New System.Drawing.Size(244, 20)
        Me.bs.TabIndex = 50
        '
        'm13
        '
        Me.m13.AutoSize = True
        Me.m13.BackColor = System.Drawing.SystemColors.Control
        Me.m13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m13.Location = New System.Drawing.Point(337, 27)
        Me.m13.Name = "m13"
        Me.m13.Size = New System.Drawing.Size(106, 14)
        Me.m13.TabIndex = 136
        Me.m13.Text = "Balance Sheet File"
        '
        'cb65
        '
        Me.cb65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb65.Location = New System.Drawing.Point(241, 476)
        Me.cb65.Name = "cb65"
        Me.cb65.Size = New System.Drawing.Size(56, 20)
        Me.cb65.TabIndex = 11
        '
        'm11
        '
        Me.m11.AutoSize = True
        Me.m11.BackColor = System.Drawing.SystemColors.Control
        Me.m11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m11.Location = New System.Drawing.Point(7, 479)
        Me.m11.Name = "m11"
        Me.m11.Size = New System.Drawing.Size(228, 14)
        Me.m11.TabIndex = 134
        Me.m11.Text = "Return of Sensex / Nifty in Last One Year"
        '
        'cb29
        '
        Me.cb29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb29.Location = New System.Drawing.Point(230, 443)
        Me.cb29.Name = "cb29"
        Me.cb29.Size = New System.Drawing.Size(66, 20)
        Me.cb29.TabIndex = 10
        '
        'm10
        '
        Me.m10.AutoSize = True
        Me.m10.BackColor = System.Drawing.SystemColors.Control
        Me.m10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m10.Location = New System.Drawing.Point(6, 448)
        Me.m10.Name = "m10"
        Me.m10.Size = New System.Drawing.Size(176, 14)
        Me.m10.TabIndex = 132
        Me.m10.Text = "P / FCF (Price / Free Cash Flow)"
        '
        'cb61
        '
        Me.cb61.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb61.Location = New System.Drawing.Point(77, 205)
        Me.cb61.Name = "cb61"
        Me.cb61.Size = New System.Drawing.Size(220, 20)
        Me.cb61.TabIndex = 4
        '
        'm4
        '
        Me.m4.AutoSize = True
        Me.m4.BackColor = System.Drawing.SystemColors.Control
        Me.m4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m4.Location = New System.Drawing.Point(7, 208)
        Me.m4.Name = "m4"
        Me.m4.Size = New System.Drawing.Size(64, 14)
        Me.m4.TabIndex = 130
        Me.m4.Text = "Reference"
        '
        'm8x
        '
        Me.m8x.AutoSize = True
        Me.m8x.BackColor = System.Drawing.SystemColors.Control
        Me.m8x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m8x.ForeColor = System.Drawing.Color.Blue
        Me.m8x.Location = New System.Drawing.Point(7, 386)
        Me.m8x.Name = "m8x"
        Me.m8x.Size = New System.Drawing.Size(100, 14)
        Me.m8x.TabIndex = 129
        Me.m8x.Text = "Last 5 Years in %"
        '
        'm8
        '
        Me.m8.AutoSize = True
        Me.m8.BackColor = System.Drawing.SystemColors.Control
        Me.m8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m8.Location = New System.Drawing.Point(7, 372)
        Me.m8.Name = "m8"
        Me.m8.Size = New System.Drawing.Size(93, 14)
        Me.m8.TabIndex = 127
        Me.m8.Text = "Ave. Inflation Of"
        '
        'cb11
        '
        Me.cb11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb11.Location = New System.Drawing.Point(231, 366)
        Me.cb11.Name = "cb11"
        Me.cb11.Size = New System.Drawing.Size(66, 20)
        Me.cb11.TabIndex = 8
        '
        'm7x
        '
        Me.m7x.AutoSize = True
        Me.m7x.BackColor = System.Drawing.SystemColors.Control
        Me.m7x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m7x.ForeColor = System.Drawing.Color.Blue
        Me.m7x.Location = New System.Drawing.Point(7, 343)
        Me.m7x.Name = "m7x"
        Me.m7x.Size = New System.Drawing.Size(149, 14)
        Me.m7x.TabIndex = 107
        Me.m7x.Text = "(Beta) Compare to Market"
        '
        'm6
        '
        Me.m6.AutoSize = True
        Me.m6.BackColor = System.Drawing.SystemColors.Control
        Me.m6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m6.Location = New System.Drawing.Point(6, 290)
        Me.m6.Name = "m6"
        Me.m6.Size = New System.Drawing.Size(165, 14)
        Me.m6.TabIndex = 106
        Me.m6.Text = "CAGR Market (Sensex / Nifty)"
        '
        'm6x
        '
        Me.m6x.AutoSize = True
        Me.m6x.BackColor = System.Drawing.SystemColors.Control
        Me.m6x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m6x.ForeColor = System.Drawing.Color.Blue
        Me.m6x.Location = New System.Drawing.Point(6, 306)
        Me.m6x.Name = "m6x"
        Me.m6x.Size = New System.Drawing.Size(191, 14)
        Me.m6x.TabIndex = 105
        Me.m6x.Text = "Long Term Return in % (15 Years)"
        '
        'm5x
        '
        Me.m5x.AutoSize = True
        Me.m5x.BackColor = System.Drawing.SystemColors.Control
        Me.m5x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m5x.ForeColor = System.Drawing.Color.Blue
        Me.m5x.Location = New System.Drawing.Point(7, 259)
        Me.m5x.Name = "m5x"
        Me.m5x.Size = New System.Drawing.Size(181, 14)
        Me.m5x.TabIndex = 104
        Me.m5x.Text = "(GOI Bond / Post Office Monthly)"
        '
        'cb3
        '
        Me.cb3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb3.Location = New System.Drawing.Point(231, 326)
        Me.cb3.Name = "cb3"
        Me.cb3.Size = New System.Drawing.Size(66, 20)
        Me.cb3.TabIndex = 7
        '
        'm7
        '
        Me.m7.AutoSize = True
        Me.m7.BackColor = System.Drawing.SystemColors.Control
        Me.m7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m7.Location = New System.Drawing.Point(7, 329)
        Me.m7.Name = "m7"
        Me.m7.Size = New System.Drawing.Size(146, 14)
        Me.m7.TabIndex = 95
        Me.m7.Text = "Relative Risk of Company"
        '
        'cb2
        '
        Me.cb2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb2.Location = New System.Drawing.Point(231, 289)
        Me.cb2.Name = "cb2"
        Me.cb2.Size = New System.Drawing.Size(66, 20)
        Me.cb2.TabIndex = 6
        '
        'OK
        '
        Me.OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OK.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Location = New System.Drawing.Point(483, 557)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(56, 31)
        Me.OK.TabIndex = 28
        Me.OK.Text = "EXIT"
        Me.OK.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkRed
        Me.Label11.Location = New System.Drawing.Point(4, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(312, 25)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Edit Share Details : (Page 1 / 5)"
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
        'm1
        '
        Me.m1.AutoSize = True
        Me.m1.BackColor = System.Drawing.SystemColors.Control
        Me.m1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m1.Location = New System.Drawing.Point(6, 103)
        Me.m1.Name = "m1"
        Me.m1.Size = New System.Drawing.Size(99, 14)
        Me.m1.TabIndex = 0
        Me.m1.Text = "Stock / Company"
        '
        'm2
        '
        Me.m2.AutoSize = True
        Me.m2.BackColor = System.Drawing.SystemColors.Control
        Me.m2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m2.Location = New System.Drawing.Point(6, 135)
        Me.m2.Name = "m2"
        Me.m2.Size = New System.Drawing.Size(55, 14)
        Me.m2.TabIndex = 1
        Me.m2.Text = "Sticker #"
        '
        'cbz
        '
        Me.cbz.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbz.Location = New System.Drawing.Point(231, 243)
        Me.cbz.Name = "cbz"
        Me.cbz.Size = New System.Drawing.Size(66, 20)
        Me.cbz.TabIndex = 5
        '
        'm3
        '
        Me.m3.AutoSize = True
        Me.m3.BackColor = System.Drawing.SystemColors.Control
        Me.m3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m3.Location = New System.Drawing.Point(7, 172)
        Me.m3.Name = "m3"
        Me.m3.Size = New System.Drawing.Size(93, 14)
        Me.m3.TabIndex = 2
        Me.m3.Text = "Stock Exchange"
        '
        'cb1
        '
        Me.cb1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb1.Location = New System.Drawing.Point(231, 406)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(66, 20)
        Me.cb1.TabIndex = 9
        '
        'm9
        '
        Me.m9.AutoSize = True
        Me.m9.BackColor = System.Drawing.SystemColors.Control
        Me.m9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m9.Location = New System.Drawing.Point(7, 409)
        Me.m9.Name = "m9"
        Me.m9.Size = New System.Drawing.Size(148, 14)
        Me.m9.TabIndex = 3
        Me.m9.Text = "Close Market Price (CMP)"
        '
        'cby
        '
        Me.cby.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cby.Location = New System.Drawing.Point(195, 166)
        Me.cby.Name = "cby"
        Me.cby.Size = New System.Drawing.Size(101, 20)
        Me.cby.TabIndex = 3
        '
        'm5
        '
        Me.m5.AutoSize = True
        Me.m5.BackColor = System.Drawing.SystemColors.Control
        Me.m5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m5.Location = New System.Drawing.Point(7, 246)
        Me.m5.Name = "m5"
        Me.m5.Size = New System.Drawing.Size(165, 14)
        Me.m5.TabIndex = 4
        Me.m5.Text = "Risk Free Rate of Return in %"
        '
        'cbx
        '
        Me.cbx.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx.Location = New System.Drawing.Point(195, 132)
        Me.cbx.Name = "cbx"
        Me.cbx.Size = New System.Drawing.Size(101, 20)
        Me.cbx.TabIndex = 2
        '
        'cbw
        '
        Me.cbw.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbw.Location = New System.Drawing.Point(195, 100)
        Me.cbw.Name = "cbw"
        Me.cbw.Size = New System.Drawing.Size(101, 20)
        Me.cbw.TabIndex = 1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'project_edit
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
        Me.Name = "project_edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edit Project Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.gb1.ResumeLayout(False)
        Me.gb1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents m3 As System.Windows.Forms.Label
    Friend WithEvents m9 As System.Windows.Forms.Label
    Friend WithEvents m5 As System.Windows.Forms.Label
    Friend WithEvents cbw As System.Windows.Forms.TextBox
    Friend WithEvents cbx As System.Windows.Forms.TextBox
    Friend WithEvents cby As System.Windows.Forms.TextBox
    Friend WithEvents cb1 As System.Windows.Forms.TextBox
    Friend WithEvents cbz As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents m1 As System.Windows.Forms.Label
    Friend WithEvents m2 As System.Windows.Forms.Label
    Friend WithEvents fname As System.Windows.Forms.Label
    Friend WithEvents fdate As System.Windows.Forms.Label
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents cb3 As System.Windows.Forms.TextBox
    Friend WithEvents m7 As System.Windows.Forms.Label
    Friend WithEvents cb2 As System.Windows.Forms.TextBox
    Friend WithEvents m5x As System.Windows.Forms.Label
    Friend WithEvents m6 As System.Windows.Forms.Label
    Friend WithEvents m6x As System.Windows.Forms.Label
    Friend WithEvents m7x As System.Windows.Forms.Label
    Friend WithEvents m8x As System.Windows.Forms.Label
    Friend WithEvents m8 As System.Windows.Forms.Label
    Friend WithEvents cb11 As System.Windows.Forms.TextBox
    Friend WithEvents cb61 As System.Windows.Forms.TextBox
    Friend WithEvents m4 As System.Windows.Forms.Label
    Friend WithEvents cb29 As System.Windows.Forms.TextBox
    Friend WithEvents m10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bs As System.Windows.Forms.TextBox
    Friend WithEvents m13 As System.Windows.Forms.Label
    Friend WithEvents cb65 As System.Windows.Forms.TextBox
    Friend WithEvents m11 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents p1bs As System.Windows.Forms.TextBox
    Friend WithEvents m18 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents qr As System.Windows.Forms.TextBox
    Friend WithEvents m17 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ra As System.Windows.Forms.TextBox
    Friend WithEvents m16 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cf As System.Windows.Forms.TextBox
    Friend WithEvents m15 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents pl As System.Windows.Forms.TextBox
    Friend WithEvents m14 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents p1pl As System.Windows.Forms.TextBox
    Friend WithEvents m19 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents p1cf As System.Windows.Forms.TextBox
    Friend WithEvents m20 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents p1qr As System.Windows.Forms.TextBox
    Friend WithEvents m22 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents p1ra As System.Windows.Forms.TextBox
    Friend WithEvents m21 As System.Windows.Forms.Label
    Friend WithEvents b13 As System.Windows.Forms.Button
    Friend WithEvents p2qr As System.Windows.Forms.TextBox
    Friend WithEvents m27 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents p2ra As System.Windows.Forms.TextBox
    Friend WithEvents m26 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents p2cf As System.Windows.Forms.TextBox
    Friend WithEvents m25 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents p2pl As System.Windows.Forms.TextBox
    Friend WithEvents m24 As System.Windows.Forms.Label
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents p2bs As System.Windows.Forms.TextBox
    Friend WithEvents m23 As System.Windows.Forms.Label
    Friend WithEvents cb66 As System.Windows.Forms.TextBox
    Friend WithEvents m12 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
