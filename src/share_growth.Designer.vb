<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class share_growth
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
        Me.lb2 = New System.Windows.Forms.Label()
        Me.lb4 = New System.Windows.Forms.Label()
        Me.lb3 = New System.Windows.Forms.Label()
        Me.lb7 = New System.Windows.Forms.Label()
        Me.lb5 = New System.Windows.Forms.Label()
        Me.lb8 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cb15 = New System.Windows.Forms.TextBox()
        Me.cb16 = New System.Windows.Forms.TextBox()
        Me.cb8 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.cb17 = New System.Windows.Forms.TextBox()
        Me.cb7 = New System.Windows.Forms.TextBox()
        Me.cb10 = New System.Windows.Forms.TextBox()
        Me.lb10 = New System.Windows.Forms.Label()
        Me.cb14 = New System.Windows.Forms.TextBox()
        Me.cb13 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.Location = New System.Drawing.Point(3, 15)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(95, 13)
        Me.lb1.TabIndex = 1
        Me.lb1.Text = "Current Sales"
        '
        'lb2
        '
        Me.lb2.AutoSize = True
        Me.lb2.Location = New System.Drawing.Point(3, 47)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(327, 13)
        Me.lb2.TabIndex = 2
        Me.lb2.Text = "Expected Sales Growth in % in Next 5 Years in %"
        '
        'lb4
        '
        Me.lb4.AutoSize = True
        Me.lb4.Location = New System.Drawing.Point(3, 112)
        Me.lb4.Name = "lb4"
        Me.lb4.Size = New System.Drawing.Size(384, 13)
        Me.lb4.TabIndex = 4
        Me.lb4.Text = "Average EV / Sales of Matured Companies in Same Sector"
        '
        'lb3
        '
        Me.lb3.AutoSize = True
        Me.lb3.Location = New System.Drawing.Point(3, 78)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(279, 13)
        Me.lb3.TabIndex = 3
        Me.lb3.Text = "Expected Sales Growth in % after 5 Years"
        '
        'lb7
        '
        Me.lb7.AutoSize = True
        Me.lb7.Location = New System.Drawing.Point(2, 179)
        Me.lb7.Name = "lb7"
        Me.lb7.Size = New System.Drawing.Size(336, 13)
        Me.lb7.TabIndex = 8
        Me.lb7.Text = "Total Available Cash Including Bank Balance / FDs"
        '
        'lb5
        '
        Me.lb5.AutoSize = True
        Me.lb5.Location = New System.Drawing.Point(4, 146)
        Me.lb5.Name = "lb5"
        Me.lb5.Size = New System.Drawing.Size(273, 13)
        Me.lb5.TabIndex = 5
        Me.lb5.Text = "Survival Factor (Expectancy of Survival)"
        '
        'lb8
        '
        Me.lb8.AutoSize = True
        Me.lb8.Location = New System.Drawing.Point(4, 216)
        Me.lb8.Name = "lb8"
        Me.lb8.Size = New System.Drawing.Size(353, 13)
        Me.lb8.TabIndex = 9
        Me.lb8.Text = "Total Long Term Debt Including Contingent Liabilities"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(415, 281)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 33)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(69, 277)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(175, 41)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "SHARE PRICE"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cb15
        '
        Me.cb15.Location = New System.Drawing.Point(434, 75)
        Me.cb15.Name = "cb15"
        Me.cb15.ReadOnly = True
        Me.cb15.Size = New System.Drawing.Size(60, 21)
        Me.cb15.TabIndex = 3
        '
        'cb16
        '
        Me.cb16.Location = New System.Drawing.Point(434, 109)
        Me.cb16.Name = "cb16"
        Me.cb16.ReadOnly = True
        Me.cb16.Size = New System.Drawing.Size(60, 21)
        Me.cb16.TabIndex = 4
        '
        'cb8
        '
        Me.cb8.Location = New System.Drawing.Point(435, 213)
        Me.cb8.Name = "cb8"
        Me.cb8.ReadOnly = True
        Me.cb8.Size = New System.Drawing.Size(119, 21)
        Me.cb8.TabIndex = 8
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Blue
        Me.TextBox1.Location = New System.Drawing.Point(86, 25)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(632, 33)
        Me.TextBox1.TabIndex = 86
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "INTRINSIC SHARE PRICE OF A GROWTH COMPANY"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Blue
        Me.TextBox2.Location = New System.Drawing.Point(140, 64)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(524, 33)
        Me.TextBox2.TabIndex = 87
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "HAVING SALES BUT SMALL OR NO INCOME"
        '
        'cb17
        '
        Me.cb17.Location = New System.Drawing.Point(434, 143)
        Me.cb17.Name = "cb17"
        Me.cb17.ReadOnly = True
        Me.cb17.Size = New System.Drawing.Size(60, 21)
        Me.cb17.TabIndex = 5
        '
        'cb7
        '
        Me.cb7.Location = New System.Drawing.Point(435, 176)
        Me.cb7.Name = "cb7"
        Me.cb7.ReadOnly = True
        Me.cb7.Size = New System.Drawing.Size(119, 21)
        Me.cb7.TabIndex = 7
        '
        'cb10
        '
        Me.cb10.Location = New System.Drawing.Point(435, 245)
        Me.cb10.Name = "cb10"
        Me.cb10.ReadOnly = True
        Me.cb10.Size = New System.Drawing.Size(119, 21)
        Me.cb10.TabIndex = 10
        '
        'lb10
        '
        Me.lb10.AutoSize = True
        Me.lb10.Location = New System.Drawing.Point(4, 248)
        Me.lb10.Name = "lb10"
        Me.lb10.Size = New System.Drawing.Size(206, 13)
        Me.lb10.TabIndex = 94
        Me.lb10.Text = "Number of Shares Outstanding"
        '
        'cb14
        '
        Me.cb14.Location = New System.Drawing.Point(434, 44)
        Me.cb14.Name = "cb14"
        Me.cb14.ReadOnly = True
        Me.cb14.Size = New System.Drawing.Size(60, 21)
        Me.cb14.TabIndex = 2
        '
        'cb13
        '
        Me.cb13.Location = New System.Drawing.Point(434, 12)
        Me.cb13.Name = "cb13"
        Me.cb13.ReadOnly = True
        Me.cb13.Size = New System.Drawing.Size(119, 21)
        Me.cb13.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lb1)
        Me.Panel1.Controls.Add(Me.lb2)
        Me.Panel1.Controls.Add(Me.lb3)
        Me.Panel1.Controls.Add(Me.lb4)
        Me.Panel1.Controls.Add(Me.lb5)
        Me.Panel1.Controls.Add(Me.lb7)
        Me.Panel1.Controls.Add(Me.lb8)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cb10)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.lb10)
        Me.Panel1.Controls.Add(Me.cb14)
        Me.Panel1.Controls.Add(Me.cb15)
        Me.Panel1.Controls.Add(Me.cb7)
        Me.Panel1.Controls.Add(Me.cb16)
        Me.Panel1.Controls.Add(Me.cb17)
        Me.Panel1.Controls.Add(Me.cb13)
        Me.Panel1.Controls.Add(Me.cb8)
        Me.Panel1.Location = New System.Drawing.Point(121, 116)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(562, 327)
        Me.Panel1.TabIndex = 105
        '
        'share_growth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "share_growth"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Growth Valuation"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lb1 As System.Windows.Forms.Label
    Friend WithEvents lb2 As System.Windows.Forms.Label
    Friend WithEvents lb4 As System.Windows.Forms.Label
    Friend WithEvents lb3 As System.Windows.Forms.Label
    Friend WithEvents lb7 As System.Windows.Forms.Label
    Friend WithEvents lb5 As System.Windows.Forms.Label
    Friend WithEvents lb8 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cb15 As System.Windows.Forms.TextBox
    Friend WithEvents cb16 As System.Windows.Forms.TextBox
    Friend WithEvents cb8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents cb17 As System.Windows.Forms.TextBox
    Friend WithEvents cb7 As System.Windows.Forms.TextBox
    Friend WithEvents cb10 As System.Windows.Forms.TextBox
    Friend WithEvents lb10 As System.Windows.Forms.Label
    Friend WithEvents cb14 As System.Windows.Forms.TextBox
    Friend WithEvents cb13 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
