''' <summary>Lookups, the context-menu update and its items, and opened URLs, against the stand-ins.</summary>
Module LookupTests
    ''' <summary>Selects the text in the editor, clicks the item and returns the last message shown.</summary>
    Function Lookup(item As ToolStripMenuItem, selection As String) As String
        Window.rtbEditor.Text = selection
        Window.rtbEditor.SelectAll()
        item.PerformClick()
        Return LastMessage()
    End Function

    Sub ExpectUrl(url As String)
        Dim log = Environment.GetEnvironmentVariable("URL_LOG")
        WaitFor(Function() IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Contains(url))
    End Sub

    Private Sub ExpectShownAndCopied(shown As String, ParamArray parts As String())
        For Each part In parts
            Check(shown.Contains(part), $"<{part}> in <{shown}>")
        Next
        Same(shown, Clipboard.GetText())
    End Sub

    Public Sub DomainLink()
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
        Check(Lookup(Window.StatusToolStripMenuItem, "tidak-ada.com").StartsWith("Error mengambil data domain: ") AndAlso LastMessage().Contains("404"), "404 error shown")
        Same("Silakan pilih domain di selection.", Lookup(Window.LinkToolStripMenuItem, "  "))
    End Sub

    Public Sub IpAddress()
        ExpectShownAndCopied(Lookup(Window.IPAddressToolStripMenuItem, "203.0.113.7"), "IP: 203.0.113.7", "City: Jakarta", "Languages: Indonesian (Bahasa Indonesia)",
                             "  ID: Asia/Jakarta", "  Symbol: Rp", "  ISP: ISP Contoh", "  Threat Level: low")
    End Sub

    Public Sub ImeiValidAndInvalid()
        ExpectShownAndCopied(Lookup(Window.IMEIToolStripMenuItem, "352099001761481"), "DEVICE: Galaxy Contoh 5G", "BRAND: Samsung", "MODEL NUMBER: SM-X500")
        ExpectShownAndCopied(Lookup(Window.IMEIToolStripMenuItem, "352099001761482"), "IMEI: 352099001761482", "Error: IMEI invalid")
    End Sub

    Public Sub ImsiThreeAndTwoDigitMnc()
        ExpectShownAndCopied(Lookup(Window.IMSIToolStripMenuItem, "310410123456789"), "MCC: 310 (United States of America)", "MNC: 410", "MSIN: 123456789", "Operator: AT&T Mobility")
        ExpectShownAndCopied(Lookup(Window.IMSIToolStripMenuItem, "510101234567890"), "MNC: 10", "MSIN: 1234567890", "Brand: Telkomsel")
        Same("IMSI tidak valid.", Lookup(Window.IMSIToolStripMenuItem, "5101"))
    End Sub

    ''' <summary>Clicks Update Context Menu and waits for the downloaded items.</summary>
    Private Sub UpdateMenu()
        Window.UpdateContextMenuToolStripMenuItem.PerformClick()
        WaitFor(Function() Window.cmsEditor.Items.ContainsKey("miAnalisaGet"))
        IO.File.Delete(IO.Path.Combine(Application.StartupPath, "contextmenu.json"))
    End Sub

    Public Sub UpdateContextMenuAddsDownloadedItems()
        UpdateMenu()
        Same("Download selesai. Memuat context menu...", Window.ToolStripStatusLabel8.Text)
        Same(Keys.Control Or Keys.Shift Or Keys.G, CType(Window.cmsEditor.Items("miAnalisaGet"), ToolStripMenuItem).ShortcutKeys)
        Check(Window.cmsEditor.Items.ContainsKey("miAnalisaPost") AndAlso Window.cmsEditor.Items.ContainsKey("miCariWeb"), "all items")
    End Sub

    Public Sub ContextMenuApiGetAndPost()
        UpdateMenu()
        Window.rtbEditor.Text = "halo dunia"
        Window.rtbEditor.SelectAll()
        Window.cmsEditor.Items("miAnalisaGet").PerformClick()
        WaitFor(Function() Messages.Count = 1)
        ExpectShownAndCopied(Messages(0), "Teks: halo dunia" & vbLf & "Huruf: 10" & vbLf & "Kata: 2")
        Window.cmsEditor.Items("miAnalisaPost").PerformClick()
        WaitFor(Function() Messages.Count = 2)
        ExpectShownAndCopied(Messages(1), "Kapital: HALO DUNIA (2 kata)")
    End Sub

    Public Sub ContextMenuRedirectOpensUrl()
        UpdateMenu()
        Window.rtbEditor.Text = "budi"
        Window.rtbEditor.SelectAll()
        Window.cmsEditor.Items("miCariWeb").PerformClick()
        ExpectUrl("https://www.google.com/search?q=budi")
    End Sub

    Public Sub MapSearchOpensEscapedQuery()
        Lookup(Window.GoogleToolStripMenuItem, "Jl Sudirman & Thamrin")
        ExpectUrl("https://www.google.com/maps/search/?api=1&query=Jl%20Sudirman%20%26%20Thamrin")
    End Sub

    Public Sub OfficialWebsiteOpens()
        Window.OfficialWebsiteToolStripMenuItem.PerformClick()
        ExpectUrl("https://www.product-home.example")
    End Sub
End Module
