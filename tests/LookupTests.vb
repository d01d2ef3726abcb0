''' <summary>Lookups, the context-menu update and its items, and opened URLs, against the stand-ins.</summary>
Module LookupTests
    ''' <summary>Selects the text in the editor, clicks the item and returns the last message shown.</summary>
    Function Lookup(item As ToolStripMenuItem, selection As String) As String
        ' The editor text is replaced and fully selected, so the clicked item reads exactly the
        ' selection string, including any leading spaces or line feeds a test passes on purpose.
        Window.rtbEditor.Text = selection
        Window.rtbEditor.SelectAll()
        item.PerformClick()
        ' The result is whatever message was recorded last. An item that shows no message box
        ' therefore returns an earlier message, or "" when none was shown yet.
        Return LastMessage()
    End Function

    ''' <summary>
    ''' The log path comes from the URL_LOG environment variable. Contains on the array of lines
    ''' needs one whole line equal to url, not a substring. WaitFor polls this for up to its default
    ''' 15 seconds before it times out.
    ''' </summary>
    Sub ExpectUrl(url As String)
        Dim log = Environment.GetEnvironmentVariable("URL_LOG")
        WaitFor(Function() IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Contains(url))
    End Sub

    ''' <summary>
    ''' Each part only has to appear somewhere in the shown text, but the clipboard must equal the
    ''' whole shown text. The handler must therefore copy exactly what it displays.
    ''' </summary>
    Private Sub ExpectShownAndCopied(shown As String, ParamArray parts As String())
        For Each part In parts
            Check(shown.Contains(part), $"<{part}> in <{shown}>")
        Next
        Same(shown, Clipboard.GetText())
    End Sub

    Public Sub DomainLink()
        ' The selection has a leading space and a trailing line feed, and the expected Href holds
        ' the domain in capitals. This checks that the handler trims the selection and asks for
        ' the upper-cased name.
        ExpectShownAndCopied(Lookup(Window.LinkToolStripMenuItem, " contoh.com" & vbLf), "Rel   : self", "Href  : https://rdap.verisign.com/com/v1/domain/CONTOH.COM", "Rel   : related")
    End Sub

    Public Sub DomainStatus()
        ExpectShownAndCopied(Lookup(Window.StatusToolStripMenuItem, "contoh.com"), "client transfer prohibited", "server delete prohibited")
    End Sub

    Public Sub DomainAbuseFromNestedEntity()
        ExpectShownAndCopied(Lookup(Window.AbuseToolStripMenuItem, "contoh.com"), "Tel: tel:+62.215550100", "Email: abuse@registrar-contoh.example")
    End Sub

    Public Sub DomainEvents()
        ExpectShownAndCopied(Lookup(Window.EventToolStripMenuItem, "contoh.com"), "registration: ", "2015", "expiration: ", "2027")
    End Sub

    Public Sub DomainSecureDns()
        ExpectShownAndCopied(Lookup(Window.SecureDNSToolStripMenuItem, "contoh.com"), "Delegation Signed: False")
    End Sub

    Public Sub DomainNameServers()
        ExpectShownAndCopied(Lookup(Window.NameServerToolStripMenuItem, "contoh.com"), "NS1.CONTOH.COM", "NS2.CONTOH.COM")
    End Sub

    Public Sub DomainRdapConformance()
        ExpectShownAndCopied(Lookup(Window.RDAPToolStripMenuItem, "contoh.com"), "rdap_level_0", "icann_rdap_response_profile_1")
    End Sub

    Public Sub DomainNotices()
        ExpectShownAndCopied(Lookup(Window.NoticesToolStripMenuItem, "contoh.com"), "Title       : Terms of Use", "Description : Data disediakan hanya untuk keperluan informasi., Penggunaan massal dilarang.")
    End Sub

    Public Sub DomainUnknownAndEmpty()
        ' An unknown domain must give the error prefix with the status code 404 in the same
        ' message. A whitespace-only selection counts as empty and gives the prompt instead of a
        ' request.
        Check(Lookup(Window.StatusToolStripMenuItem, "tidak-ada.com").StartsWith("Error mengambil data domain: ") AndAlso LastMessage().Contains("404"), "404 error shown")
        Same("Silakan pilih domain di selection.", Lookup(Window.LinkToolStripMenuItem, "  "))
    End Sub

    Public Sub IpAddress()
        ' The parts that start with two spaces are nested fields, which the shown text must indent
        ' under their section.
        ExpectShownAndCopied(Lookup(Window.IPAddressToolStripMenuItem, "203.0.113.7"), "IP: 203.0.113.7", "City: Jakarta", "Languages: Indonesian (Bahasa Indonesia)",
                             "  ID: Asia/Jakarta", "  Symbol: Rp", "  ISP: ISP Contoh", "  Threat Level: low")
    End Sub

    Public Sub ImeiValidAndInvalid()
        ' The two numbers differ only in the last digit. The first returns device data, and the
        ' second must be reported as invalid while still echoing the number.
        ExpectShownAndCopied(Lookup(Window.IMEIToolStripMenuItem, "352099001761481"), "DEVICE: Galaxy Contoh 5G", "BRAND: Samsung", "MODEL NUMBER: SM-X500")
        ExpectShownAndCopied(Lookup(Window.IMEIToolStripMenuItem, "352099001761482"), "IMEI: 352099001761482", "Error: IMEI invalid")
    End Sub

    Public Sub ImsiThreeAndTwoDigitMnc()
        ' A 15-digit IMSI splits as MCC plus MNC plus MSIN. Here 310 is followed by the
        ' three-digit MNC 410, which leaves 123456789 (9 digits). In the next case 510 is followed
        ' by a two-digit MNC 10, which leaves 1234567890 (10 digits). "5101" is too short to split
        ' and is rejected.
        ExpectShownAndCopied(Lookup(Window.IMSIToolStripMenuItem, "310410123456789"), "MCC: 310 (United States of America)", "MNC: 410", "MSIN: 123456789", "Operator: AT&T Mobility")
        ExpectShownAndCopied(Lookup(Window.IMSIToolStripMenuItem, "510101234567890"), "MNC: 10", "MSIN: 1234567890", "Brand: Telkomsel")
        Same("IMSI tidak valid.", Lookup(Window.IMSIToolStripMenuItem, "5101"))
    End Sub

    ''' <summary>Clicks Update Context Menu and waits for the downloaded items.</summary>
    Private Sub UpdateMenu()
        ' The click starts a download whose result arrives later, so the test waits for one of the
        ' downloaded keys before it goes on.
        Window.UpdateContextMenuToolStripMenuItem.PerformClick()
        WaitFor(Function() Window.cmsEditor.Items.ContainsKey("miAnalisaGet"))
        ' The downloaded contextmenu.json in the startup folder is removed, so each test that
        ' calls UpdateMenu starts without a file left by an earlier test.
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "contextmenu.json"))
    End Sub

    Public Sub UpdateContextMenuAddsDownloadedItems()
        UpdateMenu()
        Same("Download selesai. Memuat context menu...", Window.ToolStripStatusLabel8.Text)
        ' The shortcut comes from the downloaded definition and must map to Ctrl+Shift+G.
        Same(Keys.Control Or Keys.Shift Or Keys.G, CType(Window.cmsEditor.Items("miAnalisaGet"), ToolStripMenuItem).ShortcutKeys)
        Check(Window.cmsEditor.Items.ContainsKey("miAnalisaPost") AndAlso Window.cmsEditor.Items.ContainsKey("miCariWeb"), "all items")
    End Sub

    Public Sub ContextMenuApiGetAndPost()
        UpdateMenu()
        ' The text holds an ampersand, double quotes and a hash, to check that they survive the
        ' request unchanged.
        Window.rtbEditor.Text = "halo & ""dunia"" #1"
        Window.rtbEditor.SelectAll()
        Window.cmsEditor.Items("miAnalisaGet").PerformClick()
        ' The handler answers asynchronously, so the test waits on the count of messages and reads
        ' them by index rather than with LastMessage.
        WaitFor(Function() Messages.Count = 1)
        ' Worked counts: the text 'halo & "dunia" #1' has 17 characters, spaces and quotes
        ' included. Split on spaces it gives 4 words: halo, &, "dunia" and #1.
        ExpectShownAndCopied(Messages(0), "Teks: halo & ""dunia"" #1" & vbLf & "Huruf: 17" & vbLf & "Kata: 4")
        Window.cmsEditor.Items("miAnalisaPost").PerformClick()
        WaitFor(Function() Messages.Count = 2)
        ' The POST item returns the same text upper-cased, together with the same word count of 4.
        ExpectShownAndCopied(Messages(1), "Kapital: HALO & ""DUNIA"" #1 (4 kata)")
    End Sub

    Public Sub ContextMenuRedirectOpensUrl()
        UpdateMenu()
        Window.rtbEditor.Text = "budi & sari"
        Window.rtbEditor.SelectAll()
        Window.cmsEditor.Items("miCariWeb").PerformClick()
        ' Each space becomes %20 and the ampersand %26, so "budi & sari" opens
        ' q=budi%20%26%20sari.
        ExpectUrl("https://www.google.com/search?q=budi%20%26%20sari")
    End Sub

    Public Sub MapSearchOpensEscapedQuery()
        ' Only the opened URL is checked, so the returned message is ignored.
        Lookup(Window.GoogleToolStripMenuItem, "Jl Sudirman & Thamrin")
        ExpectUrl("https://www.google.com/maps/search/?api=1&query=Jl%20Sudirman%20%26%20Thamrin")
    End Sub

    Public Sub OfficialWebsiteOpens()
        ' This item needs no selection, so it is clicked directly instead of through Lookup.
        Window.OfficialWebsiteToolStripMenuItem.PerformClick()
        ExpectUrl("https://www.product-home.example")
    End Sub
End Module

''' <summary>Registration, Username, MAC Address, Comb and the Search Keyword items.</summary>
Module MoreLookupTests
    Public Sub MacAddressVendorOrUnknown()
        Dim shown = Lookup(Window.MACAddressToolStripMenuItem, "00:1a:11:22:33:44")
        ' The expected text is compared exactly, and its lines are joined with CR LF.
        Same("MAC Address: 00:1a:11:22:33:44" & vbCrLf & "Vendor: Google, Inc.", shown)
        Same(shown, Clipboard.GetText())
        ' The dash-separated upper-case form is also accepted as input. A vendor that is not found
        ' must surface as an error that contains 404.
        Check(Lookup(Window.MACAddressToolStripMenuItem, "AA-BB-CC-00-11-22").StartsWith("Error mengambil data MAC address: ") AndAlso LastMessage().Contains("404"), "unknown vendor")
    End Sub

    Public Sub CombCountAndLines()
        Dim shown = Lookup(Window.CombToolStripMenuItem, "Budi.Santoso")
        ' The selection's capitals differ from the expected lower-case line. The count of 2 and
        ' the absent word together check that only the matching lines are listed.
        Check(shown.Contains("Count: 2") AndAlso shown.Contains("budi.santoso@contoh.example:rahasia123") AndAlso Not shown.Contains("sari"), shown)
        Same(shown, Clipboard.GetText())
    End Sub

    Public Sub UsernameFoundOnSomeSites()
        Dim shown = Lookup(Window.UsernameToolStripMenuItem, "sari.dewi")
        ' Both outcomes are listed: found sites carry their profile URL, and the other sites read
        ' "tidak ditemukan".
        For Each part In {"Instagram: ditemukan - https://www.instagram.com/sari.dewi/", "X: ditemukan - https://x.com/sari.dewi",
                          "GitHub: tidak ditemukan", "TikTok: tidak ditemukan", "Reddit: tidak ditemukan", "Telegram: tidak ditemukan"}
            Check(shown.Contains(part), $"<{part}> in <{shown}>")
        Next
    End Sub

    Public Sub RegistrationPhoneAndEmail()
        ' The selection has spaces around the number, but the shown text starts with the bare
        ' number, so the input is trimmed.
        Same("+6281234567890" & vbCrLf & "Terdaftar di: WhatsApp, Telegram, Shopee", Lookup(Window.PhoneToolStripMenuItem, " +6281234567890 "))
        Same("budi.santoso@contoh.example" & vbCrLf & "Terdaftar di: Facebook, Tokopedia, Spotify", Lookup(Window.EmailToolStripMenuItem, "budi.santoso@contoh.example"))
        ' An address with no registrations is shown with "-" rather than an empty list.
        Same("lain@contoh.example" & vbCrLf & "Terdaftar di: -", Lookup(Window.EmailToolStripMenuItem, "lain@contoh.example"))
        ' Only the last result is checked against the clipboard, since each lookup overwrites it.
        Same(LastMessage(), Clipboard.GetText())
        ' An empty selection gives the prompt and sends no request.
        Same("Silakan pilih nomor telepon pada selection.", Lookup(Window.PhoneToolStripMenuItem, ""))
    End Sub

    Public Sub SearchKeywordItemsOpenTheirQueries()
        ' Every item gets the same selection and must open its own query after this prefix. Exact
        ' match, for example, wraps the escaped phrase in %22 quotes.
        Dim q = "https://www.google.com/search?q="
        For Each pair In {(Window.ExactMatchToolStripMenuItem, q & "%22Budi%20Santoso%22"),
                          (Window.ContainsToolStripMenuItem, q & "Budi%20Santoso"),
                          (Window.SearchAllSosmedToolStripMenuItem, q & "%22Budi%20Santoso%22%20%28site%3Afacebook.com%20OR%20site%3Ainstagram.com%20OR%20site%3Ax.com%20OR%20site%3Atwitter.com%20OR%20site%3Atiktok.com%20OR%20site%3Alinkedin.com%20OR%20site%3Ayoutube.com%29"),
                          (Window.SearchInUrlToolStripMenuItem, q & "inurl%3ABudi%20Santoso"),
                          (Window.SearchInTitleToolStripMenuItem, q & "intitle%3ABudi%20Santoso"),
                          (Window.SearchInAllDocToolStripMenuItem, q & "Budi%20Santoso%20%28filetype%3Apdf%20OR%20filetype%3Adoc%20OR%20filetype%3Adocx%20OR%20filetype%3Axls%20OR%20filetype%3Axlsx%20OR%20filetype%3Appt%20OR%20filetype%3Apptx%29")}
            ' The return value is ignored, because these items are judged only by the URL they
            ' open.
            Lookup(pair.Item1, "Budi Santoso")
            ExpectUrl(pair.Item2)
        Next
    End Sub
End Module
