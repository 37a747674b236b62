<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class relative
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
        Me.lb1 = New System.Windows.Forms.Label()
        Me.cb1 = New System.Windows.Forms.TextBox()
        Me.lb2 = New System.Windows.Forms.Label()
        Me.cb6 = New System.Windows.Forms.TextBox()
        Me.lb3 = New System.Windows.Forms.Label()
        Me.bva = New System.Windows.Forms.TextBox()
        Me.lb4 = New System.Windows.Forms.Label()
        Me.cb13 = New System.Windows.Forms.TextBox()
        Me.lb5 = New System.Windows.Forms.Label()
        Me.cb10 = New System.Windows.Forms.TextBox()
        Me.lb6 = New System.Windows.Forms.Label()
        Me.cb21 = New System.Windows.Forms.TextBox()
        Me.lb7 = New System.Windows.Forms.Label()
        Me.cb8 = New System.Windows.Forms.TextBox()
        Me.lb8 = New System.Windows.Forms.Label()
        Me.cb7 = New System.Windows.Forms.TextBox()
        Me.lb9 = New System.Windows.Forms.Label()
        Me.cb23 = New System.Windows.Forms.TextBox()
        Me.lb10 = New System.Windows.Forms.Label()
        Me.cb25 = New System.Windows.Forms.TextBox()
        Me.lb11 = New System.Windows.Forms.Label()
        Me.cb27 = New System.Windows.Forms.TextBox()
        Me.lb12 = New System.Windows.Forms.Label()
        Me.cb45 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.Location = New System.Drawing.Point(3, 9)
        Me.lb1.Name = "lb1"
        Me.lb1.Text = "Current Market Price (CMP)"
        '
        'cb1
        '
        Me.cb1.Location = New System.Drawing.Point(435, 6)
        Me.cb1.Name = "cb1"
        Me.cb1.ReadOnly = True
        Me.cb1.Size = New System.Drawing.Size(119, 21)
        Me.cb1.TabIndex = 2
        '
        'lb2
        '
        Me.lb2.AutoSize = True
        Me.lb2.Location = New System.Drawing.Point(3, 39)
        Me.lb2.Name = "lb2"
        Me.lb2.Text = "Trailing 12 Months EPS"
        '
        'cb6
        '
        Me.cb6.Location = New System.Drawing.Point(435, 36)
        Me.cb6.Name = "cb6"
        Me.cb6.ReadOnly = True
        Me.cb6.Size = New System.Drawing.Size(119, 21)
        Me.cb6.TabIndex = 4
        '
        'lb3
        '
        Me.lb3.AutoSize = True
        Me.lb3.Location = New System.Drawing.Point(3, 69)
        Me.lb3.Name = "lb3"
        Me.lb3.Text = "Book Value per Share"
        '
        'bva
        '
        Me.bva.Location = New System.Drawing.Point(435, 66)
        Me.bva.Name = "bva"
        Me.bva.ReadOnly = True
        Me.bva.Size = New System.Drawing.Size(119, 21)
        Me.bva.TabIndex = 6
        '
        'lb4
        '
        Me.lb4.AutoSize = True
        Me.lb4.Location = New System.Drawing.Point(3, 99)
        Me.lb4.Name = "lb4"
        Me.lb4.Text = "Current Sales in Crores"
        '
        'cb13
        '
        Me.cb13.Location = New System.Drawing.Point(435, 96)
        Me.cb13.Name = "cb13"
        Me.cb13.ReadOnly = True
        Me.cb13.Size = New System.Drawing.Size(119, 21)
        Me.cb13.TabIndex = 8
        '
        'lb5
        '
        Me.lb5.AutoSize = True
        Me.lb5.Location = New System.Drawing.Point(3, 129)
        Me.lb5.Name = "lb5"
        Me.lb5.Text = "Nos. of Shares Outstanding in Crores"
        '
        'cb10
        '
        Me.cb10.Location = New System.Drawing.Point(435, 126)
        Me.cb10.Name = "cb10"
        Me.cb10.ReadOnly = True
        Me.cb10.Size = New System.Drawing.Size(119, 21)
        Me.cb10.TabIndex = 10
        '
        'lb6
        '
        Me.lb6.AutoSize = True
        Me.lb6.Location = New System.Drawing.Point(3, 159)
        Me.lb6.Name = "lb6"
        Me.lb6.Text = "Operating Margin (OPM) in %"
        '
        'cb21
        '
        Me.cb21.Location = New System.Drawing.Point(435, 156)
        Me.cb21.Name = "cb21"
        Me.cb21.ReadOnly = True
        Me.cb21.Size = New System.Drawing.Size(119, 21)
        Me.cb21.TabIndex = 12
        '
        'lb7
        '
        Me.lb7.AutoSize = True
        Me.lb7.Location = New System.Drawing.Point(3, 189)
        Me.lb7.Name = "lb7"
        Me.lb7.Text = "Total Long Term Debt Including Contingent Liabilities"
        '
        'cb8
        '
        Me.cb8.Location = New System.Drawing.Point(435, 186)
        Me.cb8.Name = "cb8"
        Me.cb8.ReadOnly = True
        Me.cb8.Size = New System.Drawing.Size(119, 21)
        Me.cb8.TabIndex = 14
        '
        'lb8
        '
        Me.lb8.AutoSize = True
        Me.lb8.Location = New System.Drawing.Point(3, 219)
        Me.lb8.Name = "lb8"
        Me.lb8.Text = "Total Available Cash in Crores"
        '
        'cb7
        '
        Me.cb7.Location = New System.Drawing.Point(435, 216)
        Me.cb7.Name = "cb7"
        Me.cb7.ReadOnly = True
        Me.cb7.Size = New System.Drawing.Size(119, 21)
        Me.cb7.TabIndex = 16
        '
        'lb9
        '
        Me.lb9.AutoSize = True
        Me.lb9.Location = New System.Drawing.Point(3, 249)
        Me.lb9.Name = "lb9"
        Me.lb9.Text = "P / E of Sector or Industry"
        '
        'cb23
        '
        Me.cb23.Location = New System.Drawing.Point(435, 246)
        Me.cb23.Name = "cb23"
        Me.cb23.ReadOnly = True
        Me.cb23.Size = New System.Drawing.Size(119, 21)
        Me.cb23.TabIndex = 18
        '
        'lb10
        '
        Me.lb10.AutoSize = True
        Me.lb10.Location = New System.Drawing.Point(3, 279)
        Me.lb10.Name = "lb10"
        Me.lb10.Text = "P / BV of Sector"
        '
        'cb25
        '
        Me.cb25.Location = New System.Drawing.Point(435, 276)
        Me.cb25.Name = "cb25"
        Me.cb25.ReadOnly = True
        Me.cb25.Size = New System.Drawing.Size(119, 21)
        Me.cb25.TabIndex = 20
        '
        'lb11
        '
        Me.lb11.AutoSize = True
        Me.lb11.Location = New System.Drawing.Point(3, 309)
        Me.lb11.Name = "lb11"
        Me.lb11.Text = "Mkt Cap. / Sales of Sector"
        '
        'cb27
        '
        Me.cb27.Location = New System.Drawing.Point(435, 306)
        Me.cb27.Name = "cb27"
        Me.cb27.ReadOnly = True
        Me.cb27.Size = New System.Drawing.Size(119, 21)
        Me.cb27.TabIndex = 22
        '
        'lb12
        '
        Me.lb12.AutoSize = True
        Me.lb12.Location = New System.Drawing.Point(3, 339)
        Me.lb12.Name = "lb12"
        Me.lb12.Text = "EV / EBITDA of Sector"
        '
        'cb45
        '
        Me.cb45.Location = New System.Drawing.Point(435, 336)
        Me.cb45.Name = "cb45"
        Me.cb45.ReadOnly = True
        Me.cb45.Size = New System.Drawing.Size(119, 21)
        Me.cb45.TabIndex = 24
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(367, 376)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 35)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "EXIT"
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(121, 376)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(167, 35)
        Me.Button2.TabIndex = 25
        Me.Button2.Text = "SHARE PRICE"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Blue
        Me.TextBox1.Location = New System.Drawing.Point(50, 51)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(705, 33)
        Me.TextBox1.TabIndex = 86
        Me.TextBox1.Text = "RELATIVE SHARE PRICE VALUATION"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lb1)
        Me.Panel1.Controls.Add(Me.cb1)
        Me.Panel1.Controls.Add(Me.lb2)
        Me.Panel1.Controls.Add(Me.cb6)
        Me.Panel1.Controls.Add(Me.lb3)
        Me.Panel1.Controls.Add(Me.bva)
        Me.Panel1.Controls.Add(Me.lb4)
        Me.Panel1.Controls.Add(Me.cb13)
        Me.Panel1.Controls.Add(Me.lb5)
        Me.Panel1.Controls.Add(Me.cb10)
        Me.Panel1.Controls.Add(Me.lb6)
        Me.Panel1.Controls.Add(Me.cb21)
        Me.Panel1.Controls.Add(Me.lb7)
        Me.Panel1.Controls.Add(Me.cb8)
        Me.Panel1.Controls.Add(Me.lb8)
        Me.Panel1.Controls.Add(Me.cb7)
        Me.Panel1.Controls.Add(Me.lb9)
        Me.Panel1.Controls.Add(Me.cb23)
        Me.Panel1.Controls.Add(Me.lb10)
        Me.Panel1.Controls.Add(Me.cb25)
        Me.Panel1.Controls.Add(Me.lb11)
        Me.Panel1.Controls.Add(Me.cb27)
        Me.Panel1.Controls.Add(Me.lb12)
        Me.Panel1.Controls.Add(Me.cb45)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Location = New System.Drawing.Point(121, 100)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(563, 426)
        '
        'relative
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "relative"
        Me.Text = "Valuation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents cb1 As System.Windows.Forms.TextBox
    Friend WithEvents lb2 As System.Windows.Forms.Label
    Friend WithEvents cb6 As System.Windows.Forms.TextBox
    Friend WithEvents lb3 As System.Windows.Forms.Label
    Friend WithEvents bva As System.Windows.Forms.TextBox
    Friend WithEvents lb4 As System.Windows.Forms.Label
    Friend WithEvents cb13 As System.Windows.Forms.TextBox
    Friend WithEvents lb5 As System.Windows.Forms.Label
    Friend WithEvents cb10 As System.Windows.Forms.TextBox
    Friend WithEvents lb6 As System.Windows.Forms.Label
    Friend WithEvents cb21 As System.Windows.Forms.TextBox
    Friend WithEvents lb7 As System.Windows.Forms.Label
    Friend WithEvents cb8 As System.Windows.Forms.TextBox
    Friend WithEvents lb8 As System.Windows.Forms.Label
    Friend WithEvents cb7 As System.Windows.Forms.TextBox
    Friend WithEvents lb9 As System.Windows.Forms.Label
    Friend WithEvents cb23 As System.Windows.Forms.TextBox
    Friend WithEvents lb10 As System.Windows.Forms.Label
    Friend WithEvents cb25 As System.Windows.Forms.TextBox
    Friend WithEvents lb11 As System.Windows.Forms.Label
    Friend WithEvents cb27 As System.Windows.Forms.TextBox
    Friend WithEvents lb12 As System.Windows.Forms.Label
    Friend WithEvents cb45 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
