<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class settings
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
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.btnEmailColor = New System.Windows.Forms.Button()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.btnURLColor = New System.Windows.Forms.Button()
        Me.lblPhone = New System.Windows.Forms.Label()
        Me.btnPhoneColor = New System.Windows.Forms.Button()
        Me.lblNIK = New System.Windows.Forms.Label()
        Me.btnNIKColor = New System.Windows.Forms.Button()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.btnUsernameColor = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.colorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.SuspendLayout()
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(12, 15)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(35, 13)
        Me.lblEmail.TabIndex = 0
        Me.lblEmail.Text = "Email:"
        '
        'btnEmailColor
        '
        Me.btnEmailColor.Location = New System.Drawing.Point(150, 10)
        Me.btnEmailColor.Name = "btnEmailColor"
        Me.btnEmailColor.Size = New System.Drawing.Size(100, 23)
        Me.btnEmailColor.TabIndex = 1
        Me.btnEmailColor.Text = "Pilih Warna"
        Me.btnEmailColor.UseVisualStyleBackColor = True
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(12, 50)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(32, 13)
        Me.lblURL.TabIndex = 2
        Me.lblURL.Text = "URL:"
        '
        'btnURLColor
        '
        Me.btnURLColor.Location = New System.Drawing.Point(150, 45)
        Me.btnURLColor.Name = "btnURLColor"
        Me.btnURLColor.Size = New System.Drawing.Size(100, 23)
        Me.btnURLColor.TabIndex = 3
        Me.btnURLColor.Text = "Pilih Warna"
        Me.btnURLColor.UseVisualStyleBackColor = True
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(12, 85)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(113, 13)
        Me.lblPhone.TabIndex = 4
        Me.lblPhone.Text = "Nomor HP (diawali '+'):"
        '
        'btnPhoneColor
        '
        Me.btnPhoneColor.Location = New System.Drawing.Point(150, 80)
        Me.btnPhoneColor.Name = "btnPhoneColor"
        Me.btnPhoneColor.Size = New System.Drawing.Size(100, 23)
        Me.btnPhoneColor.TabIndex = 5
        Me.btnPhoneColor.Text = "Pilih Warna"
        Me.btnPhoneColor.UseVisualStyleBackColor = True
        '
        'lblNIK
        '
        Me.lblNIK.AutoSize = True
        Me.lblNIK.Location = New System.Drawing.Point(12, 120)
        Me.lblNIK.Name = "lblNIK"
        Me.lblNIK.Size = New System.Drawing.Size(28, 13)
        Me.lblNIK.TabIndex = 6
        Me.lblNIK.Text = "NIK:"
        '
        'btnNIKColor
        '
        Me.btnNIKColor.Location = New System.Drawing.Point(150, 115)
        Me.btnNIKColor.Name = "btnNIKColor"
        Me.btnNIKColor.Size = New System.Drawing.Size(100, 23)
        Me.btnNIKColor.TabIndex = 7
        Me.btnNIKColor.Text = "Pilih Warna"
        Me.btnNIKColor.UseVisualStyleBackColor = True
        '
        'lblUsername
        '
        Me.lblUsername.AutoSize = True
        Me.lblUsername.Location = New System.Drawing.Point(12, 155)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(117, 13)
        Me.lblUsername.TabIndex = 8
        Me.lblUsername.Text = "Username (diawali '@'):"
        '
        'btnUsernameColor
        '
        Me.btnUsernameColor.Location = New System.Drawing.Point(150, 150)
        Me.btnUsernameColor.Name = "btnUsernameColor"
        Me.btnUsernameColor.Size = New System.Drawing.Size(100, 23)
        Me.btnUsernameColor.TabIndex = 9
        Me.btnUsernameColor.Text = "Pilih Warna"
        Me.btnUsernameColor.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(50, 200)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(150, 200)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 241)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnUsernameColor)
        Me.Controls.Add(Me.lblUsername)
        Me.Controls.Add(Me.btnNIKColor)
        Me.Controls.Add(Me.lblNIK)
        Me.Controls.Add(Me.btnPhoneColor)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.btnURLColor)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.btnEmailColor)
        Me.Controls.Add(Me.lblEmail)
        Me.Name = "settings"
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents btnEmailColor As System.Windows.Forms.Button
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents btnURLColor As System.Windows.Forms.Button
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents btnPhoneColor As System.Windows.Forms.Button
    Friend WithEvents lblNIK As System.Windows.Forms.Label
    Friend WithEvents btnNIKColor As System.Windows.Forms.Button
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents btnUsernameColor As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents colorDialog1 As System.Windows.Forms.ColorDialog
End Class
