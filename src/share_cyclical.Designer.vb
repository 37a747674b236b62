<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class share_cyclical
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
        Me.cb12 = New System.Windows.Forms.TextBox()
        Me.cb8 = New System.Windows.Forms.TextBox()
        Me.cb9 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.cb11 = New System.Windows.Forms.TextBox()
        Me.cb7 = New System.Windows.Forms.TextBox()
        Me.cb10 = New System.Windows.Forms.TextBox()
        Me.lb10 = New System.Windows.Forms.Label()
        Me.cb2 = New System.Windows.Forms.TextBox()
        Me.cbz = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lb1
        '
        Me.lb1.AutoSize = True
        Me.lb1.Location = New System.Drawing.Point(3, 10)
        Me.lb1.Name = "lb1"
        Me.lb1.Size = New System.Drawing.Size(416, 13)
        Me.lb1.TabIndex = 1
        Me.lb1.Text = "Risk Free Rate of Return in % (GOI Bond / Post Office Monthly)"
        '
        'lb2
        '
        Me.lb2.AutoSize = True
        Me.lb2.Location = New System.Drawing.Point(3, 42)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(383, 13)
        Me.lb2.TabIndex = 2
        Me.lb2.Text = "Market (Sensex / Nifty / Expected Company) Return in %"
        '
        'lb4
        '
        Me.lb4.AutoSize = True
        Me.lb4.Location = New System.Drawing.Point(3, 107)
        Me.lb4.Name = "lb4"
        Me.lb4.Size = New System.Drawing.Size(145, 13)
        Me.lb4.TabIndex = 4
        Me.lb4.Text = "CAGR_EPS_5_Yr in %"
        '
        'lb3
        '
        Me.lb3.AutoSize = True
        Me.lb3.Location = New System.Drawing.Point(3, 73)
        Me.lb3.Name = "lb3"
        Me.lb3.Size = New System.Drawing.Size(345, 13)
        Me.lb3.TabIndex = 3
        Me.lb3.Text = "Relative Risk of Company (Beta) Compare to Market"
        '
        'lb7
        '
        Me.lb7.AutoSize = True
        Me.lb7.Location = New System.Drawing.Point(3, 176)
        Me.lb7.Name = "lb7"
        Me.lb7.Size = New System.Drawing.Size(336, 13)
        Me.lb7.TabIndex = 8
        Me.lb7.Text = "Total Available Cash Including Bank Balance / FDs"
        '
        'lb5
        '
        Me.lb5.AutoSize = True
        Me.lb5.Location = New System.Drawing.Point(3, 141)
        Me.lb5.Name = "lb5"
        Me.lb5.Size = New System.Drawing.Size(257, 13)
        Me.lb5.TabIndex = 5
        Me.lb5.Text = "Average Inflation of Last 5 Years in %"
        '
        'lb8
        '
        Me.lb8.AutoSize = True
        Me.lb8.Location = New System.Drawing.Point(4, 213)
        Me.lb8.Name = "lb8"
        Me.lb8.Size = New System.Drawing.Size(353, 13)
        Me.lb8.TabIndex = 9
        Me.lb8.Text = "Total Long Term Debt Including Contingent Liabilities"
        '
        'lb9
        '
        Me.lb9.AutoSize = True
        Me.lb9.Location = New System.Drawing.Point(4, 247)
        Me.lb9.Name = "lb9"
        Me.lb9.Size = New System.Drawing.Size(407, 13)
        Me.lb9.TabIndex = 10
        Me.lb9.Text = "Net Cash from Operating Activities from Cash Flow Statement"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(381, 316)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 33)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(114, 312)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(171, 41)
        Me.Button2.TabIndex = 15
        Me.Button2.Text = "SHARE PRICE"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cb3
        '
        Me.cb3.Location = New System.Drawing.Point(434, 70)
        Me.cb3.Name = "cb3"
        Me.cb3.ReadOnly = True
        Me.cb3.Size = New System.Drawing.Size(60, 21)
        Me.cb3.TabIndex = 3
        '
        'cb12
        '
        Me.cb12.Location = New System.Drawing.Point(434, 104)
        Me.cb12.Name = "cb12"
        Me.cb12.ReadOnly = True
        Me.cb12.Size = New System.Drawing.Size(60, 21)
        Me.cb12.TabIndex = 4
        '
        'cb8
        '
        Me.cb8.Location = New System.Drawing.Point(435, 210)
        Me.cb8.Name = "cb8"
        Me.cb8.ReadOnly = True
        Me.cb8.Size = New System.Drawing.Size(119, 21)
        Me.cb8.TabIndex = 8
        '
        'cb9
        '
        Me.cb9.Location = New System.Drawing.Point(435, 244)
        Me.cb9.Name = "cb9"
        Me.cb9.ReadOnly = True
        Me.cb9.Size = New System.Drawing.Size(119, 21)
        Me.cb9.TabIndex = 9
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Blue
        Me.TextBox1.Location = New System.Drawing.Point(82, 12)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(641, 33)
        Me.TextBox1.TabIndex = 86
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "INTRINSIC SHARE PRICE OF A CYCLICAL COMPANY"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 18.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Blue
        Me.TextBox2.Location = New System.Drawing.Point(151, 51)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(502, 33)
        Me.TextBox2.TabIndex = 87
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "USING DISCOUNTED CASH FLOW MODEL"
        '
        'cb11
        '
        Me.cb11.Location = New System.Drawing.Point(434, 138)
        Me.cb11.Name = "cb11"
        Me.cb11.ReadOnly = True
        Me.cb11.Size = New System.Drawing.Size(60, 21)
        Me.cb11.TabIndex = 5
        '
        'cb7
        '
        Me.cb7.Location = New System.Drawing.Point(435, 173)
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
        Me.lb10.Location = New System.Drawing.Point(3, 287)
        Me.lb10.Name = "lb10"
        Me.lb10.Size = New System.Drawing.Size(206, 13)
        Me.lb10.TabIndex = 94
        Me.lb10.Text = "Number of Shares Outstanding"
        '
        'cb2
        '
        Me.cb2.Location = New System.Drawing.Point(434, 39)
        Me.cb2.Name = "cb2"
        Me.cb2.ReadOnly = True
        Me.cb2.Size = New System.Drawing.Size(60, 21)
        Me.cb2.TabIndex = 2
        '
        'cbz
        '
        Me.cbz.Location = New System.Drawing.Point(434, 7)
        Me.cbz.Name = "cbz"
        Me.cbz.ReadOnly = True
        Me.cbz.Size = New System.Drawing.Size(60, 21)
        Me.cbz.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(65, 463)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(642, 14)
        Me.Label2.TabIndex = 105
        Me.Label2.Text = "Cyclical industry is sensitive to the business cycle, such that revenues are gene" & _
    "rally higher in periods of economic"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(65, 477)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(658, 14)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "prosperity and expansion, and lower in periods of economic downturn and contracti" & _
    "on. (Oil, Metal, Air Travel etc. Cos.)"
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
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.cb2)
        Me.Panel1.Controls.Add(Me.cb3)
        Me.Panel1.Controls.Add(Me.cb10)
        Me.Panel1.Controls.Add(Me.cb12)
        Me.Panel1.Controls.Add(Me.lb10)
        Me.Panel1.Controls.Add(Me.cb8)
        Me.Panel1.Controls.Add(Me.cb7)
        Me.Panel1.Controls.Add(Me.cb9)
        Me.Panel1.Controls.Add(Me.cb11)
        Me.Panel1.Controls.Add(Me.cbz)
        Me.Panel1.Location = New System.Drawing.Point(118, 90)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(573, 362)
        Me.Panel1.TabIndex = 108
        '
        'share_cyclical
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "share_cyclical"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cyclical"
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
    Friend WithEvents cb12 As System.Windows.Forms.TextBox
    Friend WithEvents cb8 As System.Windows.Forms.TextBox
    Friend WithEvents cb9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents cb11 As System.Windows.Forms.TextBox
    Friend WithEvents cb7 As System.Windows.Forms.TextBox
    Friend WithEvents cb10 As System.Windows.Forms.TextBox
    Friend WithEvents lb10 As System.Windows.Forms.Label
    Friend WithEvents cb2 As System.Windows.Forms.TextBox
    Friend WithEvents cbz As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
