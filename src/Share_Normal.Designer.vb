<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Share_Normal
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
        Me.lb9 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cb3 = New System.Windows.Forms.TextBox()
        Me.cb4 = New System.Windows.Forms.TextBox()
        Me.cb8 = New System.Windows.Forms.TextBox()
        Me.cb9 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.cb5 = New System.Windows.Forms.TextBox()
        Me.cb7 = New System.Windows.Forms.TextBox()
        Me.cb10 = New System.Windows.Forms.TextBox()
        Me.lb10 = New System.Windows.Forms.Label()
        Me.cb2 = New System.Windows.Forms.TextBox()
        Me.cbz = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.Location = New System.Drawing.Point(3, 9)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(416, 13)
        Me.lb1.TabIndex = 1
        Me.lb1.Text = "Risk Free Rate of Return in % (GOI Bond / Post Office Monthly)"
        '
        'lb2
        '
        Me.lb2.AutoSize = True
        Me.lb2.Location = New System.Drawing.Point(3, 41)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(383, 13)
        Me.lb2.TabIndex = 2
        Me.lb2.Text = "Market (Sensex / Nifty / Expected Company) Return in %"
        '
        'lb4
        '
        Me.lb4.AutoSize = True
        Me.lb4.Location = New System.Drawing.Point(3, 106)
        Me.lb4.Name = "lb4"
        Me.lb4.Size = New System.Drawing.Size(371, 13)
        Me.lb4.TabIndex = 4
        Me.lb4.Text = "Return on Equity in % (ROE) {NP / Share Holders Fund}"
        '
        'lb3
        '
        Me.lb3.AutoSize = True
        Me.lb3.Location = New System.Drawing.Point(3, 72)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(345, 13)
        Me.lb3.TabIndex = 3
        Me.lb3.Text = "Relative Risk of Company (Beta) Compare to Market"
        '
        'lb7
        '
        Me.lb7.AutoSize = True
        Me.lb7.Location = New System.Drawing.Point(3, 177)
        Me.lb7.Name = "lb7"
        Me.lb7.Size = New System.Drawing.Size(336, 13)
        Me.lb7.TabIndex = 8
        Me.lb7.Text = "Total Available Cash Including Bank Balance / FDs"
        '
        'lb5
        '
        Me.lb5.AutoSize = True
        Me.lb5.Location = New System.Drawing.Point(2, 140)
        Me.lb5.Name = "lb5"
        Me.lb5.Size = New System.Drawing.Size(331, 13)
        Me.lb5.TabIndex = 5
        Me.lb5.Text = "Dividend Retension Ratio in % (100 - Div. Payout)"
        '
        'lb8
        '
        Me.lb8.AutoSize = True
        Me.lb8.Location = New System.Drawing.Point(4, 214)
        Me.lb8.Name = "lb8"
        Me.lb8.Size = New System.Drawing.Size(353, 13)
        Me.lb8.TabIndex = 9
        Me.lb8.Text = "Total Long Term Debt Including Contingent Liabilities"
        '
        'lb9
        '
        Me.lb9.AutoSize = True
        Me.lb9.Location = New System.Drawing.Point(4, 248)
        Me.lb9.Name = "lb9"
        Me.lb9.Size = New System.Drawing.Size(407, 13)
        Me.lb9.TabIndex = 10
        Me.lb9.Text = "Net Cash from Operating Activities from Cash Flow Statement"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(367, 320)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 35)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(121, 320)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(167, 35)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "SHARE PRICE"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cb3
        '
        Me.cb3.Location = New System.Drawing.Point(434, 69)
        Me.cb3.Name = "cb3"
        Me.cb3.ReadOnly = True
        Me.cb3.Size = New System.Drawing.Size(60, 21)
        Me.cb3.TabIndex = 3
        '
        'cb4
        '
        Me.cb4.Location = New System.Drawing.Point(434, 103)
        Me.cb4.Name = "cb4"
        Me.cb4.ReadOnly = True
        Me.cb4.Size = New System.Drawing.Size(60, 21)
        Me.cb4.TabIndex = 4
        '
        'cb8
        '
        Me.cb8.Location = New System.Drawing.Point(435, 211)
        Me.cb8.Name = "cb8"
        Me.cb8.ReadOnly = True
        Me.cb8.Size = New System.Drawing.Size(119, 21)
        Me.cb8.TabIndex = 8
        '
        'cb9
        '
        Me.cb9.Location = New System.Drawing.Point(435, 245)
        Me.cb9.Name = "cb9"
        Me.cb9.ReadOnly = True
        Me.cb9.Size = New System.Drawing.Size(119, 21)
        Me.cb9.TabIndex = 9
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
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "INTRINSIC SHARE PRICE OF A NORMAL COMPANY USING"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Blue
        Me.TextBox2.Location = New System.Drawing.Point(146, 99)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(513, 33)
        Me.TextBox2.TabIndex = 87
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "DISCOUNTED CASH FLOW (DCF) METHOD"
        '
        'cb5
        '
        Me.cb5.Location = New System.Drawing.Point(434, 137)
        Me.cb5.Name = "cb5"
        Me.cb5.ReadOnly = True
        Me.cb5.Size = New System.Drawing.Size(60, 21)
        Me.cb5.TabIndex = 5
        '
        'cb7
        '
        Me.cb7.Location = New System.Drawing.Point(435, 174)
        Me.cb7.Name = "cb7"
        Me.cb7.ReadOnly = True
        Me.cb7.Size = New System.Drawing.Size(119, 21)
        Me.cb7.TabIndex = 7
        '
        'cb10
        '
        Me.cb10.Location = New System.Drawing.Point(435, 279)
        Me.cb10.Name = "cb10"
        Me.cb10.ReadOnly = True
        Me.cb10.Size = New System.Drawing.Size(119, 21)
        Me.cb10.TabIndex = 10
        '
        'lb10
        '
        Me.lb10.AutoSize = True
        Me.lb10.Location = New System.Drawing.Point(4, 282)
        Me.lb10.Name = "lb10"
        Me.lb10.Size = New System.Drawing.Size(206, 13)
        Me.lb10.TabIndex = 94
        Me.lb10.Text = "Number of Shares Outstanding"
        '
        'cb2
        '
        Me.cb2.Location = New System.Drawing.Point(434, 38)
        Me.cb2.Name = "cb2"
        Me.cb2.ReadOnly = True
        Me.cb2.Size = New System.Drawing.Size(60, 21)
        Me.cb2.TabIndex = 2
        '
        'cbz
        '
        Me.cbz.Location = New System.Drawing.Point(434, 6)
        Me.cbz.Name = "cbz"
        Me.cbz.ReadOnly = True
        Me.cbz.Size = New System.Drawing.Size(60, 21)
        Me.cbz.TabIndex = 1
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
        Me.Panel1.Controls.Add(Me.lb9)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.cb10)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.lb10)
        Me.Panel1.Controls.Add(Me.cb2)
        Me.Panel1.Controls.Add(Me.cb3)
        Me.Panel1.Controls.Add(Me.cb7)
        Me.Panel1.Controls.Add(Me.cb4)
        Me.Panel1.Controls.Add(Me.cb5)
        Me.Panel1.Controls.Add(Me.cbz)
        Me.Panel1.Controls.Add(Me.cb8)
        Me.Panel1.Controls.Add(Me.cb9)
        Me.Panel1.Location = New System.Drawing.Point(121, 153)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(563, 362)
        Me.Panel1.TabIndex = 105
        '
        'Share_Normal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "Share_Normal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Valuation"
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
    Friend WithEvents lb9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents cb3 As System.Windows.Forms.TextBox
    Friend WithEvents cb4 As System.Windows.Forms.TextBox
    Friend WithEvents cb8 As System.Windows.Forms.TextBox
    Friend WithEvents cb9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents cb5 As System.Windows.Forms.TextBox
    Friend WithEvents cb7 As System.Windows.Forms.TextBox
    Friend WithEvents cb10 As System.Windows.Forms.TextBox
    Friend WithEvents lb10 As System.Windows.Forms.Label
    Friend WithEvents cb2 As System.Windows.Forms.TextBox
    Friend WithEvents cbz As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
