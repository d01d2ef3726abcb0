''' <summary>The context menu loaded from contextmenu.json: Load Local Context Menu and its items.</summary>
Module ContextMenuTests
    ''' <summary>
    ''' Each test drives the shared Window's Load Local Context Menu item, or a fresh Form1, and
    ''' checks the items of cmsEditor. LoadLocal base64-encodes the JSON into a temp file and gives
    ''' that path to Answer before the click. The tests delete menuFile after use, so a menu left
    ''' beside the program cannot appear in a Form1 that is created later.
    ''' </summary>
    Private ReadOnly menuFile As String = IO.Path.Combine(Application.StartupPath, "contextmenu.json")

    ''' <summary>Writes the menu JSON base64-encoded to a file and loads it with Load Local Context Menu.</summary>
    Sub LoadLocal(json As String)
        Dim encoded = IO.Path.GetTempFileName()
        IO.File.WriteAllText(encoded, Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(json)))
        Answer(encoded)
        Window.LoadLocalContextMenuToolStripMenuItem.PerformClick()
    End Sub

    Public Sub LoadLocalContextMenuAddsItemsOnce()
        Dim before = Window.cmsEditor.Items.Count
        Dim json = "[{""IsSeparator"": true}, {""Text"": ""Cek NIK"", ""Name"": ""miCekNik"", ""Shortcut"": ""Ctrl+Shift+K"", ""ApiUrl"": ""http://localhost/${selection}""}]"
        LoadLocal(json)
        ' The same menu is loaded twice but only two items are expected, so a second load must not
        ' add duplicates.
        LoadLocal(json)
        IO.File.Delete(menuFile)
        Check(LastMessage().StartsWith("File berhasil di-load dan didecode dari: "), "success message")
        Same(before + 2, Window.cmsEditor.Items.Count)
        Check(TypeOf Window.cmsEditor.Items(before) Is ToolStripSeparator, "separator")
        Dim item = CType(Window.cmsEditor.Items("miCekNik"), ToolStripMenuItem)
        Same("Cek NIK", item.Text)
        ' The text "Ctrl+Shift+K" must become the combined Keys flags, and ApiUrl must keep
        ' ${selection} literally, unexpanded.
        Same(Keys.Control Or Keys.Shift Or Keys.K, item.ShortcutKeys)
        Same("http://localhost/${selection}", CType(item.Tag, Form1.ApiConfig).ApiUrl)
    End Sub

    Public Sub LoadLocalContextMenuRejectsNonBase64()
        Dim before = Window.cmsEditor.Items.Count
        Dim plain = IO.Path.GetTempFileName()
        ' Plain JSON that is not base64 must give the error message and add no item.
        IO.File.WriteAllText(plain, "[{""Text"": ""not encoded""}]")
        Answer(plain)
        Window.LoadLocalContextMenuToolStripMenuItem.PerformClick()
        Check(Messages(0).StartsWith("Terjadi kesalahan saat decode/simpan file: "), "error message")
        Same(before, Window.cmsEditor.Items.Count)
    End Sub

    Public Sub MenuFileBesideProgramLoadsAtStart()
        IO.File.WriteAllText(menuFile, "[{""Text"": ""Dari file"", ""Name"": ""miDariFile""}]")
        Dim second As New Form1()
        second.Show()
        ' The file is deleted only after Show, because Form1 reads it when the window loads.
        IO.File.Delete(menuFile)
        Check(second.cmsEditor.Items.ContainsKey("miDariFile"), "item loaded when the window loads")
    End Sub
End Module
