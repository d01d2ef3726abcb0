Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Core

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub PreviewPDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PreviewPDFToolStripMenuItem.Click
        Try
            ' Buat file sementara .rtf dan .pdf
            Dim tempRtfFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".rtf")
            Dim tempPdfFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".pdf")
            ' Word reads the editor's current content from this RTF copy, not from any saved
            ' project file.
            rtbEditor.SaveFile(tempRtfFile, RichTextBoxStreamType.RichText)

            ' Gunakan Word Interop untuk konversi RTF ke PDF
            Dim wordApp As New Word.Application()
            Dim wordDoc As Word.Document = Nothing

            Try
                ' Word is automated through COM; creating wordApp above already needs Word
                ' installed, and a failure there falls to the outer catch.
                wordDoc = wordApp.Documents.Open(tempRtfFile)

                ' Terapkan ukuran kertas ke semua section
                For Each section As Word.Section In wordDoc.Sections
                    ' The custom size applies only when both dimensions are positive (Word takes
                    ' them in points); otherwise every section gets the chosen standard paper
                    ' size.
                    If customWidth > 0 AndAlso customHeight > 0 Then
                        section.PageSetup.PageWidth = customWidth
                        section.PageSetup.PageHeight = customHeight
                    Else
                        section.PageSetup.PaperSize = selectedPaperSize
                    End If
                Next

                ' Backgroud color
                Dim oleColor As Integer = ColorTranslator.ToOle(rtbEditor.BackColor)

                ' ToleColor turns the editor's back colour into the OLE integer that Word's RGB
                ' property takes, so the PDF pages share the editor's background.
                For Each section As Word.Section In wordDoc.Sections
                    ' A shape in the primary header repeats on every page of its section, which is
                    ' what spreads the colour over each page rather than just the first.
                    Dim shapes As Word.Shapes = section.Headers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes
                    Dim rect As Word.Shape = shapes.AddShape(
            Type:=MsoAutoShapeType.msoShapeRectangle,
            Left:=0,
            Top:=0,
            Width:=wordDoc.PageSetup.PageWidth,
            Height:=wordDoc.PageSetup.PageHeight
        )
                    rect.Fill.ForeColor.RGB = oleColor
                    rect.Line.Visible = MsoTriState.msoFalse
                    ' Placing the rectangle behind the text keeps the body readable on top of the
                    ' coloured page.
                    rect.WrapFormat.Type = Word.WdWrapType.wdWrapBehind
                Next


                ' The PDF is the only output kept from Word; the modified document itself is never
                ' saved.
                wordDoc.ExportAsFixedFormat(tempPdfFile, Word.WdExportFormat.wdExportFormatPDF)

            Catch ex As Exception
                MessageBox.Show("Error generating PDF preview: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Finally still runs before this Return, so Word is shut down and the RTF removed
                ' even on failure, and no preview opens.
                Return
            Finally
                If wordDoc IsNot Nothing Then
                    ' False discards the page-size and rectangle changes, so Word never asks to
                    ' save them.
                    wordDoc.Close(False)
                End If
                ' Quit ends the Word instance started for this preview on success and failure
                ' alike.
                wordApp.Quit()

                If File.Exists(tempRtfFile) Then
                    File.Delete(tempRtfFile)
                End If
            End Try

            ' Tampilkan preview
            Dim previewForm As New PreviewForm(tempPdfFile)
            ' ShowDialog blocks until the preview is closed, so the PDF is only deleted after the
            ' user is done with it.
            previewForm.ShowDialog()

            If File.Exists(tempPdfFile) Then
                File.Delete(tempPdfFile)
            End If

        Catch ex As Exception
            MessageBox.Show("Error generating PDF preview: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub UpdateContextMenuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateContextMenuToolStripMenuItem.Click
        Dim downloadThread As New System.Threading.Thread(AddressOf DownloadFile)
        ' A background thread does not keep the process alive, so closing the form ends a download
        ' still running in DownloadFile.
        downloadThread.IsBackground = True
        downloadThread.Start()

    End Sub
    Private Sub ToolStripStatusLabel8_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel8.Click

    End Sub

    Private Sub LoadLocalContextMenuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadLocalContextMenuToolStripMenuItem.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "JSON Files (*.json)|*.json|All Files (*.*)|*.*"
        ofd.Title = "Pilih file context menu JSON"
        If ofd.ShowDialog() = DialogResult.OK Then
            Dim selectedFile As String = ofd.FileName
            Dim currentPath As String = Application.StartupPath
            Dim targetFile As String = Path.Combine(currentPath, "contextmenu.json")
            ' The chosen file must hold Base64 text; its decoded bytes are read as UTF-8 and
            ' overwrite contextmenu.json. The reload after this Try runs even when decoding fails,
            ' which loads the file that was already in place again.
            Try
                Dim base64Data As String = File.ReadAllText(selectedFile)
                Dim decodedBytes As Byte() = Convert.FromBase64String(base64Data)
                Dim decodedContent As String = Encoding.UTF8.GetString(decodedBytes)
                File.WriteAllText(targetFile, decodedContent)
                MessageBox.Show("File berhasil di-load dan didecode dari: " & selectedFile, "Sukses", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("Terjadi kesalahan saat decode/simpan file: " & ex.Message)
            End Try

            ' Setelah menyimpan file context menu, panggil LoadContextMenuFromJson untuk memuat ulang context menu
            LoadContextMenuFromJson()
        End If
    End Sub

    Private Sub LoadLocalTabToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadLocalTabToolStripMenuItem.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "JSON Files (*.json)|*.json|All Files (*.*)|*.*"
        ofd.Title = "Pilih file tab JSON"
        If ofd.ShowDialog() = DialogResult.OK Then
            Try
                ' The file must hold an object with a "tabs" array of name and url entries;
                ' without "tabs" the list stays Nothing, the loop throws, and the catch reports
                ' it.
                Dim config = Newtonsoft.Json.JsonConvert.DeserializeObject(Of TabConfig)(File.ReadAllText(ofd.FileName))
                For Each tabItem In config.tabs
                    ' A page with the tab's name is used (the empty pages are there for this);
                    ' otherwise a new page is added. A page keeps one web view across reloads.
                    Dim page As TabPage = TabControl1.TabPages.Cast(Of TabPage)().FirstOrDefault(Function(p) p.Text = tabItem.name)
                    ' Names are matched exactly, so a tab name differing only in case gets a new
                    ' page.
                    If page Is Nothing Then
                        page = New TabPage(tabItem.name)
                        TabControl1.TabPages.Add(page)
                    End If
                    Dim view = page.Controls.OfType(Of Microsoft.Web.WebView2.WinForms.WebView2)().FirstOrDefault()
                    If view Is Nothing Then
                        view = New Microsoft.Web.WebView2.WinForms.WebView2() With {.Dock = DockStyle.Fill}
                        page.Controls.Add(view)
                    End If
                    ' Setting Source starts navigation. New Uri throws on a relative or malformed
                    ' address, which ends the loop; tabs handled before it keep their new pages.
                    view.Source = New Uri(tabItem.url)
                Next
            Catch ex As Exception
                MessageBox.Show("Terjadi kesalahan saat memuat file tab: " & ex.Message)
            End Try
        End If
    End Sub

    Private Sub SyntaxColorFormatToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SyntaxColorFormatToolStripMenuItem.Click
        ' The default instance only hides on close, so it keeps the colours picked last time.
        Dim colors As settings = My.Forms.settings
        ' Colouring runs only when the settings dialog ends with OK.
        If colors.ShowDialog() <> DialogResult.OK Then Return

        ' The caller's selection is saved, because each pass below moves the selection to colour a
        ' match.
        Dim selectionStart As Integer = rtbEditor.SelectionStart
        Dim selectionLength As Integer = rtbEditor.SelectionLength
        ' Later patterns are applied over earlier ones, so an e-mail address or URL keeps its own
        ' colour over a username, number or phone inside it. A username's "@" must not follow a
        ' character of a name, which leaves out the "@" of an e-mail address.
        For Each rule In {("(?<![\w.+-])@\w+(\.\w+)*", colors.UsernameColor),
                          ("\b\d{16}\b", colors.NIKColor),
                          ("\+\d[\d -]{6,}\d", colors.PhoneColor),
                          ("[\w.+-]+@[\w-]+(\.[\w-]+)+", colors.EmailColor),
                          ("(https?://|www\.)\S+", colors.URLColor)}
            For Each found As Match In Regex.Matches(rtbEditor.Text, rule.Item1)
                rtbEditor.Select(found.Index, found.Length)
                ' Item2 is the colour from the settings form for this pattern.
                rtbEditor.SelectionColor = rule.Item2
            Next
        Next
        ' Restoring the saved range puts the caret and selection back where the user had them.
        rtbEditor.Select(selectionStart, selectionLength)
    End Sub

    Private Sub ChangeLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeLogToolStripMenuItem.Click

    End Sub

    Private Sub CheckUpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckUpdateToolStripMenuItem.Click

    End Sub

    Private Sub OfficialWebsiteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OfficialWebsiteToolStripMenuItem.Click
        Try
            Process.Start("https://www.product-home.example")
        Catch ex As Exception
            MessageBox.Show("Tidak dapat membuka website: " & ex.Message)
        End Try
    End Sub

    Private Sub OfficialTelegramToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OfficialTelegramToolStripMenuItem.Click
        Try
            Process.Start("https://t.me/ExampleChannel1")
        Catch ex As Exception
            MessageBox.Show("Tidak dapat membuka Telegram: " & ex.Message)
        End Try
    End Sub

    Private Sub aboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles aboutToolStripMenuItem.Click

    End Sub

    Private Sub msAbout_Click(sender As Object, e As EventArgs) Handles msAbout.Click
        ' ToString(3) gives the first three version parts, major.minor.build.
        MessageBox.Show("Analyst Notepad" & vbCrLf &
                        "Versi " & My.Application.Info.Version.ToString(3) & vbCrLf & vbCrLf &
                        "Notepad rich text untuk investigator: mencatat kasus, memformat teks, membuat PDF, " &
                        "dan melakukan lookup domain, IP, IMEI, IMSI, username, serta pencarian kata kunci dari teks yang dipilih.",
                        "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ActivateLicenseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivateLicenseToolStripMenuItem.Click
        ' The prompt only shows the expected layout; ValidateLicense makes the real check.
        Dim licenseKey As String = InputBox("Masukkan license key (AAAA-BBBB-CCCC-DDDD):", "Activate License")
        ' InputBox returns an empty string on Cancel as well as on empty input.
        If String.IsNullOrEmpty(licenseKey) Then
            MessageBox.Show("License key tidak diinput.", "Activate License", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        If ValidateLicense(licenseKey) Then
            MessageBox.Show("License key valid. Aktivasi berhasil.", "Activate License", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("License key tidak valid.", "Activate License", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Keys must be upper case: the pattern accepts only A to Z and 0 to 9, so a lower-case key
    ''' fails the format check and the checksum is never reached.
    ''' </summary>
    Public Function ValidateLicense(licenseKey As String) As Boolean
        ' Struktur: AAAA-BBBB-CCCC-DDDD (dimana setiap bagian menggunakan angka atau huruf)
        Dim pattern As String = "^[A-Z0-9]{4}(-[A-Z0-9]{4}){3}$"

        ' 1. Validasi format
        If Not Regex.IsMatch(licenseKey, pattern) Then Return False

        ' 2. Validasi checksum sederhana (contoh: jumlah semua karakter % 10 == 0)
        Dim checksum As Integer = 0
        ' With the three hyphens removed, each of the 16 characters adds its value: a digit its
        ' own value ('7' adds 7), a letter its place in the alphabet ('C' adds 3).
        For Each ch As Char In licenseKey.Replace("-", "")
            If Char.IsDigit(ch) Then
                checksum += Convert.ToInt32(ch.ToString())
            ElseIf Char.IsLetter(ch) Then
                ' A = 1, B = 2, ..., Z = 26
                checksum += Asc(Char.ToUpper(ch)) - Asc("A"c) + 1
            End If
        Next

        ' A key is valid only when the total ends in 0, for example a total of 40 but not 41.
        Return (checksum Mod 10 = 0)
    End Function

    Private Sub ToolStripProgressBar1_Click(sender As Object, e As EventArgs) Handles ToolStripProgressBar1.Click

    End Sub
    Private Sub TabPage5_Click(sender As Object, e As EventArgs) Handles TabPage5.Click

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components holds the designer-created components; it stays Nothing when the form has
            ' none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base Form dispose run even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
