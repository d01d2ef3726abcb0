Public Class settings
    ''' <summary>
    ''' These defaults hold until a pick is confirmed. Cancel on this form does not restore earlier
    ''' values.
    ''' </summary>
    Public Property EmailColor As Color = Color.Blue
    Public Property URLColor As Color = Color.Green
    Public Property PhoneColor As Color = Color.Red
    Public Property NIKColor As Color = Color.Purple
    Public Property UsernameColor As Color = Color.Orange

    Private Sub btnEmailColor_Click(sender As Object, e As EventArgs) Handles btnEmailColor.Click
        ' One dialog serves all five buttons, so it opens on the last colour picked for any item.
        ' Dismissing it leaves the property unchanged.
        If colorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            EmailColor = colorDialog1.Color
            btnEmailColor.BackColor = EmailColor
        End If
    End Sub

    Private Sub btnURLColor_Click(sender As Object, e As EventArgs) Handles btnURLColor.Click
        If colorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            URLColor = colorDialog1.Color
            btnURLColor.BackColor = URLColor
        End If
    End Sub

    Private Sub btnPhoneColor_Click(sender As Object, e As EventArgs) Handles btnPhoneColor.Click
        If colorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PhoneColor = colorDialog1.Color
            btnPhoneColor.BackColor = PhoneColor
        End If
    End Sub

    Private Sub btnNIKColor_Click(sender As Object, e As EventArgs) Handles btnNIKColor.Click
        If colorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NIKColor = colorDialog1.Color
            btnNIKColor.BackColor = NIKColor
        End If
    End Sub

    Private Sub btnUsernameColor_Click(sender As Object, e As EventArgs) Handles btnUsernameColor.Click
        If colorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            UsernameColor = colorDialog1.Color
            btnUsernameColor.BackColor = UsernameColor
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The form is only hidden on close, so this instance and its colour properties stay readable
    ''' by the caller and can be shown again. Closing a modal dialog only hides it anyway, so there
    ''' the close goes ahead and ShowDialog returns the OK or Cancel result. A close that the
    ''' program's exit or a system shutdown asks for goes ahead too; any other close is cancelled
    ''' and the form hidden. The title-bar close button hides it too.
    ''' </summary>
    Private Sub settings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.Modal OrElse e.CloseReason <> CloseReason.UserClosing Then Return
        e.Cancel = True
        Me.Hide()
    End Sub

End Class
