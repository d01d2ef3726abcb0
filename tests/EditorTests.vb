''' <summary>Save/Load Project, Exit, font, images, colours, align, inserts, Find and the title.</summary>
Module EditorTests
    ''' <summary>A 6x4 picture in one colour, saved as a PNG file.</summary>
    Private Function RedPicture(Optional path As String = Nothing) As Bitmap
        ' Most tests work on the shared Window; file tests use fresh temp paths, and dialog
        ' replies go through Answer in the order the clicks ask for them, as the four colours
        ' show. Messages.Count checks how many message boxes a test has seen, so a count of 1
        ' means a later step showed none. RedPicture draws a 6x4 solid red bitmap and saves it as
        ' PNG only when a path is given.
        Dim picture As New Bitmap(6, 4)
        Using g = Graphics.FromImage(picture)
            g.Clear(Color.Red)
        End Using
        If path IsNot Nothing Then picture.Save(path, Imaging.ImageFormat.Png)
        Return picture
    End Function

    Public Sub SaveThenLoadProjectKeepsTextAndColour()
        ' A GUID name keeps runs apart, and the .rtf extension matches what Save and Load Project
        ' work with.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".rtf")
        Dim text = "CASE NAME :Operasi Senja" & vbLf & "VERSION :2.1" & vbLf & "Budi merah"
        ' The selection is the last five characters, "merah", which are coloured red before the
        ' save; New then wipes the editor, so the load has to restore everything.
        Type(text, text.Length - 5, 5)
        Answer(Color.Red, file)
        Window.miSetSelectedTextColor.PerformClick()
        Window.msSaveProject.PerformClick()
        Window.NewToolStripMenuItem.PerformClick()
        Answer(file)
        Window.miLoadProject.PerformClick()
        ' Trailing whitespace is ignored in the comparison after the RTF round trip.
        Same(text, Window.rtbEditor.Text.TrimEnd())
        ' The title is built from the CASE NAME and VERSION lines, giving "Operasi Senja" and
        ' "2.1" even without the template's tabs.
        Same("Analyst Notepad | Operasi Senja --2.1", Window.Text)
        ' Length minus 4 selects one character inside "merah", which must still be red after
        ' loading.
        Window.rtbEditor.Select(text.Length - 4, 1)
        Same(Color.Red.ToArgb(), Window.rtbEditor.SelectionColor.ToArgb())
    End Sub

    Public Sub AddImageHandsPictureToEditorOrComplains()
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "bukan gambar")
        Answer(file)
        Window.miAddImage.PerformClick()
        Check(LastMessage().StartsWith("Gagal menambahkan gambar: "), "error for a file that is no picture")
        ' The same path now holds a real PNG. Setting text on the clipboard first means
        ' ContainsImage can only pass if the add put the picture there, and the count of 1 means
        ' no new message appeared.
        RedPicture(file)
        Clipboard.SetText("teks")
        Answer(file)
        Window.msAddImage.PerformClick()
        Same(1, Messages.Count, String.Join("|", Messages))
        Check(Clipboard.ContainsImage(), "the picture is pasted through the clipboard")
    End Sub

    Public Sub PasteImageNeedsAnImage()
        Clipboard.SetText("teks saja")
        Window.msPasteImage.PerformClick()
        Same("Clipboard tidak memiliki gambar.", LastMessage())
        ' After the message for text only, a real image must paste without any further message.
        Clipboard.SetImage(RedPicture())
        Window.miPasteImage.PerformClick()
        Same(1, Messages.Count)
    End Sub

    Public Sub ExitClosesTheWindow()
        Window.msExit.PerformClick()
        Check(Window.IsDisposed, "window closed")
    End Sub

    Public Sub ChangeSelectedFont()
        Type("satu dua", 5, 3)
        Answer(New Font("DejaVu Serif", 20, FontStyle.Bold))
        Window.msChangeSelectedFont.PerformClick()
        ' Start 5 with length 3 selects "dua". The first character is checked to show that the
        ' font change did not spread beyond the selection.
        Same(20.0F, Window.rtbEditor.SelectionFont.Size)
        Check(Window.rtbEditor.SelectionFont.Bold, "bold")
        Window.rtbEditor.Select(0, 1)
        Same(Window.rtbEditor.Font.Size, Window.rtbEditor.SelectionFont.Size)
    End Sub

    Public Sub SelectedAndOverallColours()
        Type("ab", 0, 1)
        Answer(Color.Blue, Color.Yellow, Color.Green, Color.Navy)
        Window.miSetSelectedTextColor.PerformClick()
        Window.miSetSelectedBackColor.PerformClick()
        Same(Color.Blue.ToArgb(), Window.rtbEditor.SelectionColor.ToArgb())
        Same(Color.Yellow.ToArgb(), Window.rtbEditor.SelectionBackColor.ToArgb())
        Window.miSetOverallTextColor.PerformClick()
        Window.miSetOverallBackColor.PerformClick()
        Same(Color.Green.ToArgb(), Window.rtbEditor.ForeColor.ToArgb())
        Same(Color.Navy.ToArgb(), Window.rtbEditor.BackColor.ToArgb())
    End Sub

    Public Sub ColourCancelChangesNothing()
        Type("ab", 0, 1)
        Dim before = Window.rtbEditor.SelectionColor
        Answer(Nothing, Nothing)
        Window.miSetSelectedTextColor.PerformClick()
        Window.miSetOverallBackColor.PerformClick()
        Same(before, Window.rtbEditor.SelectionColor)
        ' Cancelled dialogs must change nothing, so the test expects the editor's back colour to
        ' stay 30,30,30.
        Same(Color.FromArgb(30, 30, 30).ToArgb(), Window.rtbEditor.BackColor.ToArgb())
    End Sub

    Public Sub AlignSelectedParagraph()
        For Each pair In {(Window.CenterToolStripMenuItem, HorizontalAlignment.Center), (Window.RightToolStripMenuItem, HorizontalAlignment.Right), (Window.LeftToolStripMenuItem, HorizontalAlignment.Left)}
            ' The caret sits inside the first paragraph, and the alignment is read back at that
            ' caret.
            Type("judul" & vbLf & "isi", 1)
            pair.Item1.PerformClick()
            Same(pair.Item2, Window.rtbEditor.SelectionAlignment)
        Next
    End Sub

    Public Sub AddCommentMarkedAndColoured()
        Type("ab", 1)
        Answer("cek lagi")
        Window.miAddComment.PerformClick()
        Same("a/* cek lagi */b", Window.rtbEditor.Text)
        Window.rtbEditor.Select(4, 3)
        Same(Color.Gray.ToArgb(), Window.rtbEditor.SelectionColor.ToArgb())
        Answer("")
        Window.miAddComment.PerformClick()
        Same("a/* cek lagi */b", Window.rtbEditor.Text)
    End Sub

    Public Sub TabAndTableCellSpace()
        Type("ab", 1)
        Window.miAddTabSpace.PerformClick()
        Same("a" & vbTab & "b", Window.rtbEditor.Text)
        Window.miAddTableCellSpace.PerformClick()
        ' The caret is after the first tab, so the table cell space adds two more tabs there,
        ' giving three in all.
        Same("a" & vbTab & vbTab & vbTab & "b", Window.rtbEditor.Text)
    End Sub

    Public Sub FindNextMatchWrapsOnce()
        Type("Budi, budi, dan Andi")
        ' Each Find searches after the current selection and ignores case. "Budi" matches at 0 and
        ' "budi" at 6; no match follows offset 6, so the search wraps back to 0.
        For Each expected In {0, 6, 0}
            Answer("budi")
            Window.FindToolStripMenuItem.PerformClick()
            Same(expected, Window.rtbEditor.SelectionStart)
            Same(4, Window.rtbEditor.SelectionLength)
        Next
    End Sub

    Public Sub FindWithNoMatchOrEmptyInput()
        Type("Budi")
        Answer("Sari", "")
        Window.FindToolStripMenuItem.PerformClick()
        Same("Teks ""Sari"" tidak ditemukan.", LastMessage())
        Window.FindToolStripMenuItem.PerformClick()
        Same("Teks tidak diinput.", LastMessage())
    End Sub

    Public Sub TitleFollowsCaseNameAndVersion()
        Window.NewToolStripMenuItem.PerformClick()
        Same("Analyst Notepad | Example Case --1.0.0", Window.Text)
        Type("catatan tanpa kepala")
        ' Text without a CASE NAME line drops the title back to the bare program name.
        Same("Analyst Notepad", Window.Text)
    End Sub
End Module
