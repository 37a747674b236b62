<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class technicals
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.t2 = New System.Windows.Forms.ComboBox
        Me.n13 = New System.Windows.Forms.Label
        Me.t4 = New System.Windows.Forms.ComboBox
        Me.n15 = New System.Windows.Forms.Label
        Me.t3 = New System.Windows.Forms.ComboBox
        Me.n14 = New System.Windows.Forms.Label
        Me.t1 = New System.Windows.Forms.ComboBox
        Me.n12 = New System.Windows.Forms.Label
        Me.t9 = New System.Windows.Forms.TextBox
        Me.n20 = New System.Windows.Forms.Label
        Me.t7 = New System.Windows.Forms.TextBox
        Me.n18 = New System.Windows.Forms.Label
        Me.t6 = New System.Windows.Forms.TextBox
        Me.n17 = New System.Windows.Forms.Label
        Me.t5 = New System.Windows.Forms.TextBox
        Me.n16 = New System.Windows.Forms.Label
        Me.t8 = New System.Windows.Forms.TextBox
        Me.n19 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.t2)
        Me.Panel1.Controls.Add(Me.n13)
        Me.Panel1.Controls.Add(Me.t4)
        Me.Panel1.Controls.Add(Me.n15)
        Me.Panel1.Controls.Add(Me.t3)
        Me.Panel1.Controls.Add(Me.n14)
        Me.Panel1.Controls.Add(Me.t1)
        Me.Panel1.Controls.Add(Me.n12)
        Me.Panel1.Controls.Add(Me.t9)
        Me.Panel1.Controls.Add(Me.n20)
        Me.Panel1.Controls.Add(Me.t7)
        Me.Panel1.Controls.Add(Me.n18)
        Me.Panel1.Controls.Add(Me.t6)
        Me.Panel1.Controls.Add(Me.n17)
        Me.Panel1.Controls.Add(Me.t5)
        Me.Panel1.Controls.Add(Me.n16)
        Me.Panel1.Controls.Add(Me.t8)
        Me.Panel1.Controls.Add(Me.n19)
        Me.Panel1.Location = New System.Drawing.Point(129, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(555, 467)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label1.Location = New System.Drawing.Point(100, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 19)
        Me.Label1.TabIndex = 211
        Me.Label1.Text = "TECHNICAL EVALUATION OF STOCK PRICE"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(344, 413)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 35)
        Me.Button1.TabIndex = 11
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(104, 413)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(156, 35)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "TECHNICAL"
        Me.Button2.UseVisualStyleBackColor = True
        '
        't2
        '
        Me.t2.Enabled = False
        Me.t2.FormattingEnabled = True
        Me.t2.Items.AddRange(New Object() {"Up", "Down", "Trading Zone"})
        Me.t2.Location = New System.Drawing.Point(343, 117)
        Me.t2.Name = "t2"
        Me.t2.Size = New System.Drawing.Size(110, 21)
        Me.t2.TabIndex = 2
        Me.t2.Text = "Trading Zone"
        '
        'n13
        '
        Me.n13.AutoSize = True
        Me.n13.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n13.Location = New System.Drawing.Point(97, 120)
        Me.n13.Name = "n13"
        Me.n13.Size = New System.Drawing.Size(168, 14)
        Me.n13.TabIndex = 208
        Me.n13.Text = "Stock Sector / Industry Trend"
        '
        't4
        '
        Me.t4.Enabled = False
        Me.t4.FormattingEnabled = True
        Me.t4.Items.AddRange(New Object() {"Up", "Down", "Trading Zone"})
        Me.t4.Location = New System.Drawing.Point(343, 196)
        Me.t4.Name = "t4"
        Me.t4.Size = New System.Drawing.Size(110, 21)
        Me.t4.TabIndex = 4
        Me.t4.Text = "Up"
        '
        'n15
        '
        Me.n15.AutoSize = True
        Me.n15.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n15.Location = New System.Drawing.Point(97, 199)
        Me.n15.Name = "n15"
        Me.n15.Size = New System.Drawing.Size(74, 14)
        Me.n15.TabIndex = 207
        Me.n15.Text = "Stock Trend"
        '
        't3
        '
        Me.t3.Enabled = False
        Me.t3.FormattingEnabled = True
        Me.t3.Items.AddRange(New Object() {"Yes", "No"})
        Me.t3.Location = New System.Drawing.Point(387, 158)
        Me.t3.Name = "t3"
        Me.t3.Size = New System.Drawing.Size(66, 21)
        Me.t3.TabIndex = 3
        Me.t3.Text = "No"
        '
        'n14
        '
        Me.n14.AutoSize = True
        Me.n14.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n14.Location = New System.Drawing.Point(97, 161)
        Me.n14.Name = "n14"
        Me.n14.Size = New System.Drawing.Size(284, 14)
        Me.n14.TabIndex = 206
        Me.n14.Text = "Stock Outperforming Sensex / Nifty, Last 3 Months"
        '
        't1
        '
        Me.t1.Enabled = False
        Me.t1.FormattingEnabled = True
        Me.t1.Items.AddRange(New Object() {"Up", "Down", "Trading Zone"})
        Me.t1.Location = New System.Drawing.Point(343, 80)
        Me.t1.Name = "t1"
        Me.t1.Size = New System.Drawing.Size(110, 21)
        Me.t1.TabIndex = 1
        Me.t1.Text = "Up"
        '
        'n12
        '
        Me.n12.AutoSize = True
        Me.n12.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n12.Location = New System.Drawing.Point(98, 83)
        Me.n12.Name = "n12"
        Me.n12.Size = New System.Drawing.Size(117, 14)
        Me.n12.TabIndex = 205
        Me.n12.Text = "Sensex / Nifty Trend"
        '
        't9
        '
        Me.t9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t9.Location = New System.Drawing.Point(344, 371)
        Me.t9.Name = "t9"
        Me.t9.ReadOnly = True
        Me.t9.Size = New System.Drawing.Size(111, 20)
        Me.t9.TabIndex = 9
        '
        'n20
        '
        Me.n20.AutoSize = True
        Me.n20.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n20.Location = New System.Drawing.Point(98, 374)
        Me.n20.Name = "n20"
        Me.n20.Size = New System.Drawing.Size(192, 14)
        Me.n20.TabIndex = 204
        Me.n20.Text = "% Change in Price in Last 3 Month"
        '
        't7
        '
        Me.t7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t7.Location = New System.Drawing.Point(344, 300)
        Me.t7.Name = "t7"
        Me.t7.ReadOnly = True
        Me.t7.Size = New System.Drawing.Size(111, 20)
        Me.t7.TabIndex = 7
        '
        'n18
        '
        Me.n18.AutoSize = True
        Me.n18.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n18.Location = New System.Drawing.Point(98, 303)
        Me.n18.Name = "n18"
        Me.n18.Size = New System.Drawing.Size(188, 14)
        Me.n18.TabIndex = 203
        Me.n18.Text = "% Change in Price in Last 1 Week"
        '
        't6
        '
        Me.t6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t6.Location = New System.Drawing.Point(343, 265)
        Me.t6.Name = "t6"
        Me.t6.ReadOnly = True
        Me.t6.Size = New System.Drawing.Size(111, 20)
        Me.t6.TabIndex = 6
        '
        'n17
        '
        Me.n17.AutoSize = True
        Me.n17.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n17.Location = New System.Drawing.Point(97, 268)
        Me.n17.Name = "n17"
        Me.n17.Size = New System.Drawing.Size(187, 14)
        Me.n17.TabIndex = 202
        Me.n17.Text = "Average Volume of Last 1 Month"
        '
        't5
        '
        Me.t5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t5.Location = New System.Drawing.Point(343, 230)
        Me.t5.Name = "t5"
        Me.t5.ReadOnly = True
        Me.t5.Size = New System.Drawing.Size(110, 20)
        Me.t5.TabIndex = 5
        '
        'n16
        '
        Me.n16.AutoSize = True
        Me.n16.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n16.Location = New System.Drawing.Point(97, 233)
        Me.n16.Name = "n16"
        Me.n16.Size = New System.Drawing.Size(96, 14)
        Me.n16.TabIndex = 201
        Me.n16.Text = "Current Volume"
        '
        't8
        '
        Me.t8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t8.Location = New System.Drawing.Point(344, 336)
        Me.t8.Name = "t8"
        Me.t8.ReadOnly = True
        Me.t8.Size = New System.Drawing.Size(110, 20)
        Me.t8.TabIndex = 8
        '
        'n19
        '
        Me.n19.AutoSize = True
        Me.n19.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.n19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.n19.Location = New System.Drawing.Point(98, 339)
        Me.n19.Name = "n19"
        Me.n19.Size = New System.Drawing.Size(192, 14)
        Me.n19.TabIndex = 200
        Me.n19.Text = "% Change in Price in Last 1 Month"
        '
        'technicals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(812, 612)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "technicals"
        Me.Text = "technicals"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents t2 As System.Windows.Forms.ComboBox
    Friend WithEvents n13 As System.Windows.Forms.Label
    Friend WithEvents t4 As System.Windows.Forms.ComboBox
    Friend WithEvents n15 As System.Windows.Forms.Label
    Friend WithEvents t3 As System.Windows.Forms.ComboBox
    Friend WithEvents n14 As System.Windows.Forms.Label
    Friend WithEvents t1 As System.Windows.Forms.ComboBox
    Friend WithEvents n12 As System.Windows.Forms.Label
    Friend WithEvents t9 As System.Windows.Forms.TextBox
    Friend WithEvents n20 As System.Windows.Forms.Label
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents n18 As System.Windows.Forms.Label
    Friend WithEvents t6 As System.Windows.Forms.TextBox
    Friend WithEvents n17 As System.Windows.Forms.Label
    Friend WithEvents t5 As System.Windows.Forms.TextBox
    Friend WithEvents n16 As System.Windows.Forms.Label
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    Friend WithEvents n19 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
