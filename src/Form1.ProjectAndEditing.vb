Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "PROJECT"
    Private Sub msSaveProject_Click(sender As Object, e As EventArgs) Handles msSaveProject.Click, miSaveProject.Click
        Dim sfd As New SaveFileDialog()
        sfd.Filter = "Rich Text Files (*.rtf)|*.rtf|All Files (*.*)|*.*"
        sfd.Title = "Simpan project"
        If sfd.ShowDialog() = DialogResult.OK Then
            ' The RichText format writes the fonts, colours, alignment and pasted images along
            ' with the text, so Load Project can bring back the whole formatted document.
            Try
                rtbEditor.SaveFile(sfd.FileName, RichTextBoxStreamType.RichText)
                ' isDirty is cleared only after SaveFile returns; if the write throws, the
                ' document still counts as unsaved.
                isDirty = False
            Catch ex As Exception
                MessageBox.Show("Gagal menyimpan project: " & ex.Message, "Save Project", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub msLoadProject_Click(sender As Object, e As EventArgs) Handles msLoadProject.Click, miLoadProject.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "Rich Text Files (*.rtf)|*.rtf|All Files (*.*)|*.*"
        ofd.Title = "Pilih file project"
        If ofd.ShowDialog() = DialogResult.OK Then
            Try
                ' LoadFile with RichTextBoxStreamType.RichText throws when the file is not RTF
                ' (for example a plain text file picked through "All Files"), and the editor keeps
                ' its current content.
                rtbEditor.LoadFile(ofd.FileName, RichTextBoxStreamType.RichText)
                UpdateFormTitle()
                ' Runs only after a successful load; a failed load leaves isDirty as it was.
                isDirty = False
            Catch ex As Exception
                MessageBox.Show("Gagal memuat project: " & ex.Message, "Load Project", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub msExit_Click(sender As Object, e As EventArgs) Handles msExit.Click
        ' Close goes through the form's normal closing sequence, the same as the window's close
        ' button.
        Me.Close()
    End Sub
#End Region

#Region "FONT, IMAGE, COLOR, ALIGN"
    Private Sub msChangeSelectedFont_Click(sender As Object, e As EventArgs) Handles msChangeSelectedFont.Click, miChangeSelectedFont.Click
        ' SelectionFont is Nothing when the selection spans several fonts; the dialog then starts
        ' on the editor's font.
        Dim fd As New FontDialog()
        fd.Font = If(rtbEditor.SelectionFont, rtbEditor.Font)
        If fd.ShowDialog() = DialogResult.OK Then
            ' On an empty selection the font applies at the caret, to text typed next.
            rtbEditor.SelectionFont = fd.Font
        End If
    End Sub

    Private Sub msPasteImage_Click(sender As Object, e As EventArgs) Handles msPasteImage.Click, miPasteImage.Click
        If Not Clipboard.ContainsImage() Then
            MessageBox.Show("Clipboard tidak memiliki gambar.", "Paste Image", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        ' The RichTextBox pastes the clipboard's bitmap into the document at the caret.
        rtbEditor.Paste(DataFormats.GetFormat(DataFormats.Bitmap))
    End Sub

    Private Sub msAddImage_Click(sender As Object, e As EventArgs) Handles msAddImage.Click, miAddImage.Click
        Dim ofd As New OpenFileDialog()
        ' "All Files" lets any file through; Image.FromFile then throws on one that is not a
        ' picture, and the catch reports it.
        ofd.Filter = "Image Files (*.png;*.jpg;*.jpeg;*.bmp;*.gif)|*.png;*.jpg;*.jpeg;*.bmp;*.gif|All Files (*.*)|*.*"
        ofd.Title = "Pilih gambar"
        If ofd.ShowDialog() = DialogResult.OK Then
            Try
                ' The picture goes in through the clipboard, as Paste Image does. The clipboard gets a
                ' copy, so it stays usable after the file's image is released.
                Using picture As Image = Image.FromFile(ofd.FileName)
                    Clipboard.SetImage(New Bitmap(picture))
                End Using
                ' Afterwards the clipboard still holds the copied picture in place of whatever it
                ' held before.
                rtbEditor.Paste(DataFormats.GetFormat(DataFormats.Bitmap))
            Catch ex As Exception
                MessageBox.Show("Gagal menambahkan gambar: " & ex.Message, "Add Image", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the colour dialog on the given colour; returns the colour picked, or Nothing on Cancel.
    ''' </summary>
    Private Function PickColor(current As Color) As Color?
        Dim cd As New ColorDialog()
        cd.Color = current
        ' Nothing in a function returning Color? gives a value with HasValue = False, which is
        ' what each caller tests before applying a colour.
        If cd.ShowDialog() = DialogResult.OK Then Return cd.Color
        Return Nothing
    End Function

    Private Sub miSetSelectedTextColor_Click(sender As Object, e As EventArgs) Handles miSetSelectedTextColor.Click
        Dim picked = PickColor(rtbEditor.SelectionColor)
        If picked.HasValue Then rtbEditor.SelectionColor = picked.Value
    End Sub

    Private Sub miSetSelectedBackColor_Click(sender As Object, e As EventArgs) Handles miSetSelectedBackColor.Click
        Dim picked = PickColor(rtbEditor.SelectionBackColor)
        If picked.HasValue Then rtbEditor.SelectionBackColor = picked.Value
    End Sub

    ''' <summary>
    ''' Unlike the two handlers above, this one and the next change the control's own colours, not
    ''' those of the selection.
    ''' </summary>
    Private Sub miSetOverallTextColor_Click(sender As Object, e As EventArgs) Handles miSetOverallTextColor.Click
        Dim picked = PickColor(rtbEditor.ForeColor)
        If picked.HasValue Then rtbEditor.ForeColor = picked.Value
    End Sub

    Private Sub miSetOverallBackColor_Click(sender As Object, e As EventArgs) Handles miSetOverallBackColor.Click
        Dim picked = PickColor(rtbEditor.BackColor)
        If picked.HasValue Then rtbEditor.BackColor = picked.Value
    End Sub

    ''' <summary>
    ''' SelectionAlignment acts on every paragraph the selection touches, or on the caret's
    ''' paragraph when nothing is selected.
    ''' </summary>
    Private Sub LeftToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LeftToolStripMenuItem.Click
        rtbEditor.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub CenterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CenterToolStripMenuItem.Click
        rtbEditor.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub RightToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RightToolStripMenuItem.Click
        rtbEditor.SelectionAlignment = HorizontalAlignment.Right
    End Sub
#End Region

#Region "INSERT, FIND, TITLE"
    Private Sub miAddComment_Click(sender As Object, e As EventArgs) Handles miAddComment.Click
        Dim comment As String = InputBox("Masukkan komentar:", "Add Comment")
        ' Cancel and empty input both return an empty string, and nothing is inserted.
        If String.IsNullOrEmpty(comment) Then Return

        Dim marked As String = "/* " & comment & " */"
        Dim start As Integer = rtbEditor.SelectionStart
        ' With the selection collapsed, the marker is inserted at the caret and does not replace
        ' selected text.
        rtbEditor.SelectionLength = 0
        rtbEditor.SelectedText = marked
        rtbEditor.Select(start, marked.Length)
        rtbEditor.SelectionColor = Color.Gray
        ' The caret moves just past the marker (19 in the example), and the colour set on that
        ' empty selection keeps text typed next from coming out grey.
        rtbEditor.Select(start + marked.Length, 0)
        rtbEditor.SelectionColor = rtbEditor.ForeColor
    End Sub

    Private Sub miAddTabSpace_Click(sender As Object, e As EventArgs) Handles miAddTabSpace.Click
        rtbEditor.SelectedText = vbTab
    End Sub

    Private Sub miAddTableCellSpace_Click(sender As Object, e As EventArgs) Handles miAddTableCellSpace.Click
        ' Cells of the template's tables are two tabs apart ("PERSANGKAAN PASAL", tab, tab, ":").
        rtbEditor.SelectedText = vbTab & vbTab
    End Sub

    Private Sub FindToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FindToolStripMenuItem.Click
        Dim findText As String = InputBox("Masukkan teks yang ingin dicari:", "Find")
        If String.IsNullOrEmpty(findText) Then
            MessageBox.Show("Teks tidak diinput.", "Find", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' The search starts after the caret or the current selection and wraps to the start once.
        Dim foundIndex As Integer = rtbEditor.Find(findText, rtbEditor.SelectionStart + rtbEditor.SelectionLength, RichTextBoxFinds.None)
        ' Second pass from 0; it can return the same match again when that is the only one in the
        ' text.
        If foundIndex = -1 Then foundIndex = rtbEditor.Find(findText, 0, RichTextBoxFinds.None)
        If foundIndex = -1 Then
            MessageBox.Show("Teks """ & findText & """ tidak ditemukan.", "Find", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' findText.Length is used for the selection, which the case-insensitive match makes the
        ' same length.
        rtbEditor.Select(foundIndex, findText.Length)
        rtbEditor.ScrollToCaret()
        ' The InputBox took focus; giving it back to the editor makes the found selection visible
        ' and ready to type over.
        rtbEditor.Focus()
    End Sub

    Private Sub rtbEditor_TextChanged(sender As Object, e As EventArgs) Handles rtbEditor.TextChanged
        ' Every change to the text, including those from LoadFile, Paste and the colour passes,
        ' refreshes the title.
        UpdateFormTitle()
    End Sub
#End Region

End Class
