Imports Microsoft.Office.Interop.Word
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Windows.Forms.LinkLabel
Imports WordApp = Microsoft.Office.Interop.Word.Application

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts as False because it has no initializer.
    ''' </summary>
    Private isDirty As Boolean
    ''' <summary>
    ''' Typed with Word's WdPaperSize enumeration, so its value can be given straight to a Word
    ''' PageSetup's PaperSize; until assigned it holds the enumeration's default value.
    ''' </summary>
    Private selectedPaperSize As Microsoft.Office.Interop.Word.WdPaperSize
    ''' <summary>
    ''' Single is the type Word's PageSetup uses for PageWidth and PageHeight; this and customHeight
    ''' both start at zero until assigned.
    ''' </summary>
    Private customWidth As Single
    Private customHeight As Single
    ''' <summary>
    ''' Declared WithEvents, so methods with a Handles client clause receive its events; assigning
    ''' another WebClient moves those handlers to the new instance, and assigning Nothing detaches
    ''' them.
    ''' </summary>
    Friend WithEvents client As System.Net.WebClient

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Click handlers bind to these menu items through Handles clauses.
    ''' </summary>
    Friend WithEvents ForestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HighContrastToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PastelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents UpdateContextMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadLocalContextMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfficialWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfficialTelegramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateLicenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Holding the tab control and pages as fields lets code switch tabs by reference, for example
    ''' by setting TabControl1.SelectedTab to TabPage3.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LoadLocalTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its Value must stay between Minimum and Maximum, or setting it throws.
    ''' </summary>
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
End Class
