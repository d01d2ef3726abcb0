' Adds entries from contextmenu.json, beside the executable, to the editor's context menu and runs
' them on the selected editor text. On load, each entry becomes a menu item whose Tag holds an
' ApiConfig copied from that entry. A reload first removes the items added by the previous load. A
' click either opens a URL built from the selection, or sends an HTTP request with the selection
' in the URL or the JSON body. The reply is then parsed as a JSON object, fed through the entry's
' result template, shown in a message box and copied to the clipboard.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Console
Imports Microsoft.Web.WebView2.Core
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One element of the JSON array. Newtonsoft fills these properties from the element's keys.
    ''' When IsSeparator is true, the item becomes a plain separator and every other field is
    ''' ignored.
    ''' </summary>
    Public Class MenuItemData
        Public Property Text As String
        Public Property Name As String
        Public Property Shortcut As String
        Public Property ApiUrl As String
        Public Property Method As String
        Public Property DataPost As String
        Public Property InputMode As String
        Public Property ResultTemplate As String
        Public Property IsSeparator As Boolean
        Public Property IsRedirect As Boolean
    End Class
    ''' <summary>
    ''' The part of an entry that the click handler needs, carried in the menu item's Tag.
    ''' </summary>
    Public Class ApiConfig
        Public Property ApiUrl As String
        Public Property Method As String
        Public Property DataPost As String
        Public Property InputMode As String
        Public Property ResultTemplate As String
        Public Property IsRedirect As Boolean

    End Class

    Public Class TabConfig
        Public Property tabs As List(Of TabItem)
    End Class

    Public Class TabItem
        Public Property name As String
        Public Property url As String
    End Class
    ''' <summary>
    ''' Items whose Tag is not an ApiConfig only report their caption.
    ''' </summary>
    Private Async Sub ContextMenuItem_Click(sender As Object, e As EventArgs)
        Dim clickedItem = DirectCast(sender, ToolStripMenuItem)

        If clickedItem.Tag IsNot Nothing AndAlso TypeOf clickedItem.Tag Is ApiConfig Then
            Dim config = DirectCast(clickedItem.Tag, ApiConfig)
            Dim selection = rtbEditor.SelectedText

            If config.IsRedirect Then
                Dim urlFinal = config.ApiUrl

                ' In redirect mode the selection is substituted only when InputMode has some
                ' value. With InputMode empty, the URL opens exactly as written, placeholder
                ' included.
                If Not String.IsNullOrEmpty(config.InputMode) Then
                    urlFinal = urlFinal.Replace("${selection}", Uri.EscapeDataString(selection))
                End If

                ' Open URL in default browser
                Try
                    Process.Start(urlFinal)
                Catch ex As Exception
                    MessageBox.Show("Error opening URL: " & ex.Message)
                End Try

                ' Redirect items stop here whether or not the URL opened, so they never send a
                ' request.
                Return
            End If
            Dim url = config.ApiUrl
            Dim data = config.DataPost

            ' Placement rule: "url" (any case) always puts the selection in the URL and sends no
            ' body. Every other value, including a blank one, puts it in the body when DataPost is
            ' set, and otherwise in the URL. In the URL it is escaped; in the JSON body it is written
            ' as the content of a JSON string.
            Dim jsonSelection = Newtonsoft.Json.JsonConvert.ToString(selection)
            ' JsonConvert.ToString returns a quoted, escaped JSON string. Dropping its first and
            ' last characters leaves only the escaped content, so the template must supply its own
            ' quotes. For example, say "hi" becomes say \"hi\", which fits inside "${selection}"
            ' in a DataPost template.
            jsonSelection = jsonSelection.Substring(1, jsonSelection.Length - 2)
            If Not String.IsNullOrEmpty(config.InputMode) Then
                Select Case config.InputMode.ToLower()
                    Case "url"
                        url = url.Replace("${selection}", Uri.EscapeDataString(selection))
                        ' With no body, SendApiRequest posts an empty string if the method is
                        ' POST.
                        data = Nothing
                    Case "datapost"
                        If Not String.IsNullOrEmpty(data) Then
                            data = data.Replace("${selection}", jsonSelection)
                        Else
                            url = url.Replace("${selection}", Uri.EscapeDataString(selection))
                        End If
                    Case Else
                        ' auto-detect jika InputMode salah nama
                        If Not String.IsNullOrEmpty(data) Then
                            data = data.Replace("${selection}", jsonSelection)
                        Else
                            url = url.Replace("${selection}", Uri.EscapeDataString(selection))
                        End If
                End Select
            Else
                ' Deteksi otomatis jika InputMode kosong
                If Not String.IsNullOrEmpty(data) Then
                    data = data.Replace("${selection}", jsonSelection)
                Else
                    url = url.Replace("${selection}", Uri.EscapeDataString(selection))
                End If
            End If
            Try
                ' Mulai tampilkan progress animasi
                ToolStripProgressBar1.Visible = True
                ToolStripProgressBar1.Style = ProgressBarStyle.Marquee
                ToolStripProgressBar1.MarqueeAnimationSpeed = 30

                ' A null or unknown Method sends a GET. After the Await, the code is back on the
                ' UI thread, which is why the progress bar can be changed directly.
                Dim result = Await SendApiRequest(url, config.Method, data)

                ' Sembunyikan lagi setelah selesai
                ToolStripProgressBar1.Visible = False

                ' A reply that is not a JSON object, such as an array or plain text, throws here
                ' and is reported by the Catch below.
                Dim json = JObject.Parse(result)
                ' A missing ResultTemplate gives an empty string.
                Dim replaced = ReplacePlaceholders(config.ResultTemplate, json)

                MessageBox.Show(replaced, "API Result", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Clipboard.SetText throws for an empty string, so an empty result is reported
                ' through the Catch after it has already been shown.
                Clipboard.SetText(replaced)
            Catch ex As Exception
                ToolStripProgressBar1.Visible = False
                MessageBox.Show("Error calling API: " & ex.Message)
            End Try
        Else
            MessageBox.Show("Menu yang diklik: " & clickedItem.Text)
        End If
    End Sub

    ''' <summary>
    ''' Items that the last load of contextmenu.json added to cmsEditor, removed again on a reload.
    ''' </summary>
    Private jsonMenuItems As New List(Of ToolStripItem)

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without the file, the menu keeps only its designed items.
        If IO.File.Exists(IO.Path.Combine(Application.StartupPath, "contextmenu.json")) Then
            LoadContextMenuFromJson()
        End If
    End Sub

    ''' <summary>
    ''' The file is read and parsed before any old items are removed. A file that fails to read or
    ''' parse therefore leaves the previous items in place.
    ''' </summary>
    Private Sub LoadContextMenuFromJson()
        Try
            Dim jsonText As String = IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "contextmenu.json"))
            Dim menuItems = Newtonsoft.Json.JsonConvert.DeserializeObject(Of List(Of MenuItemData))(jsonText)

            For Each oldItem In jsonMenuItems
                cmsEditor.Items.Remove(oldItem)
            Next
            jsonMenuItems.Clear()

            For Each itemData In menuItems
                Dim newItem As ToolStripItem
                If itemData.IsSeparator Then
                    newItem = New ToolStripSeparator()
                Else
                    Dim menuItem As New ToolStripMenuItem(itemData.Text) With {
                        .Name = itemData.Name,
                        .Tag = New ApiConfig With {
                            .ApiUrl = itemData.ApiUrl,
                            .Method = itemData.Method,
                            .DataPost = itemData.DataPost,
                            .InputMode = itemData.InputMode,
                            .ResultTemplate = itemData.ResultTemplate,
                            .IsRedirect = itemData.IsRedirect
                        }
                    }
                    If Not String.IsNullOrEmpty(itemData.Shortcut) Then
                        ' The shortcut uses KeysConverter's invariant text, for example
                        ' "Ctrl+Shift+K". A name it cannot convert throws into the Catch, and the
                        ' items added before it stay in the menu.
                        menuItem.ShortcutKeys = CType(New KeysConverter().ConvertFromInvariantString(itemData.Shortcut), Keys)
                    End If
                    AddHandler menuItem.Click, AddressOf ContextMenuItem_Click
                    newItem = menuItem
                End If
                cmsEditor.Items.Add(newItem)
                ' Tracking each added item lets the next load remove exactly these and no designer
                ' items.
                jsonMenuItems.Add(newItem)
            Next
        Catch ex As Exception
            MessageBox.Show("Gagal memuat context menu: " & ex.Message, "Context Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' One client is shared by every request and reused across calls, rather than a new one per
    ''' click.
    ''' </summary>
    Private Shared ReadOnly apiClient As New Net.Http.HttpClient()

    ''' <summary>
    ''' POST (any case) sends data as the request body; every other method is a GET. A status
    ''' outside 2xx throws, and the caller shows the error.
    ''' </summary>
    Private Async Function SendApiRequest(url As String, method As String, data As String) As Task(Of String)
        Dim response As Net.Http.HttpResponseMessage
        If String.Equals(method, "POST", StringComparison.OrdinalIgnoreCase) Then
            ' The body is always labelled application/json in UTF-8, whatever DataPost contains.
            response = Await apiClient.PostAsync(url, New Net.Http.StringContent(If(data, ""), System.Text.Encoding.UTF8, "application/json"))
        Else
            response = Await apiClient.GetAsync(url)
        End If
        response.EnsureSuccessStatusCode()
        Return Await response.Content.ReadAsStringAsync()
    End Function

    ''' <summary>
    ''' Each ${path} in the template becomes the value at that JSON path of the reply; a path that
    ''' is not there becomes empty.
    ''' </summary>
    Private Function ReplacePlaceholders(template As String, json As JObject) As String
        ' The lazy pattern ends each placeholder at its first closing brace, and an empty ${} is
        ' not matched. For example, the template "Answer: ${choices[0].text}" with the reply
        ' {"choices":[{"text":"hi"}]} gives "Answer: hi". A path that points to an object or array
        ' inserts that token's JSON text.
        Return System.Text.RegularExpressions.Regex.Replace(If(template, ""), "\$\{(.+?)\}", Function(m) If(json.SelectToken(m.Groups(1).Value)?.ToString(), ""))
    End Function

End Class
