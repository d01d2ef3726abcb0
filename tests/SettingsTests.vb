''' <summary>Syntax Color Format with the settings dialog, Load Local Tab, About and Activate License.</summary>
Module SettingsTests
    ''' <summary>
    ''' The text holds one of each coloured kind: an email, a handle, a URL containing "@", a phone
    ''' number with spaces and dashes, and a 16-digit NIK.
    ''' </summary>
    Private Const Notes As String = "Hubungi budi@contoh.example atau @sari_d, lihat https://contoh.com/@xyz, telp +62 812-3456-7890, NIK 3171234567890001."

    ''' <summary>The colour of the text just inside the first occurrence of part.</summary>
    Private Function ColorInside(part As String) As Integer
        ' Selecting one character after the start of the first occurrence tests a character inside
        ' the match. For "@contoh.example" this falls inside the email, and for "@xyz" inside the
        ' URL. Both lines check that the email and URL colours take precedence there over the
        ' handle colour.
        Window.rtbEditor.Select(Notes.IndexOf(part) + 1, 1)
        Return Window.rtbEditor.SelectionColor.ToArgb()
    End Function

    Private Function SettingsButton(name As String) As Action(Of Form)
        Return Sub(f) CType(f.Controls(name), Button).PerformClick()
    End Function

    Public Sub SyntaxColorsEachKind()
        Window.rtbEditor.Text = Notes
        ' Clicking OK on the settings dialog applies the colours. Plain text keeps White, as the
        ' last check shows.
        Answer(SettingsButton("btnOK"))
        Window.SyntaxColorFormatToolStripMenuItem.PerformClick()
        Same(Color.Blue.ToArgb(), ColorInside("budi@"))
        Same(Color.Blue.ToArgb(), ColorInside("@contoh.example"))
        Same(Color.Orange.ToArgb(), ColorInside("@sari_d"))
        Same(Color.Green.ToArgb(), ColorInside("https://"))
        Same(Color.Green.ToArgb(), ColorInside("@xyz"))
        Same(Color.Red.ToArgb(), ColorInside("+62 812"))
        Same(Color.Purple.ToArgb(), ColorInside("3171234567890001"))
        Same(Color.White.ToArgb(), ColorInside("Hubungi"))
    End Sub

    Public Sub SyntaxColorCancelColoursNothing()
        Window.rtbEditor.Text = Notes
        ' Cancel must leave every kind uncoloured, that is still White.
        Answer(SettingsButton("btnCancel"))
        Window.SyntaxColorFormatToolStripMenuItem.PerformClick()
        Same(Color.White.ToArgb(), ColorInside("budi@"))
        Same(Color.White.ToArgb(), ColorInside("3171234567890001"))
    End Sub

    Public Sub SyntaxColorKeepsPickedColourForNextUse()
        Window.rtbEditor.Text = Notes
        ' The first settings dialog clicks the NIK colour button, whose colour dialog takes Teal
        ' on a later tick, and is then cancelled. The second use clicks OK. The result shows that
        ' the colour picked before the cancel is still used.
        Answer(New Action(Of Form)(Sub(f)
                                       CType(f.Controls("btnNIKColor"), Button).PerformClick()
                                       CType(f.Controls("btnCancel"), Button).PerformClick()
                                   End Sub), Color.Teal, SettingsButton("btnOK"))
        Window.SyntaxColorFormatToolStripMenuItem.PerformClick()
        Window.SyntaxColorFormatToolStripMenuItem.PerformClick()
        ' NIKColor is set back to Purple after the check, so later tests find the Purple NIK
        ' colour that SyntaxColorsEachKind expects.
        Global.AnalystNotepad.My.MyProject.Forms.settings.NIKColor = Color.Purple
        Same(Color.Teal.ToArgb(), ColorInside("3171234567890001"))
    End Sub

    Public Sub SyntaxColorSettingsHideOnCloseButNotOnExit()
        Dim colors = Global.AnalystNotepad.My.MyProject.Forms.settings
        For Each reason In {CloseReason.UserClosing, CloseReason.ApplicationExitCall, CloseReason.WindowsShutDown}
            Dim closing As New FormClosingEventArgs(reason, False)
            ' OnFormClosing is protected, so it is invoked through reflection. Only a user close
            ' is cancelled, which keeps the dialog for reuse, while exit and shutdown let it
            ' close.
            GetType(Form).GetMethod("OnFormClosing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(colors, {closing})
            Same(reason = CloseReason.UserClosing, closing.Cancel, reason.ToString())
        Next
    End Sub

    Public Sub LoadLocalTabFillsNamedAndNewPages()
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "{""tabs"": [{""name"": ""BTS Analysis"", ""url"": ""https://bts.contoh.example/peta""}, {""name"": ""Peta Baru"", ""url"": ""https://peta.contoh.example/""}]}")
        Dim pages = Window.TabControl1.TabPages.Count
        ' The same file is loaded twice. The page count grows by just one, so a second load does
        ' not add a duplicate tab.
        Answer(file, file)
        Window.LoadLocalTabToolStripMenuItem.PerformClick()
        Window.LoadLocalTabToolStripMenuItem.PerformClick()
        Same(pages + 1, Window.TabControl1.TabPages.Count)
        ' The tab whose name matches an existing page gets its URL in TabPage2. The other becomes
        ' a new page, named after the tab, with a WebView2 docked to fill it.
        Dim named = Window.TabPage2.Controls.OfType(Of Microsoft.Web.WebView2.WinForms.WebView2)().Single()
        Same("https://bts.contoh.example/peta", named.Source.ToString())
        Dim added = Window.TabControl1.TabPages(pages).Controls.OfType(Of Microsoft.Web.WebView2.WinForms.WebView2)().Single()
        Same("Peta Baru", Window.TabControl1.TabPages(pages).Text)
        Same("https://peta.contoh.example/", added.Source.ToString())
        Same(DockStyle.Fill, added.Dock)
    End Sub

    Public Sub LoadLocalTabRejectsBadJson()
        Dim file = IO.Path.GetTempFileName()
        IO.File.WriteAllText(file, "bukan json")
        Answer(file)
        Window.LoadLocalTabToolStripMenuItem.PerformClick()
        ' Text that is not JSON is reported through the load-error message instead of failing the
        ' click.
        Check(LastMessage().StartsWith("Terjadi kesalahan saat memuat file tab: "), "error message")
    End Sub

    Public Sub AboutShowsNameVersionAndPurpose()
        Window.msAbout.PerformClick()
        Check(LastMessage().StartsWith("Analyst Notepad" & vbCrLf & "Versi 1.0.0" & vbCrLf) AndAlso LastMessage().Contains("investigator"), LastMessage())
        ' The second About item must show no message, so the count stays at 1.
        Window.aboutToolStripMenuItem.PerformClick()
        Same(1, Messages.Count)
    End Sub

    Public Sub ActivateLicenseRefusesInvalidKeys()
        ' The three answers cover a key of the wrong shape, a key of the right shape that is not
        ' valid, and an empty entry. The empty entry gives the "tidak diinput" message.
        Answer("aaaa-1234", "AAAA-AAAA-AAAA-AAAB", "")
        For Each expected In {"License key tidak valid.", "License key tidak valid.", "License key tidak diinput."}
            Window.ActivateLicenseToolStripMenuItem.PerformClick()
            Same(expected, LastMessage())
        Next
    End Sub
End Module
