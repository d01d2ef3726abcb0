''' <summary>The main window's start and the EDIT menu and right-click items that need no network.</summary>
Module EditTests
    ''' <summary>
    ''' Each test sets up the shared Window's editor with Type, clicks a menu item through
    ''' PerformClick and compares the editor, the clipboard or the status bar with the expected
    ''' result. When Type gets a start and a length, the expected results show that these become the
    ''' selection; a single number becomes the caret. Values passed to Answer are the replies to the
    ''' prompts the click raises, used in turn, as the find-and-replace cases show.
    ''' </summary>
    Public Sub MainWindowOpensWithEmptyEditorAndIcon()
        Check(Window.Icon IsNot Nothing, "the placeholder icon from Form1.resx")
        Same("", Window.rtbEditor.Text)
        Same("Analyst Workspace", Window.TabControl1.SelectedTab.Text)
    End Sub

    Public Sub NewProjectWritesTheTemplate()
        Type("old notes")
        Window.NewToolStripMenuItem.PerformClick()
        Check(Window.rtbEditor.Text.StartsWith("CASE NAME" & vbTab & ":Example Case"), "template text")
        ' The template ends right after the last colon, with no trailing line break.
        Check(Window.rtbEditor.Text.EndsWith("TARGET PENYITAAN" & vbTab & vbTab & ":"), "template end")
    End Sub

    Public Sub NewWindowOpensAnotherEditor()
        Window.NewWindowToolStripMenuItem.PerformClick()
        ' Expecting two windows assumes that Window was the only Form1 open before the click.
        Same(2, Application.OpenForms.OfType(Of Form1)().Count())
    End Sub

    Public Sub FindAndReplaceAll()
        Type("Budi dan Budi")
        Answer("Budi", "Andi", DialogResult.Yes)
        Window.FindReplaceToolStripMenuItem.PerformClick()
        Same("Andi dan Andi", Window.rtbEditor.Text)
        Same("Semua kemunculan telah diganti.", LastMessage())
    End Sub

    Public Sub FindAndReplaceOneByOneSkipsAndStops()
        Type("a1 a2 a3 a4")
        ' Trace: the first No declines replacing all at once. Then, for each match, No skips a1,
        ' Yes turns a2 into bb2, and Cancel stops, so a3 and a4 stay as they are.
        Answer("a", "bb", DialogResult.No, DialogResult.No, DialogResult.Yes, DialogResult.Cancel)
        Window.FindReplaceToolStripMenuItem.PerformClick()
        Same("a1 bb2 a3 a4", Window.rtbEditor.Text)
    End Sub

    Public Sub FindAndReplaceWithEmptyFindStops()
        Type("abc")
        ' An empty find text must stop with a message and leave the text untouched.
        Answer("")
        Window.FindReplaceToolStripMenuItem.PerformClick()
        Same("Teks tidak diinput.", LastMessage())
        Same("abc", Window.rtbEditor.Text)
    End Sub

    Public Sub CopyTakesSelectionOrComplains()
        ' Start 6 with length 4 selects "beta". The second click has an empty selection, so it
        ' must complain and not copy.
        Type("alpha beta", 6, 4)
        Window.CopyToolStripMenuItem.PerformClick()
        Same("beta", Clipboard.GetText())
        Window.rtbEditor.Select(0, 0)
        Window.CopyToolStripMenuItem.PerformClick()
        Same("Tidak ada teks yang diseleksi untuk disalin.", LastMessage())
    End Sub

    Public Sub CutMovesSelectionToClipboard()
        ' Start 5 with length 5 takes " beta", space included, and leaves "alpha".
        Type("alpha beta", 5, 5)
        Window.CutToolStripMenuItem.PerformClick()
        Same("alpha", Window.rtbEditor.Text)
        Same(" beta", Clipboard.GetText())
    End Sub

    Public Sub PasteInsertsClipboardText()
        Clipboard.SetText("XYZ")
        Type("ab", 1)
        Window.PasteToolStripMenuItem.PerformClick()
        Same("aXYZb", Window.rtbEditor.Text)
    End Sub

    Public Sub PasteTextOnlyDropsFormatting()
        Type("bold", 0, 4)
        Window.rtbEditor.SelectionFont = New Font(Window.rtbEditor.Font, FontStyle.Bold)
        Window.CopyToolStripMenuItem.PerformClick()
        Type("plain ", 6)
        ' The bold word is copied, then pasted at the caret after "plain ". Characters 6 to 9 are
        ' that pasted word, and they must come out without bold.
        Window.PasteTextOnlyToolStripMenuItem.PerformClick()
        Same("plain bold", Window.rtbEditor.Text)
        Window.rtbEditor.Select(6, 4)
        Check(Not Window.rtbEditor.SelectionFont.Bold, "pasted text is not bold")
    End Sub

    Public Sub SelectAllSelectsEverything()
        Type("one two", 2)
        Window.SelectAllToolStripMenuItem.PerformClick()
        Same("one two", Window.rtbEditor.SelectedText)
    End Sub

    Public Sub BoldItalicUnderlineToggle()
        ' Each item is clicked twice, so it must set and then clear its style. Masking with the
        ' flag checks only that one bit, whatever other styles the selection has.
        For Each pair In {(Window.BoldToolStripMenuItem, FontStyle.Bold), (Window.ItalicToolStripMenuItem, FontStyle.Italic), (Window.UnderlineToolStripMenuItem, FontStyle.Underline)}
            Type("word", 0, 4)
            pair.Item1.PerformClick()
            Same(pair.Item2, Window.rtbEditor.SelectionFont.Style And pair.Item2)
            pair.Item1.PerformClick()
            Same(FontStyle.Regular, Window.rtbEditor.SelectionFont.Style And pair.Item2)
        Next
    End Sub

    Public Sub MonoSetsConsolas()
        Type("word", 0, 4)
        Window.rtbEditor.SelectionFont = New Font("DejaVu Serif", 12, FontStyle.Italic)
        Window.MonoToolStripMenuItem.PerformClick()
        ' The expected name comes from a Font built for Consolas, so it matches whatever family
        ' that name resolves to on the machine. The italic check shows that Mono changes only the
        ' family.
        Same(New Font("Consolas", 12).FontFamily.Name, Window.rtbEditor.SelectionFont.FontFamily.Name)
        Check(Window.rtbEditor.SelectionFont.Italic, "style kept")
    End Sub

    Public Sub CaseItemsChangeSelection()
        For Each pair In {(Window.UPPERCASEToolStripMenuItem, "x HELLO WORLD x"), (Window.LowercaseToolStripMenuItem, "x hello world x"),
                          (Window.TOOGLECASEToolStripMenuItem, "x hELLO World x"), (Window.CapitalizeEachWordToolStripMenuItem, "x Hello World x"),
                          (Window.SentenceCaseToolStripMenuItem, "x Hello world x")}
            ' Start 2 with length 11 covers "Hello wORLD", and the x at each end must stay. Toggle
            ' case flips every letter, giving "hELLO World", while sentence case capitalises only
            ' the first letter.
            Type("x Hello wORLD x", 2, 11)
            pair.Item1.PerformClick()
            Same(pair.Item2, Window.rtbEditor.Text)
        Next
    End Sub

    Public Sub WordWrapAndAutoSelectionToggle()
        ' The expected values are taken relative to the starting state, so the test holds whatever
        ' defaults the designer set.
        Dim wrap = Window.rtbEditor.WordWrap, auto = Window.rtbEditor.AutoWordSelection
        Window.WordWrapToolStripMenuItem.PerformClick()
        Window.AutoSelectionWordToolStripMenuItem.PerformClick()
        Same(Not wrap, Window.rtbEditor.WordWrap)
        Same(Not wrap, Window.WordWrapToolStripMenuItem.Checked)
        Same(Not auto, Window.rtbEditor.AutoWordSelection)
        Same(Not auto, Window.AutoSelectionWordToolStripMenuItem.Checked)
    End Sub

    Public Sub ThemeSetsEditorColours()
        Window.MonokaiToolStripMenuItem.PerformClick()
        Same(ColorTranslator.FromHtml("#272822").ToArgb(), Window.rtbEditor.BackColor.ToArgb())
        Same(ColorTranslator.FromHtml("#f8f8f2").ToArgb(), Window.rtbEditor.ForeColor.ToArgb())
    End Sub

    Public Sub StatusBarCountsOnKeyUp()
        Type("satu dua" & vbLf & "tiga", 9, 4)
        GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Window.rtbEditor, {New KeyEventArgs(Keys.Right)})
        Same("Chars: 13", Window.ToolStripStatusLabel1.Text)
        Same("Words: 3", Window.ToolStripStatusLabel2.Text)
        Same("Lines: 2", Window.ToolStripStatusLabel3.Text)
        Same("Line: 2", Window.ToolStripStatusLabel4.Text)
        Same("Column: 1", Window.ToolStripStatusLabel5.Text)
        Same("Selected: 1", Window.ToolStripStatusLabel6.Text)
        Same("Selected Chars: 4", Window.ToolStripStatusLabel7.Text)
    End Sub
End Module
