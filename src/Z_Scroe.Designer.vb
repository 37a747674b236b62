<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Z_Scroe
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cb5 = New System.Windows.Forms.TextBox()
        Me.mx12 = New System.Windows.Forms.Label()
        Me.cb6 = New System.Windows.Forms.TextBox()
        Me.mx11 = New System.Windows.Forms.Label()
        Me.ccb = New System.Windows.Forms.ComboBox()
        Me.mx1 = New System.Windows.Forms.Label()
        Me.bva = New System.Windows.Forms.TextBox()
        Me.mx10 = New System.Windows.Forms.Label()
        Me.cb8x = New System.Windows.Forms.TextBox()
        Me.mx8 = New System.Windows.Forms.Label()
        Me.cb8 = New System.Windows.Forms.TextBox()
        Me.mx7 = New System.Windows.Forms.Label()
        Me.cb13 = New System.Windows.Forms.TextBox()
        Me.mx9 = New System.Windows.Forms.Label()
        Me.cb10 = New System.Windows.Forms.TextBox()
        Me.mx6 = New System.Windows.Forms.Label()
        Me.cb1 = New System.Windows.Forms.TextBox()
        Me.mx5 = New System.Windows.Forms.Label()
        Me.cb69 = New System.Windows.Forms.TextBox()
        Me.mx4 = New System.Windows.Forms.Label()
        Me.cb70 = New System.Windows.Forms.TextBox()
        Me.mx3 = New System.Windows.Forms.Label()
        Me.cb48 = New System.Windows.Forms.TextBox()
        Me.mx2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(176, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(460, 29)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ALTMAN Z - SCORE - PREDICTING BANKRUPCY"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cb5)
        Me.Panel1.Controls.Add(Me.mx12)
        Me.Panel1.Controls.Add(Me.cb6)
        Me.Panel1.Controls.Add(Me.mx11)
        Me.Panel1.Controls.Add(Me.ccb)
        Me.Panel1.Controls.Add(Me.mx1)
        Me.Panel1.Controls.Add(Me.bva)
        Me.Panel1.Controls.Add(Me.mx10)
        Me.Panel1.Controls.Add(Me.cb8x)
        Me.Panel1.Controls.Add(Me.mx8)
        Me.Panel1.Controls.Add(Me.cb8)
        Me.Panel1.Controls.Add(Me.mx7)
        Me.Panel1.Controls.Add(Me.cb13)
        Me.Panel1.Controls.Add(Me.mx9)
        Me.Panel1.Controls.Add(Me.cb10)
        Me.Panel1.Controls.Add(Me.mx6)
        Me.Panel1.Controls.Add(Me.cb1)
        Me.Panel1.Controls.Add(Me.mx5)
        Me.Panel1.Controls.Add(Me.cb69)
        Me.Panel1.Controls.Add(Me.mx4)
        Me.Panel1.Controls.Add(Me.cb70)
        Me.Panel1.Controls.Add(Me.mx3)
        Me.Panel1.Controls.Add(Me.cb48)
        Me.Panel1.Controls.Add(Me.mx2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.ForeColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(61, 98)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(691, 321)
        Me.Panel1.TabIndex = 1
        '
        'cb5
        '
        Me.cb5.Location = New System.Drawing.Point(551, 271)
        Me.cb5.Name = "cb5"
        Me.cb5.ReadOnly = True
        Me.cb5.Size = New System.Drawing.Size(81, 27)
        Me.cb5.TabIndex = 12
        '
        'mx12
        '
        Me.mx12.AutoSize = True
        Me.mx12.Location = New System.Drawing.Point(366, 274)
        Me.mx12.Name = "mx12"
        Me.mx12.Size = New System.Drawing.Size(165, 19)
        Me.mx12.TabIndex = 41
        Me.mx12.Text = "Earning Retension Ratio"
        '
        'cb6
        '
        Me.cb6.Location = New System.Drawing.Point(551, 226)
        Me.cb6.Name = "cb6"
        Me.cb6.ReadOnly = True
        Me.cb6.Size = New System.Drawing.Size(81, 27)
        Me.cb6.TabIndex = 11
        '
        'mx11
        '
        Me.mx11.AutoSize = True
        Me.mx11.Location = New System.Drawing.Point(366, 229)
        Me.mx11.Name = "mx11"
        Me.mx11.Size = New System.Drawing.Size(160, 19)
        Me.mx11.TabIndex = 39
        Me.mx11.Text = "Earning per Share (EPS)"
        '
        'ccb
        '
        Me.ccb.FormattingEnabled = True
        Me.ccb.Items.AddRange(New Object() {"Large Manufacturing Firm", "Non- Manufacturing Firm", "Small Private Firm"})
        Me.ccb.Location = New System.Drawing.Point(202, 16)
        Me.ccb.Name = "ccb"
        Me.ccb.Size = New System.Drawing.Size(203, 27)
        Me.ccb.TabIndex = 1
        Me.ccb.Text = "Large Manufacturing Firm"
        '
        'mx1
        '
        Me.mx1.AutoSize = True
        Me.mx1.Location = New System.Drawing.Point(17, 19)
        Me.mx1.Name = "mx1"
        Me.mx1.Size = New System.Drawing.Size(134, 19)
        Me.mx1.TabIndex = 37
        Me.mx1.Text = "Nature of Company"
        '
        'bva
        '
        Me.bva.Location = New System.Drawing.Point(551, 184)
        Me.bva.Name = "bva"
        Me.bva.ReadOnly = True
        Me.bva.Size = New System.Drawing.Size(81, 27)
        Me.bva.TabIndex = 10
        '
        'mx10
        '
        Me.mx10.AutoSize = True
        Me.mx10.Location = New System.Drawing.Point(366, 187)
        Me.mx10.Name = "mx10"
        Me.mx10.Size = New System.Drawing.Size(147, 19)
        Me.mx10.TabIndex = 35
        Me.mx10.Text = "Book Value per Share"
        '
        'cb8x
        '
        Me.cb8x.Location = New System.Drawing.Point(551, 100)
        Me.cb8x.Name = "cb8x"
        Me.cb8x.ReadOnly = True
        Me.cb8x.Size = New System.Drawing.Size(119, 27)
        Me.cb8x.TabIndex = 8
        '
        'mx8
        '
        Me.mx8.AutoSize = True
        Me.mx8.Location = New System.Drawing.Point(366, 103)
        Me.mx8.Name = "mx8"
        Me.mx8.Size = New System.Drawing.Size(135, 19)
        Me.mx8.TabIndex = 33
        Me.mx8.Text = "Contingent Liability"
        '
        'cb8
        '
        Me.cb8.Location = New System.Drawing.Point(551, 58)
        Me.cb8.Name = "cb8"
        Me.cb8.ReadOnly = True
        Me.cb8.Size = New System.Drawing.Size(119, 27)
        Me.cb8.TabIndex = 7
        '
        'mx7
        '
        Me.mx7.AutoSize = True
        Me.mx7.Location = New System.Drawing.Point(366, 61)
        Me.mx7.Name = "mx7"
        Me.mx7.Size = New System.Drawing.Size(132, 19)
        Me.mx7.TabIndex = 31
        Me.mx7.Text = "Long Term Liability"
        '
        'cb13
        '
        Me.cb13.Location = New System.Drawing.Point(551, 142)
        Me.cb13.Name = "cb13"
        Me.cb13.ReadOnly = True
        Me.cb13.Size = New System.Drawing.Size(119, 27)
        Me.cb13.TabIndex = 9
        '
        'mx9
        '
        Me.mx9.AutoSize = True
        Me.mx9.Location = New System.Drawing.Point(366, 145)
        Me.mx9.Name = "mx9"
        Me.mx9.Size = New System.Drawing.Size(43, 19)
        Me.mx9.TabIndex = 29
        Me.mx9.Text = "Sales"
        '
        'cb10
        '
        Me.cb10.Location = New System.Drawing.Point(202, 226)
        Me.cb10.Name = "cb10"
        Me.cb10.ReadOnly = True
        Me.cb10.Size = New System.Drawing.Size(119, 27)
        Me.cb10.TabIndex = 6
        '
        'mx6
        '
        Me.mx6.AutoSize = True
        Me.mx6.Location = New System.Drawing.Point(17, 229)
        Me.mx6.Name = "mx6"
        Me.mx6.Size = New System.Drawing.Size(165, 19)
        Me.mx6.TabIndex = 27
        Me.mx6.Text = "# of Outstanding Shares"
        '
        'cb1
        '
        Me.cb1.Location = New System.Drawing.Point(202, 184)
        Me.cb1.Name = "cb1"
        Me.cb1.ReadOnly = True
        Me.cb1.Size = New System.Drawing.Size(89, 27)
        Me.cb1.TabIndex = 5
        '
        'mx5
        '
        Me.mx5.AutoSize = True
        Me.mx5.Location = New System.Drawing.Point(17, 187)
        Me.mx5.Name = "mx5"
        Me.mx5.Size = New System.Drawing.Size(39, 19)
        Me.mx5.TabIndex = 25
        Me.mx5.Text = "CMP"
        '
        'cb69
        '
        Me.cb69.Location = New System.Drawing.Point(202, 142)
        Me.cb69.Name = "cb69"
        Me.cb69.ReadOnly = True
        Me.cb69.Size = New System.Drawing.Size(119, 27)
        Me.cb69.TabIndex = 4
        '
        'mx4
        '
        Me.mx4.AutoSize = True
        Me.mx4.Location = New System.Drawing.Point(17, 145)
        Me.mx4.Name = "mx4"
        Me.mx4.Size = New System.Drawing.Size(69, 19)
        Me.mx4.TabIndex = 23
        Me.mx4.Text = "EBIT in %"
        '
        'cb70
        '
        Me.cb70.Location = New System.Drawing.Point(202, 100)
        Me.cb70.Name = "cb70"
        Me.cb70.ReadOnly = True
        Me.cb70.Size = New System.Drawing.Size(119, 27)
        Me.cb70.TabIndex = 3
        '
        'mx3
        '
        Me.mx3.AutoSize = True
        Me.mx3.Location = New System.Drawing.Point(17, 103)
        Me.mx3.Name = "mx3"
        Me.mx3.Size = New System.Drawing.Size(85, 19)
        Me.mx3.TabIndex = 21
        Me.mx3.Text = "Gross Block"
        '
        'cb48
        '
        Me.cb48.Location = New System.Drawing.Point(202, 58)
        Me.cb48.Name = "cb48"
        Me.cb48.ReadOnly = True
        Me.cb48.Size = New System.Drawing.Size(119, 27)
        Me.cb48.TabIndex = 2
        '
        'mx2
        '
        Me.mx2.AutoSize = True
        Me.mx2.Location = New System.Drawing.Point(17, 61)
        Me.mx2.Name = "mx2"
        Me.mx2.Size = New System.Drawing.Size(113, 19)
        Me.mx2.TabIndex = 19
        Me.mx2.Text = "Working Capital"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(248, 271)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 35)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(21, 271)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(145, 35)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Z - SCORE"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Z_Scroe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Z_Scroe"
        Me.Text = "Z_Scroe"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents mx2 As System.Windows.Forms.Label
    Friend WithEvents cb70 As System.Windows.Forms.TextBox
    Friend WithEvents mx3 As System.Windows.Forms.Label
    Friend WithEvents cb48 As System.Windows.Forms.TextBox
    Friend WithEvents cb1 As System.Windows.Forms.TextBox
    Friend WithEvents mx5 As System.Windows.Forms.Label
    Friend WithEvents cb69 As System.Windows.Forms.TextBox
    Friend WithEvents mx4 As System.Windows.Forms.Label
    Friend WithEvents cb10 As System.Windows.Forms.TextBox
    Friend WithEvents mx6 As System.Windows.Forms.Label
    Friend WithEvents cb8x As System.Windows.Forms.TextBox
    Friend WithEvents mx8 As System.Windows.Forms.Label
    Friend WithEvents cb8 As System.Windows.Forms.TextBox
    Friend WithEvents mx7 As System.Windows.Forms.Label
    Friend WithEvents cb13 As System.Windows.Forms.TextBox
    Friend WithEvents mx9 As System.Windows.Forms.Label
    Friend WithEvents mx1 As System.Windows.Forms.Label
    Friend WithEvents bva As System.Windows.Forms.TextBox
    Friend WithEvents mx10 As System.Windows.Forms.Label
    Friend WithEvents ccb As System.Windows.Forms.ComboBox
    Friend WithEvents cb5 As System.Windows.Forms.TextBox
    Friend WithEvents mx12 As System.Windows.Forms.Label
    Friend WithEvents cb6 As System.Windows.Forms.TextBox
    Friend WithEvents mx11 As System.Windows.Forms.Label
End Class
