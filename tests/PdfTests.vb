''' <summary>Preview PDF through the Word and WebView2 stand-ins, and PDF Size > Paper / Custom.</summary>
Module PdfTests
    ''' <summary>Clicks Preview PDF and returns the text and the page size of the PDF it shows.</summary>
    Private Function Preview() As (Text As String, Size As String)
        Dim copy = IO.Path.GetTempFileName()
        ' The queued action runs on the modal preview form and copies the PDF its WebView2 shows
        ' into the temp file before the form is closed. Because ShowDialog blocks until then, the
        ' copy exists once PerformClick returns.
        Answer(New Action(Of Form)(Sub(f) IO.File.Copy(CType(f, PreviewForm).webView.Source.LocalPath, copy, True)))
        Window.PreviewPDFToolStripMenuItem.PerformClick()
        ' pdfinfo and pdftotext must be on the PATH. The "-" argument makes pdftotext write the
        ' text to standard output.
        Dim info = Run("pdfinfo", copy)
        ' The regex takes the "W x H" points from pdfinfo's "Page size:" line and drops any paper
        ' name after it.
        Return (Run("pdftotext", copy & " -"), Text.RegularExpressions.Regex.Match(info, "Page size:\s+(\S+ x \S+)").Groups(1).Value)
    End Function

    Private Function Run(tool As String, arguments As String) As String
        Dim info As New ProcessStartInfo(tool, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(info)
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    Public Sub PreviewShowsPdfOfTheEditorText()
        Window.rtbEditor.Text = "Laporan (kasus) 42" & vbLf & "baris kedua"
        Answer("A4")
        Window.PaperToolStripMenuItem.PerformClick()
        Dim pdf = Preview()
        Check(pdf.Text.Contains("Laporan (kasus) 42") AndAlso pdf.Text.Contains("baris kedua"), "text in PDF: " & pdf.Text)
        ' A4 is 210 x 297 mm, which is 595.3 x 841.9 points.
        Same("595.3 x 841.9", pdf.Size)
    End Sub

    Public Sub PaperLetterAndLegal()
        Window.rtbEditor.Text = "x"
        Answer("LETTER")
        Window.PaperToolStripMenuItem.PerformClick()
        ' The answer is upper case here and lower case below, so matching the paper name ignores
        ' case. Letter is 8.5 x 11 in, which at 72 points per inch gives 612 x 792.
        Same("612 x 792", Preview().Size)
        Answer("legal")
        Window.PaperToolStripMenuItem.PerformClick()
        Same("612 x 1008", Preview().Size)
    End Sub

    Public Sub PaperUnknownFallsBackToA4()
        Window.rtbEditor.Text = "x"
        Answer("B5")
        Window.PaperToolStripMenuItem.PerformClick()
        Same("Invalid paper size entered. Defaulting to A4.", LastMessage())
        ' An unknown name keeps the A4 size as well as showing the warning.
        Same("595.3 x 841.9", Preview().Size)
    End Sub

    Public Sub CustomSizeInCentimetres()
        Window.rtbEditor.Text = "x"
        Answer("10", "20")
        Window.CustomToolStripMenuItem.PerformClick()
        Same("Custom page size set to 10 cm x 20 cm.", LastMessage())
        ' Worked size: 10 cm x 72 / 2.54 = 283.46, which pdfinfo shows as 283.5, and 20 cm gives
        ' 566.9, shown as 567.
        Same("283.5 x 567", Preview().Size)
        Answer("10", "abc")
        Window.CustomToolStripMenuItem.PerformClick()
        Same("Invalid input. Please enter numeric values.", LastMessage())
        ' A non-numeric height is rejected and the earlier custom size stays in force.
        Same("283.5 x 567", Preview().Size)
    End Sub
End Module
