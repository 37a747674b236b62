<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FCF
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
        Me.cb10 = New System.Windows.Forms.TextBox()
        Me.nx6 = New System.Windows.Forms.Label()
        Me.dep = New System.Windows.Forms.TextBox()
        Me.nx5 = New System.Windows.Forms.Label()
        Me.cb1 = New System.Windows.Forms.TextBox()
        Me.nx4 = New System.Windows.Forms.Label()
        Me.sbv = New System.Windows.Forms.TextBox()
        Me.nx3 = New System.Windows.Forms.Label()
        Me.bva = New System.Windows.Forms.TextBox()
        Me.nx2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.cb9 = New System.Windows.Forms.TextBox()
        Me.nx1 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cb10)
        Me.Panel1.Controls.Add(Me.nx6)
        Me.Panel1.Controls.Add(Me.dep)
        Me.Panel1.Controls.Add(Me.nx5)
        Me.Panel1.Controls.Add(Me.cb1)
        Me.Panel1.Controls.Add(Me.nx4)
        Me.Panel1.Controls.Add(Me.sbv)
        Me.Panel1.Controls.Add(Me.nx3)
        Me.Panel1.Controls.Add(Me.bva)
        Me.Panel1.Controls.Add(Me.nx2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.cb9)
        Me.Panel1.Controls.Add(Me.nx1)
        Me.Panel1.Location = New System.Drawing.Point(141, 78)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(530, 344)
        Me.Panel1.TabIndex = 0
        '
        'cb10
        '
        Me.cb10.Location = New System.Drawing.Point(333, 237)
        Me.cb10.Name = "cb10"
        Me.cb10.Size = New System.Drawing.Size(153, 23)
        Me.cb10.TabIndex = 6
        '
        'nx6
        '
        Me.nx6.AutoSize = True
        Me.nx6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nx6.Location = New System.Drawing.Point(30, 237)
        Me.nx6.Name = "nx6"
        Me.nx6.Size = New System.Drawing.Size(173, 19)
        Me.nx6.TabIndex = 27
        Me.nx6.Text = "# of Shares Outstanding"
        '
        'dep
        '
        Me.dep.Location = New System.Drawing.Point(333, 195)
        Me.dep.Name = "dep"
        Me.dep.Size = New System.Drawing.Size(153, 23)
        Me.dep.TabIndex = 5
        '
        'nx5
        '
        Me.nx5.AutoSize = True
        Me.nx5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nx5.Location = New System.Drawing.Point(30, 195)
        Me.nx5.Name = "nx5"
        Me.nx5.Size = New System.Drawing.Size(97, 19)
        Me.nx5.TabIndex = 25
        Me.nx5.Text = "Depreciation"
        '
        'cb1
        '
        Me.cb1.Location = New System.Drawing.Point(333, 155)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(77, 23)
        Me.cb1.TabIndex = 4
        '
        'nx4
        '
        Me.nx4.AutoSize = True
        Me.nx4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nx4.Location = New System.Drawing.Point(30, 155)
        Me.nx4.Name = "nx4"
        Me.nx4.Size = New System.Drawing.Size(101, 19)
        Me.nx4.TabIndex = 23
        Me.nx4.Text = "CMP of Share"
        '
        'sbv
        '
        Me.sbv.Location = New System.Drawing.Point(333, 114)
        Me.sbv.Name = "sbv"
        Me.sbv.Size = New System.Drawing.Size(77, 23)
        Me.sbv.TabIndex = 3
        '
        'nx3
        '
        Me.nx3.AutoSize = True
        Me.nx3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nx3.Location = New System.Drawing.Point(30, 114)
        Me.nx3.Name = "nx3"
        Me.nx3.Size = New System.Drawing.Size(239, 19)
        Me.nx3.TabIndex = 21
        Me.nx3.Text = "Book Value per Share of Last Year"
        '
        'bva
        '
        Me.bva.Location = New System.Drawing.Point(333, 73)
        Me.bva.Name = "bva"
        Me.bva.Size = New System.Drawing.Size(77, 23)
        Me.bva.TabIndex = 2
        '
        'nx2
        '
        Me.nx2.AutoSize = True
        Me.nx2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nx2.Location = New System.Drawing.Point(30, 73)
        Me.nx2.Name = "nx2"
        Me.nx2.Size = New System.Drawing.Size(212, 19)
        Me.nx2.TabIndex = 19
        Me.nx2.Text = "Current Book Value per Share"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(351, 286)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(73, 35)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "EXIT"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(105, 286)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(212, 35)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "FREE CASH FLOW"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'cb9
        '
        Me.cb9.Location = New System.Drawing.Point(333, 32)
        Me.cb9.Name = "cb9"
        Me.cb9.Size = New System.Drawing.Size(153, 23)
        Me.cb9.TabIndex = 1
        '
        'nx1
        '
        Me.nx1.AutoSize = True
        Me.nx1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nx1.Location = New System.Drawing.Point(30, 32)
        Me.nx1.Name = "nx1"
        Me.nx1.Size = New System.Drawing.Size(253, 19)
        Me.nx1.TabIndex = 0
        Me.nx1.Text = "Cash Flow from Operating Activities"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 15.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(159, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(487, 26)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "APPROXIMATE FREE CASH FLOW (FCF) CALCULATIONS"
        '
        'FCF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Honeydew
        Me.ClientSize = New System.Drawing.Size(804, 578)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FCF"
        Me.Text = "FCF"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cb9 As System.Windows.Forms.TextBox
    Friend WithEvents nx1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents sbv As System.Windows.Forms.TextBox
    Friend WithEvents nx3 As System.Windows.Forms.Label
    Friend WithEvents bva As System.Windows.Forms.TextBox
    Friend WithEvents nx2 As System.Windows.Forms.Label
    Friend WithEvents cb10 As System.Windows.Forms.TextBox
    Friend WithEvents nx6 As System.Windows.Forms.Label
    Friend WithEvents dep As System.Windows.Forms.TextBox
    Friend WithEvents nx5 As System.Windows.Forms.Label
    Friend WithEvents cb1 As System.Windows.Forms.TextBox
    Friend WithEvents nx4 As System.Windows.Forms.Label
End Class
