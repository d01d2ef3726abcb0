Imports Microsoft.Office.Interop.Word
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Windows.Forms.LinkLabel
Imports WordApp = Microsoft.Office.Interop.Word.Application

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Boolean fields start as False, so this reads False until code in the class sets it.
    ''' </summary>
    Private isDirty As Boolean
    ''' <summary>
    ''' This field uses the Word Interop enum type, so the form's type depends on the Word interop
    ''' assembly. The name is fully qualified because the Word Imports also brings Word names into
    ''' scope, and those names clash with Windows Forms and drawing types. Until assigned, it holds
    ''' the enum's zero value.
    ''' </summary>
    Private selectedPaperSize As Microsoft.Office.Interop.Word.WdPaperSize
    ''' <summary>
    ''' Both custom dimensions start at 0 until assigned, so code that reads them cannot assume they
    ''' already hold a usable page size.
    ''' </summary>
    Private customWidth As Single
    Private customHeight As Single
    ''' <summary>
    ''' The declaration creates no instance, so this is Nothing until assigned. Because it is
    ''' WithEvents, assigning a new WebClient detaches every Handles-clause handler from the old
    ''' object and attaches it to the new one. Setting the field to Nothing detaches them without
    ''' disposing the old client.
    ''' </summary>
    Friend WithEvents client As System.Net.WebClient

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ForestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HighContrastToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PastelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFSizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PaperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This label and the progress bar further down belong with the other status-strip items, even
    ''' though their declarations come later.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel8 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents UpdateContextMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadLocalContextMenuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckUpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfficialWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OfficialTelegramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateLicenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The tab control's pages are declared as separate fields. A page shows in the control only
    ''' once it is in TabControl1.TabPages, so declaring a field alone adds no tab.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LoadLocalTabToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
End Class
