<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NPM_Sales_G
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cb55 = New System.Windows.Forms.TextBox
        Me.n14 = New System.Windows.Forms.Label
        Me.cb56 = New System.Windows.Forms.TextBox
        Me.n13 = New System.Windows.Forms.Label
        Me.cb1 = New System.Windows.Forms.TextBox
        Me.n16 = New System.Windows.Forms.Label
        Me.cb54 = New System.Windows.Forms.TextBox
        Me.n10 = New System.Windows.Forms.Label
        Me.cb6 = New System.Windows.Forms.TextBox
        Me.n15 = New System.Windows.Forms.Label
        Me.cb15y = New System.Windows.Forms.TextBox
        Me.n12 = New System.Windows.Forms.Label
        Me.cb13x = New System.Windows.Forms.TextBox
        Me.n8 = New System.Windows.Forms.Label
        Me.cb21y = New System.Windows.Forms.TextBox
        Me.n4 = New System.Windows.Forms.Label
        Me.n9 = New System.Windows.Forms.Label
        Me.cb24 = New System.Windows.Forms.TextBox
        Me.n6 = New System.Windows.Forms.Label
        Me.cb12 = New System.Windows.Forms.TextBox
        Me.n7 = New System.Windows.Forms.Label
        Me.cb6y = New System.Windows.Forms.TextBox
        Me.n2 = New System.Windows.Forms.Label
        Me.cb28 = New System.Windows.Forms.TextBox
        Me.n3 = New System.Windows.Forms.Label
        Me.cb15x = New System.Windows.Forms.TextBox
        Me.n11 = New System.Windows.Forms.Label
        Me.cb21x = New System.Windows.Forms.TextBox
        Me.n5 = New System.Windows.Forms.Label
        Me.cb20 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cb55)
        Me.Panel1.Controls.Add(Me.n14)
        Me.Panel1.Controls.Add(Me.cb56)
        Me.Panel1.Controls.Add(Me.n13)
        Me.Panel1.Controls.Add(Me.cb1)
        Me.Panel1.Controls.Add(Me.n16)
        Me.Panel1.Controls.Add(Me.cb54)
        Me.Panel1.Controls.Add(Me.n10)
        Me.Panel1.Controls.Add(Me.cb6)
        Me.Panel1.Controls.Add(Me.n15)
        Me.Panel1.Controls.Add(Me.cb15y)
        Me.Panel1.Controls.Add(Me.n12)
        Me.Panel1.Controls.Add(Me.cb13x)
        Me.Panel1.Controls.Add(Me.n8)
        Me.Panel1.Controls.Add(Me.cb21y)
        Me.Panel1.Controls.Add(Me.n4)
        Me.Panel1.Controls.Add(Me.n9)
        Me.Panel1.Controls.Add(Me.cb24)
        Me.Panel1.Controls.Add(Me.n6)
        Me.Panel1.Controls.Add(Me.cb12)
        Me.Panel1.Controls.Add(Me.n7)
        Me.Panel1.Controls.Add(Me.cb6y)
        Me.Panel1.Controls.Add(Me.n2)
        Me.Panel1.Controls.Add(Me.cb28)
        Me.Panel1.Controls.Add(Me.n3)
        Me.Panel1.Controls.Add(Me.cb15x)
        Me.Panel1.Controls.Add(Me.n11)
        Me.Panel1.Controls.Add(Me.cb21x)
        Me.Panel1.Controls.Add(Me.n5)
        Me.Panel1.Controls.Add(Me.cb20)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Location = New System.Drawing.Point(89, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(635, 408)
        Me.Panel1.TabIndex = 0
        '
        'cb55
        '
        Me.cb55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb55.Location = New System.Drawing.Point(548, 137)
        Me.cb55.Name = "cb55"
        Me.cb55.ReadOnly = True
        Me.cb55.Size = New System.Drawing.Size(66, 20)
        Me.cb55.TabIndex = 243
        '
        'n14
        '
        Me.n14.AutoSize = True
        Me.n14.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n14.Location = New System.Drawing.Point(348, 140)
        Me.n14.Name = "n14"
        Me.n14.Size = New System.Drawing.Size(159, 14)
        Me.n14.TabIndex = 244
        Me.n14.Text = "CAGR_Sales_Sector_5_Year"
        '
        'cb56
        '
        Me.cb56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb56.Location = New System.Drawing.Point(547, 101)
        Me.cb56.Name = "cb56"
        Me.cb56.ReadOnly = True
        Me.cb56.Size = New System.Drawing.Size(66, 20)
        Me.cb56.TabIndex = 241
        '
        'n13
        '
        Me.n13.AutoSize = True
        Me.n13.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n13.Location = New System.Drawing.Point(348, 104)
        Me.n13.Name = "n13"
        Me.n13.Size = New System.Drawing.Size(149, 14)
        Me.n13.TabIndex = 242
        Me.n13.Text = "CAGR_EPS_Sector_5_Year"
        '
        'cb1
        '
        Me.cb1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb1.Location = New System.Drawing.Point(547, 205)
        Me.cb1.Name = "cb1"
        Me.cb1.ReadOnly = True
        Me.cb1.Size = New System.Drawing.Size(66, 20)
        Me.cb1.TabIndex = 13
        '
        'n16
        '
        Me.n16.AutoSize = True
        Me.n16.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n16.Location = New System.Drawing.Point(348, 208)
        Me.n16.Name = "n16"
        Me.n16.Size = New System.Drawing.Size(32, 14)
        Me.n16.TabIndex = 240
        Me.n16.Text = "CMP"
        '
        'cb54
        '
        Me.cb54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb54.Location = New System.Drawing.Point(547, 69)
        Me.cb54.Name = "cb54"
        Me.cb54.ReadOnly = True
        Me.cb54.Size = New System.Drawing.Size(67, 20)
        Me.cb54.TabIndex = 12
        '
        'n10
        '
        Me.n10.AutoSize = True
        Me.n10.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n10.Location = New System.Drawing.Point(17, 346)
        Me.n10.Name = "n10"
        Me.n10.Size = New System.Drawing.Size(74, 14)
        Me.n10.TabIndex = 239
        Me.n10.Text = "Sales_G_Y/Y"
        '
        'cb6
        '
        Me.cb6.BackColor = System.Drawing.SystemColors.Control
        Me.cb6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb6.Location = New System.Drawing.Point(547, 171)
        Me.cb6.Name = "cb6"
        Me.cb6.ReadOnly = True
        Me.cb6.Size = New System.Drawing.Size(66, 20)
        Me.cb6.TabIndex = 11
        '
        'n15
        '
        Me.n15.AutoSize = True
        Me.n15.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n15.Location = New System.Drawing.Point(348, 174)
        Me.n15.Name = "n15"
        Me.n15.Size = New System.Drawing.Size(131, 14)
        Me.n15.TabIndex = 233
        Me.n15.Text = "Trailing 12 Months EPS"
        '
        'cb15y
        '
        Me.cb15y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb15y.Location = New System.Drawing.Point(240, 375)
        Me.cb15y.Name = "cb15y"
        Me.cb15y.ReadOnly = True
        Me.cb15y.Size = New System.Drawing.Size(66, 20)
        Me.cb15y.TabIndex = 10
        '
        'n12
        '
        Me.n12.AutoSize = True
        Me.n12.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n12.Location = New System.Drawing.Point(348, 72)
        Me.n12.Name = "n12"
        Me.n12.Size = New System.Drawing.Size(116, 14)
        Me.n12.TabIndex = 231
        Me.n12.Text = "Sales_G_Sector_Y/Y"
        '
        'cb13x
        '
        Me.cb13x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb13x.Location = New System.Drawing.Point(241, 343)
        Me.cb13x.Name = "cb13x"
        Me.cb13x.ReadOnly = True
        Me.cb13x.Size = New System.Drawing.Size(66, 20)
        Me.cb13x.TabIndex = 9
        '
        'n8
        '
        Me.n8.AutoSize = True
        Me.n8.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n8.Location = New System.Drawing.Point(17, 278)
        Me.n8.Name = "n8"
        Me.n8.Size = New System.Drawing.Size(106, 14)
        Me.n8.TabIndex = 230
        Me.n8.Text = "EPS_G_Sector_Y/Y"
        '
        'cb21y
        '
        Me.cb21y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb21y.Location = New System.Drawing.Point(241, 137)
        Me.cb21y.Name = "cb21y"
        Me.cb21y.ReadOnly = True
        Me.cb21y.Size = New System.Drawing.Size(66, 20)
        Me.cb21y.TabIndex = 3
        '
        'n4
        '
        Me.n4.AutoSize = True
        Me.n4.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n4.Location = New System.Drawing.Point(16, 140)
        Me.n4.Name = "n4"
        Me.n4.Size = New System.Drawing.Size(107, 14)
        Me.n4.TabIndex = 229
        Me.n4.Text = "NPM 2 Year's Back"
        '
        'n9
        '
        Me.n9.AutoSize = True
        Me.n9.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n9.Location = New System.Drawing.Point(17, 312)
        Me.n9.Name = "n9"
        Me.n9.Size = New System.Drawing.Size(76, 14)
        Me.n9.TabIndex = 228
        Me.n9.Text = "Sales_G_Q/Q"
        '
        'cb24
        '
        Me.cb24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb24.Location = New System.Drawing.Point(242, 275)
        Me.cb24.Name = "cb24"
        Me.cb24.ReadOnly = True
        Me.cb24.Size = New System.Drawing.Size(66, 20)
        Me.cb24.TabIndex = 7
        '
        'n6
        '
        Me.n6.AutoSize = True
        Me.n6.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n6.Location = New System.Drawing.Point(16, 208)
        Me.n6.Name = "n6"
        Me.n6.Size = New System.Drawing.Size(66, 14)
        Me.n6.TabIndex = 227
        Me.n6.Text = "EPS_G_Q/Q"
        '
        'cb12
        '
        Me.cb12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb12.Location = New System.Drawing.Point(241, 239)
        Me.cb12.Name = "cb12"
        Me.cb12.ReadOnly = True
        Me.cb12.Size = New System.Drawing.Size(66, 20)
        Me.cb12.TabIndex = 6
        '
        'n7
        '
        Me.n7.AutoSize = True
        Me.n7.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n7.Location = New System.Drawing.Point(16, 242)
        Me.n7.Name = "n7"
        Me.n7.Size = New System.Drawing.Size(107, 14)
        Me.n7.TabIndex = 226
        Me.n7.Text = "CAGR_EPS_5_Year"
        '
        'cb6y
        '
        Me.cb6y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb6y.Location = New System.Drawing.Point(241, 205)
        Me.cb6y.Name = "cb6y"
        Me.cb6y.ReadOnly = True
        Me.cb6y.Size = New System.Drawing.Size(66, 20)
        Me.cb6y.TabIndex = 5
        '
        'n2
        '
        Me.n2.AutoSize = True
        Me.n2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n2.Location = New System.Drawing.Point(16, 72)
        Me.n2.Name = "n2"
        Me.n2.Size = New System.Drawing.Size(56, 14)
        Me.n2.TabIndex = 212
        Me.n2.Text = "NPM in %"
        '
        'cb28
        '
        Me.cb28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb28.Location = New System.Drawing.Point(241, 171)
        Me.cb28.Name = "cb28"
        Me.cb28.ReadOnly = True
        Me.cb28.Size = New System.Drawing.Size(66, 20)
        Me.cb28.TabIndex = 4
        '
        'n3
        '
        Me.n3.AutoSize = True
        Me.n3.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n3.Location = New System.Drawing.Point(17, 104)
        Me.n3.Name = "n3"
        Me.n3.Size = New System.Drawing.Size(96, 14)
        Me.n3.TabIndex = 213
        Me.n3.Text = "Last Year's NPM"
        '
        'cb15x
        '
        Me.cb15x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb15x.Location = New System.Drawing.Point(242, 309)
        Me.cb15x.Name = "cb15x"
        Me.cb15x.ReadOnly = True
        Me.cb15x.Size = New System.Drawing.Size(66, 20)
        Me.cb15x.TabIndex = 8
        '
        'n11
        '
        Me.n11.AutoSize = True
        Me.n11.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n11.Location = New System.Drawing.Point(17, 378)
        Me.n11.Name = "n11"
        Me.n11.Size = New System.Drawing.Size(131, 14)
        Me.n11.TabIndex = 216
        Me.n11.Text = "CAGR_Sales_5_year_%"
        '
        'cb21x
        '
        Me.cb21x.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb21x.Location = New System.Drawing.Point(240, 103)
        Me.cb21x.Name = "cb21x"
        Me.cb21x.ReadOnly = True
        Me.cb21x.Size = New System.Drawing.Size(66, 20)
        Me.cb21x.TabIndex = 2
        '
        'n5
        '
        Me.n5.AutoSize = True
        Me.n5.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n5.Location = New System.Drawing.Point(16, 174)
        Me.n5.Name = "n5"
        Me.n5.Size = New System.Drawing.Size(73, 14)
        Me.n5.TabIndex = 217
        Me.n5.Text = "NPM_Sector"
        '
        'cb20
        '
        Me.cb20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb20.Location = New System.Drawing.Point(240, 69)
        Me.cb20.Name = "cb20"
        Me.cb20.ReadOnly = True
        Me.cb20.Size = New System.Drawing.Size(66, 20)
        Me.cb20.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkViolet
        Me.Label1.Location = New System.Drawing.Point(109, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(414, 19)
        Me.Label1.TabIndex = 211
        Me.Label1.Text = "STOCK VALUATION USING NPM AND SALES_G in %"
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
        'NPM_Sales_G
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(812, 612)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "NPM_Sales_G"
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
    Friend WithEvents cb15y As System.Windows.Forms.TextBox
    Friend WithEvents n12 As System.Windows.Forms.Label
    Friend WithEvents cb13x As System.Windows.Forms.TextBox
    Friend WithEvents n8 As System.Windows.Forms.Label
    Friend WithEvents cb21y As System.Windows.Forms.TextBox
    Friend WithEvents n4 As System.Windows.Forms.Label
    Friend WithEvents n9 As System.Windows.Forms.Label
    Friend WithEvents cb24 As System.Windows.Forms.TextBox
    Friend WithEvents n6 As System.Windows.Forms.Label
    Friend WithEvents cb12 As System.Windows.Forms.TextBox
    Friend WithEvents n7 As System.Windows.Forms.Label
    Friend WithEvents cb6y As System.Windows.Forms.TextBox
    Friend WithEvents n2 As System.Windows.Forms.Label
    Friend WithEvents cb28 As System.Windows.Forms.TextBox
    Friend WithEvents n3 As System.Windows.Forms.Label
    Friend WithEvents cb15x As System.Windows.Forms.TextBox
    Friend WithEvents n11 As System.Windows.Forms.Label
    Friend WithEvents cb21x As System.Windows.Forms.TextBox
    Friend WithEvents n5 As System.Windows.Forms.Label
    Friend WithEvents cb20 As System.Windows.Forms.TextBox
    Friend WithEvents cb6 As System.Windows.Forms.TextBox
    Friend WithEvents n15 As System.Windows.Forms.Label
    Friend WithEvents cb1 As System.Windows.Forms.TextBox
    Friend WithEvents n16 As System.Windows.Forms.Label
    Friend WithEvents cb54 As System.Windows.Forms.TextBox
    Friend WithEvents n10 As System.Windows.Forms.Label
    Friend WithEvents cb55 As System.Windows.Forms.TextBox
    Friend WithEvents n14 As System.Windows.Forms.Label
    Friend WithEvents cb56 As System.Windows.Forms.TextBox
    Friend WithEvents n13 As System.Windows.Forms.Label
End Class
