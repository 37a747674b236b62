<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pe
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.bva = New System.Windows.Forms.TextBox()
        Me.c9 = New System.Windows.Forms.Label()
        Me.cb38 = New System.Windows.Forms.TextBox()
        Me.s19 = New System.Windows.Forms.Label()
        Me.cb37 = New System.Windows.Forms.TextBox()
        Me.s18 = New System.Windows.Forms.Label()
        Me.cb36 = New System.Windows.Forms.TextBox()
        Me.s17 = New System.Windows.Forms.Label()
        Me.cb39 = New System.Windows.Forms.TextBox()
        Me.s20 = New System.Windows.Forms.Label()
        Me.cb6 = New System.Windows.Forms.TextBox()
        Me.c3 = New System.Windows.Forms.Label()
        Me.lp4 = New System.Windows.Forms.TextBox()
        Me.n11 = New System.Windows.Forms.Label()
        Me.hp4 = New System.Windows.Forms.TextBox()
        Me.n10 = New System.Windows.Forms.Label()
        Me.hp1 = New System.Windows.Forms.TextBox()
        Me.n4 = New System.Windows.Forms.Label()
        Me.n8 = New System.Windows.Forms.Label()
        Me.hp3 = New System.Windows.Forms.TextBox()
        Me.n6 = New System.Windows.Forms.Label()
        Me.lp2 = New System.Windows.Forms.TextBox()
        Me.n7 = New System.Windows.Forms.Label()
        Me.hp2 = New System.Windows.Forms.TextBox()
        Me.n2 = New System.Windows.Forms.Label()
        Me.lp1 = New System.Windows.Forms.TextBox()
        Me.n3 = New System.Windows.Forms.Label()
        Me.lp3 = New System.Windows.Forms.TextBox()
        Me.n9 = New System.Windows.Forms.Label()
        Me.cb1y = New System.Windows.Forms.TextBox()
        Me.n5 = New System.Windows.Forms.Label()
        Me.cb1x = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.bva)
        Me.Panel1.Controls.Add(Me.c9)
        Me.Panel1.Controls.Add(Me.cb38)
        Me.Panel1.Controls.Add(Me.s19)
        Me.Panel1.Controls.Add(Me.cb37)
        Me.Panel1.Controls.Add(Me.s18)
        Me.Panel1.Controls.Add(Me.cb36)
        Me.Panel1.Controls.Add(Me.s17)
        Me.Panel1.Controls.Add(Me.cb39)
        Me.Panel1.Controls.Add(Me.s20)
        Me.Panel1.Controls.Add(Me.cb6)
        Me.Panel1.Controls.Add(Me.c3)
        Me.Panel1.Controls.Add(Me.lp4)
        Me.Panel1.Controls.Add(Me.n11)
        Me.Panel1.Controls.Add(Me.hp4)
        Me.Panel1.Controls.Add(Me.n10)
        Me.Panel1.Controls.Add(Me.hp1)
        Me.Panel1.Controls.Add(Me.n4)
        Me.Panel1.Controls.Add(Me.n8)
        Me.Panel1.Controls.Add(Me.hp3)
        Me.Panel1.Controls.Add(Me.n6)
        Me.Panel1.Controls.Add(Me.lp2)
        Me.Panel1.Controls.Add(Me.n7)
        Me.Panel1.Controls.Add(Me.hp2)
        Me.Panel1.Controls.Add(Me.n2)
        Me.Panel1.Controls.Add(Me.lp1)
        Me.Panel1.Controls.Add(Me.n3)
        Me.Panel1.Controls.Add(Me.lp3)
        Me.Panel1.Controls.Add(Me.n9)
        Me.Panel1.Controls.Add(Me.cb1y)
        Me.Panel1.Controls.Add(Me.n5)
        Me.Panel1.Controls.Add(Me.cb1x)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Location = New System.Drawing.Point(89, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(635, 408)
        Me.Panel1.TabIndex = 0
        '
        'bva
        '
        Me.bva.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bva.Location = New System.Drawing.Point(548, 239)
        Me.bva.Name = "bva"
        Me.bva.Size = New System.Drawing.Size(66, 20)
        Me.bva.TabIndex = 16
        '
        'c9
        '
        Me.c9.AutoSize = True
        Me.c9.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.c9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c9.Location = New System.Drawing.Point(348, 242)
        Me.c9.Name = "c9"
        Me.c9.Size = New System.Drawing.Size(126, 14)
        Me.c9.TabIndex = 243
        Me.c9.Text = "Book Value per Share"
        '
        'cb38
        '
        Me.cb38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb38.Location = New System.Drawing.Point(547, 171)
        Me.cb38.Name = "cb38"
        Me.cb38.Size = New System.Drawing.Size(68, 20)
        Me.cb38.TabIndex = 14
        '
        's19
        '
        Me.s19.AutoSize = True
        Me.s19.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.s19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s19.Location = New System.Drawing.Point(348, 174)
        Me.s19.Name = "s19"
        Me.s19.Size = New System.Drawing.Size(96, 14)
        Me.s19.TabIndex = 241
        Me.s19.Text = "EPS_4 Year Back"
        '
        'cb37
        '
        Me.cb37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb37.Location = New System.Drawing.Point(547, 137)
        Me.cb37.Name = "cb37"
        Me.cb37.Size = New System.Drawing.Size(66, 20)
        Me.cb37.TabIndex = 13
        '
        's18
        '
        Me.s18.AutoSize = True
        Me.s18.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.s18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s18.Location = New System.Drawing.Point(348, 140)
        Me.s18.Name = "s18"
        Me.s18.Size = New System.Drawing.Size(96, 14)
        Me.s18.TabIndex = 240
        Me.s18.Text = "EPS_3 Year Back"
        '
        'cb36
        '
        Me.cb36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb36.Location = New System.Drawing.Point(548, 101)
        Me.cb36.Name = "cb36"
        Me.cb36.Size = New System.Drawing.Size(67, 20)
        Me.cb36.TabIndex = 12
        '
        's17
        '
        Me.s17.AutoSize = True
        Me.s17.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.s17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s17.Location = New System.Drawing.Point(348, 104)
        Me.s17.Name = "s17"
        Me.s17.Size = New System.Drawing.Size(96, 14)
        Me.s17.TabIndex = 239
        Me.s17.Text = "EPS_2 Year Back"
        '
        'cb39
        '
        Me.cb39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb39.Location = New System.Drawing.Point(548, 205)
        Me.cb39.Name = "cb39"
        Me.cb39.Size = New System.Drawing.Size(67, 20)
        Me.cb39.TabIndex = 15
        '
        's20
        '
        Me.s20.AutoSize = True
        Me.s20.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.s20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s20.Location = New System.Drawing.Point(348, 208)
        Me.s20.Name = "s20"
        Me.s20.Size = New System.Drawing.Size(96, 14)
        Me.s20.TabIndex = 238
        Me.s20.Text = "EPS_5 Year Back"
        '
        'cb6
        '
        Me.cb6.BackColor = System.Drawing.Color.White
        Me.cb6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb6.Location = New System.Drawing.Point(548, 69)
        Me.cb6.Name = "cb6"
        Me.cb6.Size = New System.Drawing.Size(66, 20)
        Me.cb6.TabIndex = 11
        '
        'c3
        '
        Me.c3.AutoSize = True
        Me.c3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.c3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c3.Location = New System.Drawing.Point(348, 72)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(131, 14)
        Me.c3.TabIndex = 233
        Me.c3.Text = "Trailing 12 Months EPS"
        '
        'lp4
        '
        Me.lp4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lp4.Location = New System.Drawing.Point(240, 375)
        Me.lp4.Name = "lp4"
        Me.lp4.Size = New System.Drawing.Size(66, 20)
        Me.lp4.TabIndex = 10
        '
        'n11
        '
        Me.n11.AutoSize = True
        Me.n11.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n11.Location = New System.Drawing.Point(16, 378)
        Me.n11.Name = "n11"
        Me.n11.Size = New System.Drawing.Size(144, 14)
        Me.n11.TabIndex = 231
        Me.n11.Text = "Low Price Five Year Back"
        '
        'hp4
        '
        Me.hp4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hp4.Location = New System.Drawing.Point(241, 343)
        Me.hp4.Name = "hp4"
        Me.hp4.Size = New System.Drawing.Size(66, 20)
        Me.hp4.TabIndex = 9
        '
        'n10
        '
        Me.n10.AutoSize = True
        Me.n10.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10.Location = New System.Drawing.Point(17, 344)
        Me.n10.Name = "n10"
        Me.n10.Size = New System.Drawing.Size(144, 14)
        Me.n10.TabIndex = 230
        Me.n10.Text = "High Price Five Year Back"
        '
        'hp1
        '
        Me.hp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hp1.Location = New System.Drawing.Point(241, 137)
        Me.hp1.Name = "hp1"
        Me.hp1.Size = New System.Drawing.Size(66, 20)
        Me.hp1.TabIndex = 3
        '
        'n4
        '
        Me.n4.AutoSize = True
        Me.n4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n4.Location = New System.Drawing.Point(16, 140)
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(146, 14)
        Me.n4.TabIndex = 229
        Me.n4.Text = "High Price Two Year Back"
        '
        'n8
        '
        Me.n8.AutoSize = True
        Me.n8.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n8.Location = New System.Drawing.Point(17, 278)
        Me.n8.Name = "n8"
        Me.n8.Size = New System.Drawing.Size(147, 14)
        Me.n8.TabIndex = 228
        Me.n8.Text = "High Price Four Year Back"
        '
        'hp3
        '
        Me.hp3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hp3.Location = New System.Drawing.Point(242, 275)
        Me.hp3.Name = "hp3"
        Me.hp3.Size = New System.Drawing.Size(66, 20)
        Me.hp3.TabIndex = 7
        '
        'n6
        '
        Me.n6.AutoSize = True
        Me.n6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n6.Location = New System.Drawing.Point(16, 208)
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(155, 14)
        Me.n6.TabIndex = 227
        Me.n6.Text = "High Price Three Year Back"
        '
        'lp2
        '
        Me.lp2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lp2.Location = New System.Drawing.Point(241, 239)
        Me.lp2.Name = "lp2"
        Me.lp2.Size = New System.Drawing.Size(66, 20)
        Me.lp2.TabIndex = 6
        '
        'n7
        '
        Me.n7.AutoSize = True
        Me.n7.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n7.Location = New System.Drawing.Point(16, 242)
        Me.n7.Name = "n7"
        Me.n7.Size = New System.Drawing.Size(155, 14)
        Me.n7.TabIndex = 226
        Me.n7.Text = "Low Price Three Year Back"
        '
        'hp2
        '
        Me.hp2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.hp2.Location = New System.Drawing.Point(241, 205)
        Me.hp2.Name = "hp2"
        Me.hp2.Size = New System.Drawing.Size(66, 20)
        Me.hp2.TabIndex = 5
        '
        'n2
        '
        Me.n2.AutoSize = True
        Me.n2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n2.Location = New System.Drawing.Point(16, 72)
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(80, 14)
        Me.n2.TabIndex = 212
        Me.n2.Text = "52 Week High"
        '
        'lp1
        '
        Me.lp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lp1.Location = New System.Drawing.Point(241, 171)
        Me.lp1.Name = "lp1"
        Me.lp1.Size = New System.Drawing.Size(66, 20)
        Me.lp1.TabIndex = 4
        '
        'n3
        '
        Me.n3.AutoSize = True
        Me.n3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n3.Location = New System.Drawing.Point(17, 104)
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(80, 14)
        Me.n3.TabIndex = 213
        Me.n3.Text = "52 Week Low"
        '
        'lp3
        '
        Me.lp3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lp3.Location = New System.Drawing.Point(242, 309)
        Me.lp3.Name = "lp3"
        Me.lp3.Size = New System.Drawing.Size(66, 20)
        Me.lp3.TabIndex = 8
        '
        'n9
        '
        Me.n9.AutoSize = True
        Me.n9.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n9.Location = New System.Drawing.Point(16, 312)
        Me.n9.Name = "n9"
        Me.n9.Size = New System.Drawing.Size(147, 14)
        Me.n9.TabIndex = 216
        Me.n9.Text = "Low Price Four Year Back"
        '
        'cb1y
        '
        Me.cb1y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb1y.Location = New System.Drawing.Point(240, 103)
        Me.cb1y.Name = "cb1y"
        Me.cb1y.Size = New System.Drawing.Size(66, 20)
        Me.cb1y.TabIndex = 2
        '
        'n5
        '
        Me.n5.AutoSize = True
        Me.n5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n5.Location = New System.Drawing.Point(16, 174)
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(146, 14)
        Me.n5.TabIndex = 217
        Me.n5.Text = "Low Price Two Year Back"
        '
        'cb1x
        '
        Me.cb1x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb1x.Location = New System.Drawing.Point(240, 69)
        Me.cb1x.Name = "cb1x"
        Me.cb1x.Size = New System.Drawing.Size(66, 20)
        Me.cb1x.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label1.Location = New System.Drawing.Point(113, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(406, 19)
        Me.Label1.TabIndex = 211
        Me.Label1.Text = "STOCK VALUATION USING P / E AND BOOK VALUE"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(540, 297)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 35)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(351, 297)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(93, 35)
        Me.Button2.TabIndex = 17
        Me.Button2.Text = "VALUE"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'pe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(812, 612)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "pe"
        Me.Text = "Valuation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lp4 As System.Windows.Forms.TextBox
    Friend WithEvents n11 As System.Windows.Forms.Label
    Friend WithEvents hp4 As System.Windows.Forms.TextBox
    Friend WithEvents n10 As System.Windows.Forms.Label
    Friend WithEvents hp1 As System.Windows.Forms.TextBox
    Friend WithEvents n4 As System.Windows.Forms.Label
    Friend WithEvents n8 As System.Windows.Forms.Label
    Friend WithEvents hp3 As System.Windows.Forms.TextBox
    Friend WithEvents n6 As System.Windows.Forms.Label
    Friend WithEvents lp2 As System.Windows.Forms.TextBox
    Friend WithEvents n7 As System.Windows.Forms.Label
    Friend WithEvents hp2 As System.Windows.Forms.TextBox
    Friend WithEvents n2 As System.Windows.Forms.Label
    Friend WithEvents lp1 As System.Windows.Forms.TextBox
    Friend WithEvents n3 As System.Windows.Forms.Label
    Friend WithEvents lp3 As System.Windows.Forms.TextBox
    Friend WithEvents n9 As System.Windows.Forms.Label
    Friend WithEvents cb1y As System.Windows.Forms.TextBox
    Friend WithEvents n5 As System.Windows.Forms.Label
    Friend WithEvents cb1x As System.Windows.Forms.TextBox
    Friend WithEvents cb6 As System.Windows.Forms.TextBox
    Friend WithEvents c3 As System.Windows.Forms.Label
    Friend WithEvents cb38 As System.Windows.Forms.TextBox
    Friend WithEvents s19 As System.Windows.Forms.Label
    Friend WithEvents cb37 As System.Windows.Forms.TextBox
    Friend WithEvents s18 As System.Windows.Forms.Label
    Friend WithEvents cb36 As System.Windows.Forms.TextBox
    Friend WithEvents s17 As System.Windows.Forms.Label
    Friend WithEvents cb39 As System.Windows.Forms.TextBox
    Friend WithEvents s20 As System.Windows.Forms.Label
    Friend WithEvents bva As System.Windows.Forms.TextBox
    Friend WithEvents c9 As System.Windows.Forms.Label
End Class
