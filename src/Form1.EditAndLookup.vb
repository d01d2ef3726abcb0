Imports System.Net
Imports Newtonsoft.Json.Linq
Imports Microsoft.Web.WebView2


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces text in the editor, either all at once or one match at a time with a prompt for
    ''' each match.
    ''' </summary>
    Private Sub FindReplaceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FindReplaceToolStripMenuItem.Click
        Dim findText As String = InputBox("Masukkan teks yang ingin dicari:", "Find and Replace - Find")
        ' InputBox returns an empty string on Cancel as well as on empty input. Stopping here also
        ' keeps an empty search string out of String.Replace, which throws on it.
        If String.IsNullOrEmpty(findText) Then
            MessageBox.Show("Teks tidak diinput.", "Find and Replace", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' An empty answer here, including Cancel, deletes each match instead of replacing it.
        Dim replaceText As String = InputBox("Masukkan teks pengganti:", "Find and Replace - Replace")
        ' Cancel on this prompt leaves the text unchanged.
        Dim replaceAll As DialogResult = MessageBox.Show("Ganti semua kemunculan?", "Find and Replace", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

        If replaceAll = DialogResult.Yes Then
            ' String.Replace matches case exactly, while the stepwise RichTextBox.Find below with
            ' RichTextBoxFinds.None ignores case, so the two paths can change different sets of
            ' matches.
            rtbEditor.Text = rtbEditor.Text.Replace(findText, replaceText)
            MessageBox.Show("Semua kemunculan telah diganti.", "Find and Replace", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf replaceAll = DialogResult.No Then
            Dim startIndex As Integer = 0
            Do
                ' Find returns -1 once no match remains at or after startIndex, which ends the
                ' loop.
                Dim foundIndex As Integer = rtbEditor.Find(findText, startIndex, RichTextBoxFinds.None)
                If foundIndex = -1 Then Exit Do

                rtbEditor.Select(foundIndex, findText.Length)
                ' Focus keeps the selected match visibly highlighted while the prompt is open.
                rtbEditor.Focus()

                Dim result As DialogResult = MessageBox.Show("Ganti teks ini?", "Find and Replace", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If result = DialogResult.Yes Then
                    rtbEditor.SelectedText = replaceText
                    ' The search resumes after the inserted text so that it is never matched
                    ' again. For example, replacing "a" with "aa" at index 5 resumes at 7;
                    ' resuming at 6 would find the new "a" and loop forever.
                    startIndex = foundIndex + replaceText.Length
                ElseIf result = DialogResult.No Then
                    ' A skipped match is stepped over by its own length, so a match is not offered
                    ' twice.
                    startIndex = foundIndex + findText.Length
                ElseIf result = DialogResult.Cancel Then
                    Exit Do
                End If
            Loop
        End If
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        If Not String.IsNullOrEmpty(rtbEditor.SelectedText) Then
            rtbEditor.Copy()
        Else
            MessageBox.Show("Tidak ada teks yang diseleksi untuk disalin.", "Copy", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        ' Images are accepted too, because the RichTextBox can paste a bitmap.
        If Clipboard.ContainsText() OrElse Clipboard.ContainsImage() Then
            rtbEditor.Paste()
        Else
            MessageBox.Show("Clipboard tidak memiliki teks atau gambar.", "Paste", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelectAllToolStripMenuItem.Click
        rtbEditor.SelectAll()
    End Sub


    Private Sub CutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CutToolStripMenuItem.Click
        If Not String.IsNullOrEmpty(rtbEditor.SelectedText) Then
            rtbEditor.Cut()
        Else
            MessageBox.Show("Tidak ada teks yang diseleksi untuk dipotong.", "Cut", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#Region "DNS Lookup"

    ''' <summary>
    ''' Fetches RDAP data for a domain. Each domain menu item calls this, so every click makes a new
    ''' request with no caching.
    ''' </summary>
    Private Function GetRDAPData(domain As String) As JObject
        ' The path targets the .com registry only. Other TLDs get an HTTP error, which reaches the
        ' caller's Catch.
        Dim rdapUrl As String = $"https://rdap.verisign.com/com/v1/domain/{domain.ToUpper()}"
        Using client As New WebClient()
            client.Headers.Add("User-Agent", "AnalystNotepad")
            ' DownloadString blocks the UI thread until the response arrives. It throws
            ' WebException on network failure or a non-success status, such as an unknown domain.
            Dim json As String = client.DownloadString(rdapUrl)
            ' A body that is not a JSON object throws here. Every caller catches all exceptions
            ' and shows the message.
            Return JObject.Parse(json)
        End Using
    End Function

    Private Sub LinkToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LinkToolStripMenuItem.Click
        ' Trim lets a selection with surrounding spaces or line breaks still form a valid URL.
        Dim domain As String = rtbEditor.SelectedText.Trim()
        If domain = "" Then
            MessageBox.Show("Silakan pilih domain di selection.", "Lookup Domain", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Dim rdapData As JObject = GetRDAPData(domain)

            ' A missing key yields Nothing, and the For Each then throws. That throw ends in the
            ' Catch, so the user sees an error, not an empty list.
            Dim links As JArray = rdapData("links")
            Dim sb As New Text.StringBuilder("Links:" & vbCrLf & vbCrLf)

            For Each link As JObject In links
                ' Every link must carry rel, href and type. If any one is absent, ToString on
                ' Nothing aborts the whole listing.
                sb.AppendLine("Rel   : " & link("rel").ToString())
                sb.AppendLine("Href  : " & link("href").ToString())
                sb.AppendLine("Type  : " & link("type").ToString())
                sb.AppendLine("-------------------------")
            Next

            ' Clipboard.SetText rejects an empty string. The header text keeps sb non-empty even
            ' when the array is empty.
            Clipboard.SetText(sb.ToString())
            MessageBox.Show(sb.ToString(), "Link Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error mengambil data domain: " & ex.Message)
        End Try
    End Sub

    Private Sub StatusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatusToolStripMenuItem.Click
        Dim domain As String = rtbEditor.SelectedText.Trim()
        If domain = "" Then
            MessageBox.Show("Silakan pilih domain di selection.", "Lookup Domain", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Dim rdapData As JObject = GetRDAPData(domain)

            Dim status As JArray = rdapData("status")
            Dim sb As New Text.StringBuilder("Status:" & vbCrLf & vbCrLf)
            For Each s In status
                sb.AppendLine(s.ToString())
            Next

            Clipboard.SetText(sb.ToString())
            MessageBox.Show(sb.ToString(), "Status Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error mengambil data domain: " & ex.Message)
        End Try
    End Sub

    Private Sub AbuseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbuseToolStripMenuItem.Click
        Dim domain As String = rtbEditor.SelectedText.Trim()
        If domain = "" Then
            MessageBox.Show("Silakan pilih domain di selection.", "Lookup Domain", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Dim rdapData As JObject = GetRDAPData(domain)

            Dim entities As JArray = rdapData("entities")
            Dim abuseContact As String = ""

            ' Abuse contacts are searched only one level down, in the entities nested under each
            ' top-level entity. Roles on the top-level entities themselves are not checked.
            For Each entity As JObject In entities
                If entity("entities") IsNot Nothing Then
                    For Each subEntity As JObject In entity("entities")
                        Dim roles As JArray = subEntity("roles")
                        ' The role match is exact and case-sensitive on "abuse".
                        If roles IsNot Nothing AndAlso roles.ToObject(Of List(Of String))().Contains("abuse") Then
                            Dim vcardArray As JArray = subEntity("vcardArray")
                            ' vcardArray is expected in jCard form, ["vcard", [properties]], so
                            ' index 1 holds the property list. The count check guards that index.
                            If vcardArray IsNot Nothing AndAlso vcardArray.Count >= 2 Then
                                Dim vcard As JArray = vcardArray(1)
                                ' Each jCard property is [name, parameters, type, value], so
                                ' item(3) is the value. A property with fewer than four elements
                                ' throws.
                                For Each item As JArray In vcard
                                    Dim tag As String = item(0).ToString().ToLower()
                                    If tag = "tel" Then
                                        abuseContact &= "Tel: " & item(3).ToString() & vbCrLf
                                    ElseIf tag = "email" Then
                                        abuseContact &= "Email: " & item(3).ToString() & vbCrLf
                                    End If
                                Next
                            End If
                            ' Exit For leaves only the inner loop. Later top-level entities can
                            ' still add their own abuse contacts, so the result may list several.
                            Exit For
                        End If
                    Next
                End If
            Next

            ' The fallback text also keeps Clipboard.SetText from receiving an empty string.
            If abuseContact = "" Then
                abuseContact = "Informasi kontak abuse tidak ditemukan."
            End If

            Clipboard.SetText(abuseContact)
            MessageBox.Show(abuseContact, "Abuse Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error mengambil data domain: " & ex.Message)
        End Try
    End Sub


    Private Sub EventToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EventToolStripMenuItem.Click
        Dim domain As String = rtbEditor.SelectedText.Trim()
        If domain = "" Then
            MessageBox.Show("Silakan pilih domain di selection.", "Lookup Domain", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Dim rdapData As JObject = GetRDAPData(domain)

            Dim events As JArray = rdapData("events")
            Dim sb As New Text.StringBuilder("Events:" & vbCrLf & vbCrLf)

            For Each evt As JObject In events
                sb.AppendLine(evt("eventAction").ToString() & ": " & evt("eventDate").ToString())
            Next

            ' Here the clipboard is filled only after the dialog is closed, unlike the links,
            ' status and abuse lookups, which copy first.
            MessageBox.Show(sb.ToString(), "Events Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Clipboard.SetText(sb.ToString())
        Catch ex As Exception
            MessageBox.Show("Error mengambil data domain: " & ex.Message)
        End Try
    End Sub

    Private Sub SecureDNSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SecureDNSToolStripMenuItem.Click
        Dim domain As String = rtbEditor.SelectedText.Trim()
        If domain = "" Then
            MessageBox.Show("Silakan pilih domain di selection.", "Lookup Domain", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Dim rdapData As JObject = GetRDAPData(domain)

            Dim secureDNS As JObject = rdapData("secureDNS")
            Dim sb As New Text.StringBuilder("SecureDNS:" & vbCrLf & vbCrLf)
            ' If secureDNS is absent, the lookup throws and reports an error rather than showing a
            ' missing value.
            sb.AppendLine("Delegation Signed: " & secureDNS("delegationSigned").ToString())

            MessageBox.Show(sb.ToString(), "SecureDNS Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Clipboard.SetText(sb.ToString())
        Catch ex As Exception
            MessageBox.Show("Error mengambil data domain: " & ex.Message)
        End Try
    End Sub

    Private Sub NameServerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NameServerToolStripMenuItem.Click
        Dim domain As String = rtbEditor.SelectedText.Trim()
        If domain = "" Then
            MessageBox.Show("Silakan pilih domain di selection.", "Lookup Domain", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Dim rdapData As JObject = GetRDAPData(domain)

            Dim nameservers As JArray = rdapData("nameservers")
            Dim sb As New Text.StringBuilder("Name Servers:" & vbCrLf & vbCrLf)
            For Each ns As JObject In nameservers
                sb.AppendLine(ns("ldhName").ToString())
            Next

            MessageBox.Show(sb.ToString(), "Name Servers Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Clipboard.SetText(sb.ToString())
        Catch ex As Exception
            MessageBox.Show("Error mengambil data domain: " & ex.Message)
        End Try
    End Sub


    Private Sub RDAPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RDAPToolStripMenuItem.Click
        Dim domain As String = rtbEditor.SelectedText.Trim()
        If domain = "" Then
            MessageBox.Show("Silakan pilih domain di selection.", "Lookup Domain", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Dim rdapData As JObject = GetRDAPData(domain)

            ' Ambil bagian rdapConformance
            Dim conformance As JArray = rdapData("rdapConformance")
            Dim sb As New Text.StringBuilder("RDAP Conformance:" & vbCrLf & vbCrLf)
            For Each c In conformance
                sb.AppendLine(c.ToString())
            Next

            MessageBox.Show(sb.ToString(), "RDAP Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Clipboard.SetText(sb.ToString())
        Catch ex As Exception
            MessageBox.Show("Error mengambil data domain: " & ex.Message)
        End Try
    End Sub



    Private Sub NoticesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NoticesToolStripMenuItem.Click
        Dim domain As String = rtbEditor.SelectedText.Trim()
        If domain = "" Then
            MessageBox.Show("Silakan pilih domain di selection.", "Lookup Domain", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Dim rdapData As JObject = GetRDAPData(domain)

            Dim notices As JArray = rdapData("notices")
            Dim sb As New Text.StringBuilder("Notices:" & vbCrLf & vbCrLf)

            For Each notice As JObject In notices
                sb.AppendLine("Title       : " & notice("title").ToString())
                Dim descriptions As JArray = notice("description")
                If descriptions IsNot Nothing Then
                    ' description is an array of strings, joined on one line.
                    sb.AppendLine("Description : " & String.Join(", ", descriptions.ToObject(Of List(Of String))()))
                End If
                sb.AppendLine("-------------------------")
            Next

            MessageBox.Show(sb.ToString(), "Notices Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Clipboard.SetText(sb.ToString())
        Catch ex As Exception
            MessageBox.Show("Error mengambil data domain: " & ex.Message)
        End Try
    End Sub



    Private Sub IPAddressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IPAddressToolStripMenuItem.Click
        Dim ip As String = rtbEditor.SelectedText.Trim()
        If ip = "" Then
            MessageBox.Show("Silakan pilih IP address pada selection.", "Lookup IP", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            ' The selected text is placed in the query string without escaping.
            Dim ipUrl As String = $"https://ipinfo.info/ip_api.php?ip={ip}"
            Using client As New WebClient()
                client.Headers.Add("User-Agent", "AnalystNotepad")
                Dim json As String = client.DownloadString(ipUrl)
                Dim ipData As JObject = JObject.Parse(json)

                Dim sb As New Text.StringBuilder()
                ' An absent key interpolates as an empty string, so missing fields print as empty
                ' labels, not errors.
                sb.AppendLine($"IP: {ipData("ip")}")
                sb.AppendLine($"Hostname: {ipData("hostname")}")
                sb.AppendLine($"Type: {ipData("type")}")
                sb.AppendLine($"Continent: {ipData("continent_name")} ({ipData("continent_code")})")
                sb.AppendLine($"Country: {ipData("country_name")} ({ipData("country_code")})")
                sb.AppendLine($"Region: {ipData("region_name")} ({ipData("region_code")})")
                sb.AppendLine($"City: {ipData("city")}")
                sb.AppendLine($"ZIP: {ipData("zip")}")
                sb.AppendLine($"Latitude: {ipData("latitude")}")
                sb.AppendLine($"Longitude: {ipData("longitude")}")
                sb.AppendLine($"MSA: {ipData("msa")}")
                sb.AppendLine($"DMA: {ipData("dma")}")
                sb.AppendLine($"Radius: {ipData("radius")}")
                sb.AppendLine($"IP Routing Type: {ipData("ip_routing_type")}")
                sb.AppendLine($"Connection Type: {ipData("connection_type")}")
                sb.AppendLine("")

                ' Location info
                Dim location As JObject = ipData("location")
                ' Only an absent key skips a section. A JSON null cannot be converted to JObject,
                ' and that failure goes to the Catch.
                If location IsNot Nothing Then
                    sb.AppendLine("Location:")
                    sb.AppendLine($"  Geoname ID: {location("geoname_id")}")
                    sb.AppendLine($"  Capital: {location("capital")}")
                    Dim languages As JArray = location("languages")
                    If languages IsNot Nothing Then
                        Dim langList As New List(Of String)
                        For Each lang In languages
                            ' Each language entry is read by key, so the array must hold objects.
                            langList.Add($"{lang("name")} ({lang("native")})")
                        Next
                        sb.AppendLine($"  Languages: {String.Join(", ", langList)}")
                    End If
                    sb.AppendLine($"  Country Flag: {location("country_flag")}")
                    sb.AppendLine($"  Country Flag Emoji: {location("country_flag_emoji")}")
                    sb.AppendLine($"  Calling Code: {location("calling_code")}")
                    sb.AppendLine($"  Is EU: {location("is_eu")}")
                    sb.AppendLine("")
                End If

                ' Timezone info
                Dim timeZone As JObject = ipData("time_zone")
                If timeZone IsNot Nothing Then
                    sb.AppendLine("Time Zone:")
                    sb.AppendLine($"  ID: {timeZone("id")}")
                    sb.AppendLine($"  Current Time: {timeZone("current_time")}")
                    sb.AppendLine($"  GMT Offset: {timeZone("gmt_offset")}")
                    sb.AppendLine($"  Code: {timeZone("code")}")
                    sb.AppendLine($"  Is Daylight Saving: {timeZone("is_daylight_saving")}")
                    sb.AppendLine("")
                End If

                ' Currency info
                Dim currency As JObject = ipData("currency")
                If currency IsNot Nothing Then
                    sb.AppendLine("Currency:")
                    sb.AppendLine($"  Code: {currency("code")}")
                    sb.AppendLine($"  Name: {currency("name")}")
                    sb.AppendLine($"  Plural: {currency("plural")}")
                    sb.AppendLine($"  Symbol: {currency("symbol")}")
                    sb.AppendLine($"  Symbol Native: {currency("symbol_native")}")
                    sb.AppendLine("")
                End If

                ' Connection info
                Dim connection As JObject = ipData("connection")
                If connection IsNot Nothing Then
                    sb.AppendLine("Connection:")
                    sb.AppendLine($"  ASN: {connection("asn")}")
                    sb.AppendLine($"  ISP: {connection("isp")}")
                    sb.AppendLine($"  SLD: {connection("sld")}")
                    sb.AppendLine($"  TLD: {connection("tld")}")
                    sb.AppendLine($"  Carrier: {connection("carrier")}")
                    sb.AppendLine($"  Home: {connection("home")}")
                    sb.AppendLine($"  Organization Type: {connection("organization_type")}")
                    sb.AppendLine($"  ISIC Code: {connection("isic_code")}")
                    sb.AppendLine($"  NAICS Code: {connection("naics_code")}")
                    sb.AppendLine("")
                End If

                ' Security info
                Dim security As JObject = ipData("security")
                If security IsNot Nothing Then
                    sb.AppendLine("Security:")
                    sb.AppendLine($"  Is Proxy: {security("is_proxy")}")
                    ' "N/A" appears only when the key is absent. A JSON null is a non-Nothing
                    ' JValue and prints as empty.
                    sb.AppendLine($"  Proxy Type: {If(security("proxy_type"), "N/A")}")
                    sb.AppendLine($"  Is Crawler: {security("is_crawler")}")
                    sb.AppendLine($"  Crawler Name: {If(security("crawler_name"), "N/A")}")
                    sb.AppendLine($"  Crawler Type: {If(security("crawler_type"), "N/A")}")
                    sb.AppendLine($"  Is Tor: {security("is_tor")}")
                    sb.AppendLine($"  Threat Level: {security("threat_level")}")
                    sb.AppendLine($"  Threat Types: {If(security("threat_types"), "N/A")}")
                    sb.AppendLine($"  Proxy Last Detected: {If(security("proxy_last_detected"), "N/A")}")
                    sb.AppendLine($"  Proxy Level: {If(security("proxy_level"), "N/A")}")
                    sb.AppendLine($"  VPN Service: {If(security("vpn_service"), "N/A")}")
                    sb.AppendLine($"  Anonymizer Status: {If(security("anonymizer_status"), "N/A")}")
                    sb.AppendLine($"  Hosting Facility: {security("hosting_facility")}")
                    sb.AppendLine("")
                End If

                ' The text is built once, so the dialog and the clipboard receive identical
                ' content.
                Dim result As String = sb.ToString()
                MessageBox.Show(result, "IP Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Clipboard.SetText(result)
            End Using
        Catch ex As Exception
            ' Network, parse and conversion failures all end here with an error icon. Nothing is
            ' copied in that case.
            MessageBox.Show($"Error mengambil data IP: {ex.Message}", "Lookup IP", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "LOOKUP"
    Private Sub MACAddressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MACAddressToolStripMenuItem.Click
        Dim mac As String = rtbEditor.SelectedText.Trim()
        If mac = "" Then
            MessageBox.Show("Silakan pilih MAC address pada selection.", "Lookup MAC Address", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Using client As New WebClient()
                client.Headers.Add("User-Agent", "AnalystNotepad")
                ' The reply body is the vendor's name as plain text. An unknown address answers 404,
                ' which throws into the Catch.
                Dim vendor As String = client.DownloadString($"https://api.macvendors.com/{Uri.EscapeDataString(mac)}")
                Dim result As String = $"MAC Address: {mac}{vbCrLf}Vendor: {vendor}"
                MessageBox.Show(result, "MAC Address Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Clipboard.SetText(result)
            End Using
        Catch ex As Exception
            MessageBox.Show($"Error mengambil data MAC address: {ex.Message}", "Lookup MAC Address", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CombToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CombToolStripMenuItem.Click
        Dim query As String = rtbEditor.SelectedText.Trim()
        If query = "" Then
            MessageBox.Show("Silakan pilih query pada selection.", "Lookup Comb", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Using client As New WebClient()
                client.Headers.Add("User-Agent", "AnalystNotepad")
                ' The COMB search answers {"count": n, "lines": [...]}.
                Dim json As JObject = JObject.Parse(client.DownloadString($"https://api.proxynova.com/comb?query={Uri.EscapeDataString(query)}"))

                Dim sb As New Text.StringBuilder()
                sb.AppendLine($"Query: {query}")
                sb.AppendLine($"Count: {json("count")}")
                sb.AppendLine()
                For Each line In json("lines")
                    sb.AppendLine(line.ToString())
                Next

                Dim result As String = sb.ToString()
                MessageBox.Show(result, "Comb Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Clipboard.SetText(result)
            End Using
        Catch ex As Exception
            MessageBox.Show($"Error mengambil data Comb: {ex.Message}", "Lookup Comb", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub UsernameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsernameToolStripMenuItem.Click
        Dim username As String = rtbEditor.SelectedText.Trim()
        If username = "" Then
            MessageBox.Show("Silakan pilih username pada selection.", "Lookup Username", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        ' Profile page of each site; {0} is the username.
        Dim sites As New Dictionary(Of String, String) From {
            {"GitHub", "https://github.com/{0}"},
            {"Instagram", "https://www.instagram.com/{0}/"},
            {"X", "https://x.com/{0}"},
            {"TikTok", "https://www.tiktok.com/@{0}"},
            {"Reddit", "https://www.reddit.com/user/{0}"},
            {"Telegram", "https://t.me/{0}"}
        }

        Try
            Dim sb As New Text.StringBuilder($"Username: {username}" & vbCrLf & vbCrLf)
            Using client As New WebClient()
                For Each profileSite In sites
                    Dim profileUrl As String = String.Format(profileSite.Value, Uri.EscapeDataString(username))
                    client.Headers("User-Agent") = "AnalystNotepad"
                    ' A page that answers is a profile; an error status (such as 404) means none.
                    ' A failure with no answer at all goes to the outer Catch.
                    Try
                        client.DownloadString(profileUrl)
                        sb.AppendLine($"{profileSite.Key}: ditemukan - {profileUrl}")
                    Catch ex As WebException When ex.Response IsNot Nothing
                        sb.AppendLine($"{profileSite.Key}: tidak ditemukan")
                    End Try
                Next
            End Using

            Dim result As String = sb.ToString()
            MessageBox.Show(result, "Username Lookup", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Clipboard.SetText(result)
        Catch ex As Exception
            MessageBox.Show($"Error mengambil data username: {ex.Message}", "Lookup Username", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub PhoneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PhoneToolStripMenuItem.Click
        LookupRegistration("phone?number=", "nomor telepon", "Lookup Phone")
    End Sub

    Private Sub EmailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailToolStripMenuItem.Click
        LookupRegistration("email?address=", "email", "Lookup Email")
    End Sub

    ''' <summary>
    ''' Asks the registration-lookup API which services the selected phone number or e-mail
    ''' address is registered with. pathAndParameter is the API path up to the value's "=".
    ''' </summary>
    Private Sub LookupRegistration(pathAndParameter As String, what As String, title As String)
        Dim selection As String = rtbEditor.SelectedText.Trim()
        If selection = "" Then
            MessageBox.Show($"Silakan pilih {what} pada selection.", title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

        Try
            Using client As New WebClient()
                client.Headers.Add("X-RapidAPI-Host", "registration-lookup.p.rapidapi.com")
                client.Headers.Add("X-RapidAPI-Key", "YOUR_RAPIDAPI_KEY") ' Ganti dengan API key kamu

                ' The reply lists the services under "registered".
                Dim json As JObject = JObject.Parse(client.DownloadString($"https://registration-lookup.p.rapidapi.com/{pathAndParameter}{Uri.EscapeDataString(selection)}"))
                Dim services As List(Of String) = json("registered").ToObject(Of List(Of String))()

                Dim result As String = $"{selection}{vbCrLf}Terdaftar di: {If(services.Count = 0, "-", String.Join(", ", services))}"
                MessageBox.Show(result, title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Clipboard.SetText(result)
            End Using
        Catch ex As Exception
            MessageBox.Show($"Error mengambil data registrasi: {ex.Message}", title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region
End Class
