<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PopupForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.UpdtNwButton = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblver = New System.Windows.Forms.Label()
        Me.lbllast = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblsecond = New System.Windows.Forms.Label()
        Me.lbljam = New System.Windows.Forms.Label()
        Me.txtver = New System.Windows.Forms.TextBox()
        Me.txtlast = New System.Windows.Forms.TextBox()
        Me.txtjam = New System.Windows.Forms.TextBox()
        Me.txtDesc = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'UpdtNwButton
        '
        Me.UpdtNwButton.BackColor = System.Drawing.SystemColors.ControlDark
        Me.UpdtNwButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UpdtNwButton.ForeColor = System.Drawing.SystemColors.Control
        Me.UpdtNwButton.Location = New System.Drawing.Point(233, 327)
        Me.UpdtNwButton.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.UpdtNwButton.Name = "UpdtNwButton"
        Me.UpdtNwButton.Size = New System.Drawing.Size(124, 28)
        Me.UpdtNwButton.TabIndex = 9
        Me.UpdtNwButton.Text = "Update Now"
        Me.UpdtNwButton.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Location = New System.Drawing.Point(20, 11)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "New eXtreme Update is Available"
        '
        'lblver
        '
        Me.lblver.AutoSize = True
        Me.lblver.ForeColor = System.Drawing.SystemColors.Window
        Me.lblver.Location = New System.Drawing.Point(20, 47)
        Me.lblver.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblver.Name = "lblver"
        Me.lblver.Size = New System.Drawing.Size(56, 17)
        Me.lblver.TabIndex = 10
        Me.lblver.Text = "Version"
        '
        'lbllast
        '
        Me.lbllast.AutoSize = True
        Me.lbllast.ForeColor = System.Drawing.SystemColors.Window
        Me.lbllast.Location = New System.Drawing.Point(20, 80)
        Me.lbllast.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbllast.Name = "lbllast"
        Me.lbllast.Size = New System.Drawing.Size(85, 17)
        Me.lbllast.TabIndex = 11
        Me.lbllast.Text = "Last Update"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.Window
        Me.Label2.Location = New System.Drawing.Point(112, 281)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(199, 17)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "This update will be updating in"
        '
        'lblsecond
        '
        Me.lblsecond.AutoSize = True
        Me.lblsecond.ForeColor = System.Drawing.SystemColors.Window
        Me.lblsecond.Location = New System.Drawing.Point(324, 281)
        Me.lblsecond.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblsecond.Name = "lblsecond"
        Me.lblsecond.Size = New System.Drawing.Size(24, 17)
        Me.lblsecond.TabIndex = 15
        Me.lblsecond.Text = "30"
        '
        'lbljam
        '
        Me.lbljam.AutoSize = True
        Me.lbljam.ForeColor = System.Drawing.SystemColors.Window
        Me.lbljam.Location = New System.Drawing.Point(20, 117)
        Me.lbljam.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbljam.Name = "lbljam"
        Me.lbljam.Size = New System.Drawing.Size(89, 17)
        Me.lbljam.TabIndex = 16
        Me.lbljam.Text = "Time Update"
        '
        'txtver
        '
        Me.txtver.BackColor = System.Drawing.Color.Gray
        Me.txtver.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtver.ForeColor = System.Drawing.SystemColors.Window
        Me.txtver.Location = New System.Drawing.Point(164, 47)
        Me.txtver.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtver.Name = "txtver"
        Me.txtver.Size = New System.Drawing.Size(133, 15)
        Me.txtver.TabIndex = 17
        '
        'txtlast
        '
        Me.txtlast.BackColor = System.Drawing.Color.Gray
        Me.txtlast.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtlast.ForeColor = System.Drawing.SystemColors.Window
        Me.txtlast.Location = New System.Drawing.Point(164, 80)
        Me.txtlast.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtlast.Name = "txtlast"
        Me.txtlast.Size = New System.Drawing.Size(133, 15)
        Me.txtlast.TabIndex = 18
        '
        'txtjam
        '
        Me.txtjam.BackColor = System.Drawing.Color.Gray
        Me.txtjam.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtjam.ForeColor = System.Drawing.SystemColors.Window
        Me.txtjam.Location = New System.Drawing.Point(164, 117)
        Me.txtjam.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtjam.Name = "txtjam"
        Me.txtjam.Size = New System.Drawing.Size(133, 15)
        Me.txtjam.TabIndex = 19
        '
        'txtDesc
        '
        Me.txtDesc.BackColor = System.Drawing.Color.Gray
        Me.txtDesc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDesc.ForeColor = System.Drawing.SystemColors.Window
        Me.txtDesc.Location = New System.Drawing.Point(164, 174)
        Me.txtDesc.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDesc.Multiline = True
        Me.txtDesc.Name = "txtDesc"
        Me.txtDesc.Size = New System.Drawing.Size(249, 80)
        Me.txtDesc.TabIndex = 21
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.SystemColors.Window
        Me.Label6.Location = New System.Drawing.Point(20, 174)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 17)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Description"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.Window
        Me.Label7.Location = New System.Drawing.Point(143, 47)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 17)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = ":"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.SystemColors.Window
        Me.Label8.Location = New System.Drawing.Point(143, 80)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 17)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = ":"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.Window
        Me.Label9.Location = New System.Drawing.Point(143, 117)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 17)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = ":"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.Window
        Me.Label10.Location = New System.Drawing.Point(143, 174)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(12, 17)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = ":"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.SystemColors.Control
        Me.Button1.Location = New System.Drawing.Point(100, 327)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.TabIndex = 29
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PopupForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(448, 373)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtDesc)
        Me.Controls.Add(Me.txtjam)
        Me.Controls.Add(Me.txtlast)
        Me.Controls.Add(Me.txtver)
        Me.Controls.Add(Me.lbljam)
        Me.Controls.Add(Me.lblsecond)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbllast)
        Me.Controls.Add(Me.lblver)
        Me.Controls.Add(Me.UpdtNwButton)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PopupForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tray Application Dialog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents UpdtNwButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblver As System.Windows.Forms.Label
    Friend WithEvents lbllast As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblsecond As System.Windows.Forms.Label
    Friend WithEvents lbljam As System.Windows.Forms.Label
    Friend WithEvents txtver As System.Windows.Forms.TextBox
    Friend WithEvents txtlast As System.Windows.Forms.TextBox
    Friend WithEvents txtjam As System.Windows.Forms.TextBox
    Friend WithEvents txtDesc As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
