' Menu handlers on the main editor form that act on the rich text box rtbEditor. They look up the
' selected text as an IMEI or IMSI over HTTP, build browser searches from it, recase or restyle
' it, paste clipboard text, switch colour themes and store PDF page-size choices. Most handlers
' read rtbEditor.SelectedText or SelectionFont first and write the result back through
' SelectedText, so only the highlighted range changes. Every search item goes through OpenSearch
' with its own URL prefix and optional query format. DownloadFile marshals each status update onto
' the UI thread with Invoke, and only after a successful download does it call
' LoadContextMenuFromJson.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports Microsoft.Web.WebView2.Core
Imports Newtonsoft.Json.Linq

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "LOOKUP IMEI, IMSI"


    ''' <summary>
    ''' Sends the trimmed selection as the imei query value, parses the JSON reply and shows a short
    ''' device report. The same report text is shown in a message box and copied to the clipboard.
    ''' The selection is placed into the query string as it stands, with no digit check or escaping.
    ''' </summary>
    Private Sub IMEIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IMEIToolStripMenuItem.Click
        Dim selection As String = Me.rtbEditor.SelectedText.Trim()

        ' Trim runs first, so a selection made only of spaces or line breaks also stops here,
        ' before any network call is made.
        If selection = "" Then
            MessageBox.Show("Silakan pilih IMEI pada selection.",
                        "Lookup IMEI",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
            Return
        End If

        ' A network error, a body that is not a JSON object, or a missing key all fall into the
        ' single Catch below. In that case nothing is copied, and the exception message is shown
        ' instead.
        Try
            Dim url As String =
            $"https://kelpom-imei-checker1.p.rapidapi.com/api?service=model&imei={selection}"

            ' DownloadString is synchronous, so the form stays unresponsive until the service
            ' answers or the request fails.
            Using client As New WebClient()
                client.Headers.Add("X-RapidAPI-Host", "kelpom-imei-checker1.p.rapidapi.com")
                client.Headers.Add("X-RapidAPI-Key", "YOUR_RAPIDAPI_KEY") ' Ganti dengan API key kamu

                ' JObject.Parse throws when the body is a JSON array or not JSON at all, such as
                ' an HTML error page. That exception is reported by the Catch.
                Dim json As JObject = JObject.Parse(client.DownloadString(url))

                Dim output As New StringBuilder()
                output.AppendLine($"IMEI: {selection}")

                ' When the "valid" key is absent, the indexer returns Nothing and calling ToObject
                ' on it raises a NullReferenceException, which the Catch reports. The lookup does
                ' not fall back to the invalid branch in that case.
                If json("valid").ToObject(Of Boolean)() Then
                    ' The nested "model" object and its device, brand and model_nb keys are read
                    ' only when valid is true. A missing key aborts the whole report rather than
                    ' printing partial lines.
                    output.AppendLine($"DEVICE: {json("model")("device").ToString()}")
                    output.AppendLine($"BRAND: {json("model")("brand").ToString()}")
                    output.AppendLine($"MODEL NUMBER: {json("model")("model_nb").ToString()}")
                Else
                    output.AppendLine("Error: IMEI invalid")
                End If

                Dim finalText As String = output.ToString()

                MessageBox.Show(finalText,
                            "IMEI Lookup",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)

                ' The clipboard is written only after the message box closes. The report is never
                ' empty because it always starts with the IMEI line, so SetText always has text to
                ' copy.
                Clipboard.SetText(finalText)
            End Using

        Catch ex As Exception
            MessageBox.Show("Error mengambil data IMEI: " & ex.Message,
                        "Lookup IMEI",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Splits the selection into a 3-character MCC and a 3- or 2-character MNC candidate. It then
    ''' downloads a public MCC/MNC JSON list and picks the first record that matches, trying the
    ''' 3-character MNC before the 2-character one. The matched record is formatted into a report,
    ''' and the remaining characters are shown as the MSIN.
    ''' </summary>
    Private Sub IMSIToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IMSIToolStripMenuItem.Click
        Dim selection As String = Me.rtbEditor.SelectedText.Trim()

        If selection = "" Then
            MessageBox.Show("Silakan pilih IMSI pada selection.",
                        "Lookup IMSI",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)
            Return
        End If

        ' With five characters guaranteed, Substring(0, 3) and Substring(3, 2) below stay in
        ' range. Only length is checked, so letters or punctuation pass through to the list
        ' search.
        If selection.Length < 5 Then
            MessageBox.Show("IMSI tidak valid.",
                        "Lookup IMSI",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
            Return
        End If

        ' Ambil MCC, MNC 2 digit, dan MNC 3 digit
        Dim mcc As String = selection.Substring(0, 3)
        ' For "123456789012345", mcc is "123", mnc3 is "456" and mnc2 is "45". Both MNC candidates
        ' start empty so that short input leaves them defined.
        Dim mnc3 As String = ""
        Dim mnc2 As String = ""
        ' With exactly five characters, mnc3 stays empty. The first pass can then only match a
        ' record whose mnc text is empty.
        If selection.Length >= 6 Then mnc3 = selection.Substring(3, 3)
        ' This condition is always true here because of the length check above; it keeps the two
        ' assignments symmetric.
        If selection.Length >= 5 Then mnc2 = selection.Substring(3, 2)

        Try
            Dim jsonUrl As String =
            "https://raw.githubusercontent.com/pbakondy/mcc-mnc-list/refs/heads/master/mcc-mnc-list.json"

            ' The list is downloaded again on every click, with no caching between lookups. The
            ' User-Agent header is sent with the request.
            Dim jsonData As String = ""
            Using client As New WebClient()
                client.Headers.Add("User-Agent", "AnalystNotepad")
                jsonData = client.DownloadString(jsonUrl)
            End Using

            ' Parse sebagai JArray
            Dim mccList As JArray = JArray.Parse(jsonData)

            ' foundObj holds the matched record and usedMnc records which candidate matched. Only
            ' usedMnc's length is used later, to decide where the MSIN starts.
            Dim foundObj As JObject = Nothing
            Dim usedMnc As String = ""

            ' Cari MNC 3 digit dulu
            For Each item As JObject In mccList
                ' The comparison is an exact string match, so leading zeros and the number of
                ' digits must agree with the list. A record lacking "mcc" or "mnc" makes ToString
                ' throw, which ends the whole lookup in the Catch.
                If item("mcc").ToString() = mcc AndAlso item("mnc").ToString() = mnc3 Then
                    foundObj = item
                    usedMnc = mnc3
                    Exit For
                End If
            Next

            ' Kalau 3 digit ngga ketemu, cari 2 digit
            If foundObj Is Nothing Then
                ' Runs only when no record matched the 3-character MNC. For example, "45" is tried
                ' when no record for MCC "123" has MNC "456".
                For Each item As JObject In mccList
                    If item("mcc").ToString() = mcc AndAlso item("mnc").ToString() = mnc2 Then
                        foundObj = item
                        usedMnc = mnc2
                        Exit For
                    End If
                Next
            End If

            ' Susun hasil
            Dim output As String = ""

            If foundObj IsNot Nothing Then
                Dim msin As String
                ' The MSIN is everything after MCC plus MNC. For "123456789012345" it is
                ' "789012345" after a 3-character match and "6789012345" after a 2-character
                ' match. A 5-character input matched on two digits gives an empty MSIN, because
                ' Substring at the string's length returns empty.
                If usedMnc.Length = 3 Then
                    msin = selection.Substring(6)
                Else
                    msin = selection.Substring(5)
                End If

                ' Optional fields fall back to "N/A" only when the key is absent. A key present
                ' with a JSON null is not Nothing here, so it prints as empty text.
                Dim countryName As String = If(foundObj("countryName") IsNot Nothing, foundObj("countryName").ToString(), "N/A")
                Dim operatorName As String = If(foundObj("operator") IsNot Nothing, foundObj("operator").ToString(), "N/A")
                Dim brandName As String = If(foundObj("brand") IsNot Nothing, foundObj("brand").ToString(), "N/A")
                Dim statusName As String = If(foundObj("status") IsNot Nothing, foundObj("status").ToString(), "N/A")
                Dim bandsName As String = If(foundObj("bands") IsNot Nothing, foundObj("bands").ToString(), "N/A")
                Dim notesName As String = If(foundObj("notes") IsNot Nothing, foundObj("notes").ToString(), "N/A")

                Dim sb As New Text.StringBuilder()
                sb.AppendLine("📡 IMSI Lookup Result")
                sb.AppendLine()
                sb.AppendLine($"IMSI: {selection}")
                sb.AppendLine($"MCC: {mcc} ({countryName})")
                ' The MNC shown comes from the matched record, not from the selection.
                sb.AppendLine($"MNC: {foundObj("mnc").ToString()}")
                sb.AppendLine($"MSIN: {msin}")
                sb.AppendLine($"Operator: {operatorName}")
                sb.AppendLine($"Brand: {brandName}")
                sb.AppendLine($"Status: {statusName}")
                sb.AppendLine($"Bands: {bandsName}")
                sb.AppendLine($"Notes: {notesName}")
                output = sb.ToString()
            Else
                ' When neither pass matches, this message is still shown and copied, like a
                ' successful report.
                output = $"Tidak ditemukan data untuk IMSI: {selection}"
            End If

            MessageBox.Show(output,
                        "IMSI Lookup",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Information)

            ' Clipboard.SetText sits inside the Try, so a clipboard failure is reported with the
            ' same "Error" message as a download failure.
            Clipboard.SetText(output)

        Catch ex As Exception
            MessageBox.Show("Error mengambil data IMSI: " & ex.Message,
                        "Lookup IMSI",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Error)
        End Try
    End Sub
#End Region


#Region "WINDOW, SEARCH"
    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click
        ' The template's first two lines, "CASE NAME<tab>:Example Case" and
        ' "VERSION<tab><tab>:1.0.0", are in the shape UpdateFormTitle's patterns read. They would
        ' yield the case name "Example Case" and the version "1.0.0".
        Dim formatText As String = "CASE NAME" & vbTab & ":Example Case" & vbCrLf &
                      "VERSION" & vbTab & vbTab & ":1.0.0" & vbCrLf &
                      "ANALYST NAME:" & vbCrLf &
                      "CASE DESC" & vbTab & ":" & vbCrLf &
                      "=============== DATA DUKCAPIL ===================" & vbCrLf & vbCrLf & vbCrLf &
                       "======= DATA OSINT, MEDSOS DAN ECOMMERCE ========" & vbCrLf & vbCrLf & vbCrLf &
                       "=================== DATA LANNYA =================" & vbCrLf & vbCrLf & vbCrLf &
                       "================= DATA PENYIDIKAN ===============" & vbCrLf &
                       "PERSANGKAAN PASAL" & vbTab & vbTab & ":" & vbCrLf &
                       "KETERKAITAN / PERAN" & vbTab & vbTab & ":" & vbCrLf &
                       "TARGET PENYITAAN" & vbTab & vbTab & ":"


        ' Assigning Text replaces the whole document, and any existing formatting is lost with it.
        rtbEditor.Text = formatText
        ' Set after the text is assigned, so the fresh template ends up marked as unsaved-free
        ' even if changing the text flags the document as dirty.
        isDirty = False
    End Sub
    Private Sub NewWindowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewWindowToolStripMenuItem.Click


        ' Each window is a separate Form1 instance with its own editor and state. Show is
        ' non-modal, so both windows stay usable.
        Dim newForm As New Form1()

        newForm.Show()
    End Sub
    ''' <summary>
    ''' Opens the search URL for the selection. queryFormat builds the query around the selection
    ''' ({0}) before it is escaped, such as a quoted phrase for an exact match.
    ''' </summary>
    Private Sub OpenSearch(urlTemplate As String, Optional queryFormat As String = "{0}")
        ' The selection is trimmed, so surrounding spaces and line breaks never reach the query.
        ' The prompt below appears for both map and keyword searches.
        Dim selection As String = Me.rtbEditor.SelectedText.Trim()

        If String.IsNullOrEmpty(selection) Then
            MessageBox.Show("Silakan pilih query pada selection.", "Lookup Maps", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' The format is applied before escaping, so the quotes, colons, parentheses and spaces it
        ' adds are percent-encoded together with the selection. Example: "Jane Roe" with the
        ' format "{0}" in quotes becomes "Jane Roe" in quotes, which is sent as %22Jane%20Roe%22.
        Dim encodedQuery As String = Uri.EscapeDataString(String.Format(queryFormat, selection))
        ' The template is joined by plain concatenation, so each template must end exactly where
        ' the query value belongs, usually right after "=".
        Dim url As String = urlTemplate & encodedQuery

        ' Process.Start hands the URL to the system to open. Nothing comes back to the editor, and
        ' a failure here is not caught in this method.
        Process.Start(url)
    End Sub

    Private Sub GoogleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GoogleToolStripMenuItem.Click
        ' Map handlers pass only a URL prefix. The default format "{0}" sends the escaped
        ' selection unchanged.
        OpenSearch("https://www.google.com/maps/search/?api=1&query=")
    End Sub

    Private Sub BingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BingToolStripMenuItem.Click
        OpenSearch("https://www.bing.com/maps?q=")
    End Sub

    Private Sub AppleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AppleToolStripMenuItem.Click
        OpenSearch("https://maps.apple.com/?q=")

    End Sub
    Private Sub YandexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles YandexToolStripMenuItem.Click
        OpenSearch("https://yandex.com/maps/?text=")
    End Sub

    Private Sub ArcgisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArcgisToolStripMenuItem.Click
        OpenSearch("https://www.arcgis.com/home/webmap/viewer.html?find=")
    End Sub

    Private Sub EarthEngineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EarthEngineToolStripMenuItem.Click
        OpenSearch("https://earthengine.google.com/?q=")
    End Sub

    Private Sub SentinelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SentinelToolStripMenuItem.Click
        OpenSearch("https://sentinel-hub.com/search/?query=")
    End Sub

    Private Sub ToolforgeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolforgeToolStripMenuItem.Click
        OpenSearch("https://toolforge.org/?q=")
    End Sub

    Private Sub FlickrToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FlickrToolStripMenuItem.Click
        OpenSearch("https://www.flickr.com/search/?text=")
    End Sub

    Private Sub PastvuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PastvuToolStripMenuItem.Click
        OpenSearch("https://www.pastvu.com/search/?q=")
    End Sub

    Private Sub ZoomEarthToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZoomEarthToolStripMenuItem.Click
        OpenSearch("https://zoom.earth/?query=")
    End Sub

    Private Sub PeakFinderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PeakFinderToolStripMenuItem.Click
        OpenSearch("https://peakfinder.org/search.php?search=")
    End Sub

    Private Sub WikiMapiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WikiMapiaToolStripMenuItem.Click
        ' Here the query lands after "#" in the URL fragment. It is appended in the same way as
        ' for the other templates.
        OpenSearch("https://wikimapia.org/#lang=en&search=")
    End Sub

    Private Sub CopernixToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopernixToolStripMenuItem.Click
        OpenSearch("https://www.copernix.io/?query=")
    End Sub

    Private Sub Strava4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Strava4ToolStripMenuItem.Click
        OpenSearch("https://strava4.com/search?query=")
    End Sub

    Private Sub OpenStreetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenStreetToolStripMenuItem.Click
        OpenSearch("https://www.openstreetmap.org/search?query=")
    End Sub

    Private Sub OneMillionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OneMillionToolStripMenuItem.Click
        OpenSearch("https://onemillionmaps.com/search?query=")
    End Sub

    Private Sub CitiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CitiesToolStripMenuItem.Click
        OpenSearch("https://www.cities.com/search?query=")
    End Sub

    Private Sub KartaViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KartaViewToolStripMenuItem.Click
        OpenSearch("https://kartaview.org/?q=")
    End Sub

    Private Sub MapIllaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MapIllaryToolStripMenuItem.Click
        OpenSearch("https://www.mapillary.com/app/?q=")
    End Sub

    ' Search Keyword
    Private Sub ExactMatchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExactMatchToolStripMenuItem.Click
        ' In Visual Basic, the doubled quotes produce a format of the selection wrapped in literal
        ' quote marks, so the search asks for the exact phrase.
        OpenSearch("https://www.google.com/search?q=", """{0}""")
    End Sub

    Private Sub ContainsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ContainsToolStripMenuItem.Click
        OpenSearch("https://www.google.com/search?q=")
    End Sub

    Private Sub SearchAllSosmedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchAllSosmedToolStripMenuItem.Click
        ' Quotes the selection and ORs it with a group of site: filters. The whole expression is
        ' escaped as one query value.
        OpenSearch("https://www.google.com/search?q=", """{0}"" (site:facebook.com OR site:instagram.com OR site:x.com OR site:twitter.com OR site:tiktok.com OR site:linkedin.com OR site:youtube.com)")
    End Sub

    Private Sub SearchInUrlToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchInUrlToolStripMenuItem.Click
        ' The operator prefix is escaped along with the selection, so the colon is sent as %3A
        ' inside the q value.
        OpenSearch("https://www.google.com/search?q=", "inurl:{0}")
    End Sub

    Private Sub SearchInTitleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchInTitleToolStripMenuItem.Click
        OpenSearch("https://www.google.com/search?q=", "intitle:{0}")
    End Sub

    Private Sub SearchInAllDocToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchInAllDocToolStripMenuItem.Click
        ' The selection is left unquoted here and combined with an OR group of filetype: filters.
        OpenSearch("https://www.google.com/search?q=", "{0} (filetype:pdf OR filetype:doc OR filetype:docx OR filetype:xls OR filetype:xlsx OR filetype:ppt OR filetype:pptx)")
    End Sub

#End Region
    Private Sub client_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs)

    End Sub
    ''' <summary>
    ''' Writes a JSON file into the application folder and then rebuilds the context menu from it.
    ''' Every UI change goes through Me.Invoke, which lets this run on a worker thread. Invoke waits
    ''' until the UI thread has run each delegate, and it needs the form's window handle to exist.
    ''' </summary>
    Private Sub DownloadFile()
        Dim fileUrl As String = "https://updates.example/contexmenu.json" ' Ganti dengan URL file yang ingin diunduh
        Dim fileName As String = "contextmenu.json" ' Nama file yang akan disimpan
        ' Because the file sits in Application.StartupPath under a fixed name, each successful
        ' download replaces the previous copy.
        Dim filePath As String = System.IO.Path.Combine(Application.StartupPath, fileName) ' Lokasi file yang akan disimpan

        ' Update UI di thread utama sebelum memulai operasi
        Me.Invoke(Sub()
                      ToolStripStatusLabel8.Text = "Sedang mendownload contextmenu..."
                  End Sub)

        ' Memastikan bahwa protokol keamanan yang lebih baru digunakan
        Try
            ' ServicePointManager.SecurityProtocol is process-wide. Setting it affects every later
            ' WebClient request in this application, including the IMEI and IMSI lookups. The
            ' empty Catch keeps going on runtimes that reject these values.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
        Catch ex As Exception
            ' Abaikan error jika SecurityProtocolType.Tls12 tidak didukung pada .NET Framework yang lebih lama
        End Try

        ' LoadContextMenuFromJson is reached only on the success path. On failure, only the status
        ' label changes and the existing menu is left as it was.
        Try
            Using client As New WebClient()
                ' Mengunduh file
                client.DownloadFile(fileUrl, filePath)
            End Using

            ' Update UI di thread utama setelah download selesai
            Me.Invoke(Sub()
                          ToolStripStatusLabel8.Text = "Download selesai. Memuat context menu..."
                          ' This runs on the UI thread after DownloadFile has returned, so the
                          ' loader sees the complete file. It can also build menu items without
                          ' crossing threads.
                          LoadContextMenuFromJson() ' Memuat context menu setelah file didownload
                      End Sub)

        Catch ex As Exception
            ' Update UI untuk menampilkan pesan error
            Me.Invoke(Sub()
                          ToolStripStatusLabel8.Text = "Download contextmenu gagal: " & ex.Message
                      End Sub)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the window title from the first "CASE NAME" and "VERSION" lines of the document.
    ''' Multiline mode lets ^ and $ match at each line. \s* accepts tabs or spaces before and after
    ''' the colon, and Trim also drops a trailing carriage return if one is captured. For the New
    ''' template, the title becomes "Analyst Notepad | Example Case --1.0.0". If either value is
    ''' missing or blank, the plain title is used.
    ''' </summary>
    Private Sub UpdateFormTitle()
        Dim caseName As String = ""
        Dim version As String = ""

        ' Cari nilai CASE NAME
        Dim caseMatch = Regex.Match(rtbEditor.Text, "^CASE NAME\s*:\s*(.+)$", RegexOptions.Multiline)
        If caseMatch.Success Then
            caseName = caseMatch.Groups(1).Value.Trim()
        End If

        ' Cari nilai VERSION
        Dim versionMatch = Regex.Match(rtbEditor.Text, "^VERSION\s*:\s*(.+)$", RegexOptions.Multiline)
        If versionMatch.Success Then
            version = versionMatch.Groups(1).Value.Trim()
        End If

        ' Update text form
        If Not String.IsNullOrEmpty(caseName) AndAlso Not String.IsNullOrEmpty(version) Then
            Me.Text = "Analyst Notepad | " & caseName & " --" & version
        Else
            Me.Text = "Analyst Notepad"
        End If
    End Sub
    Private Sub BoldToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BoldToolStripMenuItem.Click
        ' A RichTextBox returns Nothing for SelectionFont when the selection spans more than one
        ' font. In that case this handler and the style handlers below do nothing.
        Dim selectionFont As Font = rtbEditor.SelectionFont
        ' Periksa apakah selectionFont tidak null sebelum mencoba akses properti Bold dan Style.
        If selectionFont IsNot Nothing Then
            Dim newStyle As FontStyle

            ' Only the Bold bit is flipped and the other style bits are kept. For example,
            ' Bold|Italic becomes Italic, and Underline becomes Bold|Underline.
            If selectionFont.Bold Then
                ' Jika teks saat ini sudah bold, hapus gaya Bold
                newStyle = selectionFont.Style And Not FontStyle.Bold
            Else
                ' Jika teks saat ini tidak bold, tambahkan gaya Bold
                newStyle = selectionFont.Style Or FontStyle.Bold
            End If

            ' Buat font baru dengan gaya yang diperbarui dan terapkan ke teks yang dipilih
            rtbEditor.SelectionFont = New Font(selectionFont.FontFamily, selectionFont.Size, newStyle)
        End If
    End Sub
    ''' <summary>
    ''' Not a toggle: it always sets the Consolas family and keeps the current size and style.
    ''' Choosing it again leaves the text unchanged.
    ''' </summary>
    Private Sub MonoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonoToolStripMenuItem.Click
        ' Dapatkan font teks yang dipilih di RichTextBox
        Dim selectionFont As Font = rtbEditor.SelectionFont

        ' Periksa apakah selectionFont tidak null sebelum mencoba akses properti FontFamily, Size, dan Style.
        If selectionFont IsNot Nothing Then
            ' Buat font baru dengan FontFamily "Consolas" dan gaya yang sama seperti font saat ini
            Dim newFont As New Font("Consolas", selectionFont.Size, selectionFont.Style)

            ' Terapkan font baru (Consolas) ke teks yang dipilih di RichTextBox
            rtbEditor.SelectionFont = newFont
        End If
    End Sub
    ''' <summary>
    ''' Flips only the Italic bit, in the same way as Bold, so bold or underline on the selection
    ''' survives.
    ''' </summary>
    Private Sub ItalicToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItalicToolStripMenuItem.Click
        ' Dapatkan font teks yang sedang dipilih di RichTextBox
        Dim selectionFont As Font = rtbEditor.SelectionFont

        ' Periksa apakah selectionFont tidak null
        If selectionFont IsNot Nothing Then
            Dim newStyle As FontStyle

            ' Jika font saat ini sudah italik, hilangkan gaya Italic
            If selectionFont.Italic Then
                newStyle = selectionFont.Style And Not FontStyle.Italic
            Else
                ' Jika font saat ini tidak italik, tambahkan gaya Italic
                newStyle = selectionFont.Style Or FontStyle.Italic
            End If

            ' Buat font baru dengan gaya yang telah diperbarui dan terapkan ke RichTextBox
            rtbEditor.SelectionFont = New Font(selectionFont.FontFamily, selectionFont.Size, newStyle)
        End If
    End Sub

    ''' <summary>
    ''' Flips only the Underline bit. A mixed-font selection is skipped because SelectionFont is
    ''' Nothing.
    ''' </summary>
    Private Sub UnderlineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnderlineToolStripMenuItem.Click
        ' Dapatkan font teks yang sedang dipilih di RichTextBox
        Dim selectionFont As Font = rtbEditor.SelectionFont

        ' Periksa apakah selectionFont tidak null
        If selectionFont IsNot Nothing Then
            Dim newStyle As FontStyle

            ' Jika teks yang dipilih sudah memiliki gaya underline, hilangkan gaya tersebut.
            If selectionFont.Underline Then
                newStyle = selectionFont.Style And Not FontStyle.Underline
            Else
                ' Jika teks yang dipilih belum memiliki gaya underline, tambahkan gaya tersebut.
                newStyle = selectionFont.Style Or FontStyle.Underline
            End If

            ' Buat font baru dengan gaya yang telah diperbarui (dengan atau tanpa underline) 
            ' dan terapkan ke RichTextBox
            rtbEditor.SelectionFont = New Font(selectionFont.FontFamily, selectionFont.Size, newStyle)
        End If
    End Sub


    ''' <summary>
    ''' ToUpper uses the current culture's casing rules. With no selection, an empty string replaces
    ''' an empty string, so nothing is inserted.
    ''' </summary>
    Private Sub UPPERCASEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UPPERCASEToolStripMenuItem.Click
        Dim selectedText As String = rtbEditor.SelectedText
        rtbEditor.SelectedText = selectedText.ToUpper()
    End Sub

    Private Sub LowercaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LowercaseToolStripMenuItem.Click
        Dim selectedText As String = rtbEditor.SelectedText
        rtbEditor.SelectedText = selectedText.ToLower()
    End Sub

    ''' <summary>
    ''' Swaps the case of each letter and copies every other character as is. For example, "aB1-c"
    ''' becomes "Ab1-C".
    ''' </summary>
    Private Sub TOOGLECASEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TOOGLECASEToolStripMenuItem.Click
        Dim selectedText As String = rtbEditor.SelectedText
        Dim toggledText As New StringBuilder

        For Each ch As Char In selectedText
            If Char.IsUpper(ch) Then
                toggledText.Append(Char.ToLower(ch))
            ElseIf Char.IsLower(ch) Then
                toggledText.Append(Char.ToUpper(ch))
            Else
                toggledText.Append(ch)
            End If
        Next

        rtbEditor.SelectedText = toggledText.ToString()

    End Sub

    Private Sub CapitalizeEachWordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CapitalizeEachWordToolStripMenuItem.Click
        ' Splits on the space character only, so a word after a tab or line break is not treated
        ' as a new word. Empty pieces from repeated spaces are kept, so Join restores the original
        ' spacing.
        Dim words() As String = rtbEditor.SelectedText.Split(New Char() {" "c})

        For i As Integer = 0 To words.Length - 1
            ' Ubah huruf pertama dari setiap kata menjadi uppercase
            If words(i).Length > 0 Then
                ' Upper-cases the first character and lower-cases the rest of each piece. For
                ' example, "hELLO wORLD" becomes "Hello World" and "McDonald" becomes "Mcdonald".
                words(i) = Char.ToUpper(words(i)(0)) & words(i).Substring(1).ToLower()
            End If
        Next

        ' Gabungkan kata-kata yang telah diubah menjadi satu teks
        rtbEditor.SelectedText = String.Join(" ", words)

    End Sub

    ''' <summary>
    ''' Treats the whole selection as one sentence. For example, "HELLO. WORLD" becomes "Hello.
    ''' world", because only the very first character is capitalised.
    ''' </summary>
    Private Sub SentenceCaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SentenceCaseToolStripMenuItem.Click
        Dim selectedText As String = rtbEditor.SelectedText

        ' Ubah huruf pertama dari teks menjadi uppercase
        If selectedText.Length > 0 Then
            Dim firstChar As String = selectedText.Substring(0, 1).ToUpper()

            ' Ubah teks sisanya menjadi lowercase
            Dim remainingText As String = ""
            If selectedText.Length > 1 Then
                remainingText = selectedText.Substring(1).ToLower()
            End If

            ' Gabungkan huruf pertama yang sudah di-uppercase dengan teks sisanya yang sudah di-lowercase
            rtbEditor.SelectedText = firstChar & remainingText
        End If


    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached elsewhere. It inserts
    ''' the clipboard's plain text (TextDataFormat.Text) at the selection, replacing whatever is
    ''' selected.
    ''' </summary>
    Private Sub PasteFormattingToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' Periksa apakah clipboard memiliki format teks
        If Clipboard.ContainsText(TextDataFormat.Text) Then
            ' Ambil teks dari clipboard
            Dim textFromClipboard As String = Clipboard.GetText(TextDataFormat.Text)
            ' Paste teks dengan pemformatan dari clipboard
            rtbEditor.SelectedText = textFromClipboard
        Else
            MessageBox.Show("Clipboard tidak mengandung teks.", "Paste Formatting", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' ContainsText and GetText without arguments check and read Unicode text. The inserted text
    ''' takes the formatting at the insertion point.
    ''' </summary>
    Private Sub PasteTextOnlyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteTextOnlyToolStripMenuItem.Click
        ' Periksa apakah clipboard memiliki format teks
        If Clipboard.ContainsText Then
            ' Ambil teks dari clipboard
            Dim textFromClipboard As String = Clipboard.GetText()
            ' Paste hanya teks saja
            rtbEditor.SelectedText = textFromClipboard
        Else
            MessageBox.Show("Clipboard tidak mengandung teks.", "Paste Text Only", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub


    Private Sub rtbEditor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbEditor.KeyPress

    End Sub
    ''' <summary>
    ''' Refreshes all status-bar counters. KeyDown fires before the key changes the text, so these
    ''' values describe the document as it was just before the keystroke.
    ''' </summary>
    Private Sub rtbEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles rtbEditor.KeyDown
        ToolStripStatusLabel1.Text = "Chars: " & rtbEditor.TextLength.ToString()

        Dim text As String = rtbEditor.Text.Trim()
        ' Whitespace runs count as one separator, and empty text is given an empty array so it
        ' counts zero words. For example, "a  b" followed by a line break and "c" counts 3.
        Dim words As String() = If(text = "", New String() {}, Regex.Split(text, "\s+"))
        ToolStripStatusLabel2.Text = "Words: " & words.Length.ToString()

        Dim lines As String() = rtbEditor.Lines
        ToolStripStatusLabel3.Text = "Lines: " & lines.Length.ToString()

        Dim currentPosition As Integer = rtbEditor.SelectionStart
        Dim lineIndex As Integer = rtbEditor.GetLineFromCharIndex(currentPosition)
        Dim lineStart As Integer = rtbEditor.GetFirstCharIndexFromLine(lineIndex)

        ToolStripStatusLabel4.Text = "Line: " & (lineIndex + 1).ToString()
        ' The column is the caret's offset from the first character of its line plus one. A caret
        ' at the start of a line shows column 1.
        ToolStripStatusLabel5.Text = "Column: " & (currentPosition - lineStart + 1).ToString()

        Dim selectedText As String = rtbEditor.SelectedText.Trim()
        Dim selectedWords As String() = If(selectedText = "", New String() {}, Regex.Split(selectedText, "\s+"))
        ' Counts words in the trimmed selection, while Selected Chars below counts the raw
        ' selection length, including any surrounding whitespace.
        ToolStripStatusLabel6.Text = "Selected: " & selectedWords.Length.ToString()

        ' Update for Selected Chars
        ToolStripStatusLabel7.Text = "Selected Chars: " & rtbEditor.SelectedText.Length.ToString()

    End Sub

    ''' <summary>
    ''' The same computation as KeyDown, run after the key has taken effect, so the bar ends up
    ''' showing the current state.
    ''' </summary>
    Private Sub rtbEditor_KeyUp(sender As Object, e As KeyEventArgs) Handles rtbEditor.KeyUp
        ToolStripStatusLabel1.Text = "Chars: " & rtbEditor.TextLength.ToString()

        Dim text As String = rtbEditor.Text.Trim()
        Dim words As String() = If(text = "", New String() {}, Regex.Split(text, "\s+"))
        ToolStripStatusLabel2.Text = "Words: " & words.Length.ToString()

        Dim lines As String() = rtbEditor.Lines
        ToolStripStatusLabel3.Text = "Lines: " & lines.Length.ToString()

        Dim currentPosition As Integer = rtbEditor.SelectionStart
        Dim lineIndex As Integer = rtbEditor.GetLineFromCharIndex(currentPosition)
        Dim lineStart As Integer = rtbEditor.GetFirstCharIndexFromLine(lineIndex)

        ToolStripStatusLabel4.Text = "Line: " & (lineIndex + 1).ToString()
        ToolStripStatusLabel5.Text = "Column: " & (currentPosition - lineStart + 1).ToString()

        Dim selectedText As String = rtbEditor.SelectedText.Trim()
        Dim selectedWords As String() = If(selectedText = "", New String() {}, Regex.Split(selectedText, "\s+"))
        ToolStripStatusLabel6.Text = "Selected: " & selectedWords.Length.ToString()

        ' Update for Selected Chars
        ToolStripStatusLabel7.Text = "Selected Chars: " & rtbEditor.SelectedText.Length.ToString()

    End Sub

    Private Sub AutoSelectionWordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoSelectionWordToolStripMenuItem.Click
        ' Toggle AutoWordSelection
        rtbEditor.AutoWordSelection = Not rtbEditor.AutoWordSelection

        ' Update the checked state of the ToolStripMenuItem
        AutoSelectionWordToolStripMenuItem.Checked = rtbEditor.AutoWordSelection
    End Sub

    ''' <summary>
    ''' As with AutoWordSelection, Checked is copied from the control's new WordWrap value.
    ''' </summary>
    Private Sub WordWrapToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WordWrapToolStripMenuItem.Click
        ' Toggle WordWrap
        rtbEditor.WordWrap = Not rtbEditor.WordWrap

        ' Update the checked state of the ToolStripMenuItem
        WordWrapToolStripMenuItem.Checked = rtbEditor.WordWrap
    End Sub


    ''' <summary>
    ''' Each theme sets only the editor's background and default text colour. Nothing is saved, so
    ''' the choice lasts only for this window.
    ''' </summary>
    Private Sub DarkToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DarkToolStripMenuItem.Click
        rtbEditor.BackColor = Color.FromArgb(30, 30, 30)
        rtbEditor.ForeColor = Color.White
    End Sub

    Private Sub LightToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LightToolStripMenuItem.Click
        rtbEditor.BackColor = Color.White
        rtbEditor.ForeColor = Color.Black
    End Sub

    Private Sub SolarizedDarkToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolarizedDarkToolStripMenuItem.Click
        rtbEditor.BackColor = ColorTranslator.FromHtml("#002b36")
        rtbEditor.ForeColor = ColorTranslator.FromHtml("#839496")
    End Sub

    Private Sub SolarizedLightToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolarizedLightToolStripMenuItem.Click
        rtbEditor.BackColor = ColorTranslator.FromHtml("#fdf6e3")
        rtbEditor.ForeColor = ColorTranslator.FromHtml("#657b83")
    End Sub

    Private Sub MonokaiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MonokaiToolStripMenuItem.Click
        rtbEditor.BackColor = ColorTranslator.FromHtml("#272822")
        rtbEditor.ForeColor = ColorTranslator.FromHtml("#f8f8f2")
    End Sub

    Private Sub DraculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DraculaToolStripMenuItem.Click
        rtbEditor.BackColor = ColorTranslator.FromHtml("#282a36")
        rtbEditor.ForeColor = ColorTranslator.FromHtml("#f8f8f2")
    End Sub

    Private Sub TwilightToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TwilightToolStripMenuItem.Click
        rtbEditor.BackColor = ColorTranslator.FromHtml("#141414")
        rtbEditor.ForeColor = ColorTranslator.FromHtml("#e6e6e6")
    End Sub

    Private Sub OceanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OceanToolStripMenuItem.Click
        rtbEditor.BackColor = ColorTranslator.FromHtml("#1b2b34")
        rtbEditor.ForeColor = ColorTranslator.FromHtml("#c0c5ce")
    End Sub

    Private Sub ForestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ForestToolStripMenuItem.Click
        rtbEditor.BackColor = ColorTranslator.FromHtml("#2d2d2a")
        rtbEditor.ForeColor = ColorTranslator.FromHtml("#a9b7c6")
    End Sub

    Private Sub HighContrastToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HighContrastToolStripMenuItem.Click
        rtbEditor.BackColor = Color.Black
        rtbEditor.ForeColor = Color.White
    End Sub

    Private Sub PastelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PastelToolStripMenuItem.Click
        rtbEditor.BackColor = ColorTranslator.FromHtml("#f7f7f7")
        rtbEditor.ForeColor = ColorTranslator.FromHtml("#5d5d5d")
    End Sub

    Private Sub NeonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeonToolStripMenuItem.Click
        rtbEditor.BackColor = Color.Black
        rtbEditor.ForeColor = ColorTranslator.FromHtml("#39ff14")
    End Sub


    Private Sub cmsEditor_Opening(sender As Object, e As CancelEventArgs) Handles cmsEditor.Opening

    End Sub

    Private Sub PDFSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PDFSizeToolStripMenuItem.Click

    End Sub

    Private Sub PaperToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PaperToolStripMenuItem.Click
        ' Input is lower-cased, so "A4", "letter" and "LEGAL" all match. A cancelled InputBox
        ' returns an empty string, which falls to Case Else and sets A4 after a notice.
        Dim paperSizeInput As String = InputBox("Enter PDF paper size (A4, Letter, Legal):", "PDF Page Size", "A4").ToLower()
        Select Case paperSizeInput
            Case "a4"
                ' Only selectedPaperSize changes here. No document is created or printed in this
                ' method.
                selectedPaperSize = Microsoft.Office.Interop.Word.WdPaperSize.wdPaperA4
            Case "letter"
                selectedPaperSize = Microsoft.Office.Interop.Word.WdPaperSize.wdPaperLetter
            Case "legal"
                selectedPaperSize = Microsoft.Office.Interop.Word.WdPaperSize.wdPaperLegal
            Case Else
                MessageBox.Show("Invalid paper size entered. Defaulting to A4.", "PDF Page Size", MessageBoxButtons.OK, MessageBoxIcon.Information)
                selectedPaperSize = Microsoft.Office.Interop.Word.WdPaperSize.wdPaperA4
        End Select
    End Sub

    Private Sub CustomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustomToolStripMenuItem.Click
        ' Cancelling either box returns an empty string. That fails TryParse below, so the error
        ' message appears and the stored size is unchanged.
        Dim widthInput As String = InputBox("Enter custom page width in centimeters:", "Custom PDF Page Width", "21")
        Dim heightInput As String = InputBox("Enter custom page height in centimeters:", "Custom PDF Page Height", "29.7")

        ' Konversi sentimeter ke points (1 cm = 28.35 points)
        Dim customWidthCm, customHeightCm As Single
        ' Both values must parse with the current culture's number format, otherwise neither field
        ' is updated. The conversion factor is 28.35 points per centimetre.
        If Single.TryParse(widthInput, customWidthCm) AndAlso Single.TryParse(heightInput, customHeightCm) Then
            ' Example: the default 21 cm × 29.7 cm gives customWidth 595.35 and customHeight
            ' 841.995. The message reports the centimetre values, not the stored points.
            customWidth = customWidthCm * 28.35F
            customHeight = customHeightCm * 28.35F
            MessageBox.Show("Custom page size set to " & customWidthCm.ToString() & " cm x " & customHeightCm.ToString() & " cm.", "Custom Page Size", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Invalid input. Please enter numeric values.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub


End Class
