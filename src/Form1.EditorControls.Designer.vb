Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents rtbEditor As RichTextBox
    Friend WithEvents cmsEditor As ContextMenuStrip
    Friend WithEvents miSetSelectedTextColor As ToolStripMenuItem
    Friend WithEvents miSetSelectedBackColor As ToolStripMenuItem
    Friend WithEvents miSetOverallTextColor As ToolStripMenuItem
    Friend WithEvents miSetOverallBackColor As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents miAddComment As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents miAddTabSpace As ToolStripMenuItem
    Friend WithEvents miAddTableCellSpace As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents miPasteImage As ToolStripMenuItem
    Friend WithEvents miAddImage As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents miSaveProject As ToolStripMenuItem
    Friend WithEvents miLoadProject As ToolStripMenuItem
    Friend WithEvents miChangeSelectedFont As ToolStripMenuItem
    Friend WithEvents msMain As MenuStrip
    Friend WithEvents fileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents msSaveProject As ToolStripMenuItem
    Friend WithEvents msLoadProject As ToolStripMenuItem
    Friend WithEvents msExit As ToolStripMenuItem
    Friend WithEvents editToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents msChangeSelectedFont As ToolStripMenuItem
    Friend WithEvents msPasteImage As ToolStripMenuItem
    Friend WithEvents msAddImage As ToolStripMenuItem
    Friend WithEvents aboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents msAbout As ToolStripMenuItem
    Friend WithEvents SyntaxColorFormatToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SetSelectedAlignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LeftToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CenterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RightToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchKeywordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExactMatchToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContainsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchAllSosmedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchInUrlToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchInTitleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SearchInAllDocToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
End Class
