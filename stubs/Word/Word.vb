' Stand-in for Microsoft Word's interop types (Word is a host program and is not on this machine).
' It holds only the members Form1 calls: Documents.Open reads the .rtf the editor saved, PageSetup
' keeps the page size in points, header shapes keep their fill colour, and ExportAsFixedFormat
' writes a real PDF of that page size with the page's fill colour and the document's text.
Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Core
    ''' <summary>
    ''' Open turns an RTF file into a Document that holds only its plain text and the colour
    ''' RichTextBox reports for its selection after loading. The Document's single Section owns the
    ''' PageSetup and the header shapes, and ExportAsFixedFormat reads both, drawing each shape as a
    ''' filled rectangle under the text.
    ''' </summary>
    Public Enum MsoAutoShapeType
        msoShapeRectangle = 1
    End Enum

    Public Enum MsoTriState
        msoFalse = 0
    End Enum
End Namespace

Namespace Microsoft.Office.Interop.Word
    Public Enum WdPaperSize
        wdPaperLetter = 2
        wdPaperLegal = 4
        wdPaperA4 = 7
    End Enum

    Public Enum WdHeaderFooterIndex
        wdHeaderFooterPrimary = 1
    End Enum

    Public Enum WdWrapType
        wdWrapBehind = 5
    End Enum

    Public Enum WdExportFormat
        wdExportFormatPDF = 17
    End Enum

    Public Class Application
        Public ReadOnly Property Documents As New Documents()

        ''' <summary>
        ''' Empty in this stub, while Word's Quit ends Word.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Documents
        Public Function Open(FileName As Object) As Document
            Using rtb As New RichTextBox()
                rtb.Rtf = File.ReadAllText(CStr(FileName))
                Return New Document(rtb.Text, rtb.SelectionColor)
            End Using
        End Function
    End Class

    Public Class Document
        Private Shared ReadOnly Ansi As Encoding = Encoding.GetEncoding(1252)
        Private ReadOnly text As String
        Private ReadOnly textColor As Color
        Private ReadOnly section As New Section()

        Friend Sub New(text As String, textColor As Color)
            Me.text = text
            Me.textColor = textColor
            Sections.Add(section)
        End Sub

        Public ReadOnly Property Sections As New List(Of Section)

        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return section.PageSetup
            End Get
        End Property

        ''' <summary>
        ''' SaveChanges is ignored and nothing happens, while Word closes the document.
        ''' </summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing)
        End Sub

        ''' <summary>Writes a PDF: Courier 11 pt on 14 pt lines, 72 pt margins, text wrapped and paged.</summary>
        Public Sub ExportAsFixedFormat(OutputFileName As String, ExportFormat As WdExportFormat)
            ' ExportFormat is ignored and a PDF is always written, while Word can also write XPS.
            Dim width = PageSetup.PageWidth, height = PageSetup.PageHeight
            Dim perLine = Math.Max(1, CInt(Math.Floor((width - 144) / 6.6)))
            Dim perPage = Math.Max(1, CInt(Math.Floor((height - 144) / 14)))
            Dim lines As New List(Of String)
            For Each line In text.Replace(vbCr, "").Split(ChrW(10))
                Do
                    lines.Add(line.Substring(0, Math.Min(perLine, line.Length)))
                    line = line.Substring(Math.Min(perLine, line.Length))
                Loop While line.Length > 0
            Next

            Dim background As New StringBuilder()
            For Each shape In section.Headers(WdHeaderFooterIndex.wdHeaderFooterPrimary).Shapes.Items
                Dim c = ColorTranslator.FromOle(shape.Fill.ForeColor.RGB)
                background.AppendLine($"{Rgb(c)} rg {Pt(shape.Left)} {Pt(height - shape.Top - shape.Height)} {Pt(shape.Width)} {Pt(shape.Height)} re f")
            Next

            Dim objects As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "", "<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"}
            Dim kids As New List(Of String)
            For first = 0 To Math.Max(0, lines.Count - 1) Step perPage
                Dim content As New StringBuilder(background.ToString())
                content.AppendLine($"BT /F1 11 Tf 14 TL {Rgb(textColor)} rg 72 {Pt(height - 72 - 11)} Td")
                For Each line In lines.Skip(first).Take(perPage)
                    content.AppendLine("(" & line.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") Tj T*")
                Next
                content.AppendLine("ET")
                objects.Add($"<< /Length {Ansi.GetByteCount(content.ToString())} >>{vbLf}stream{vbLf}{content}endstream")
                objects.Add($"<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {Pt(width)} {Pt(height)}] /Resources << /Font << /F1 3 0 R >> >> /Contents {objects.Count} 0 R >>")
                kids.Add($"{objects.Count} 0 R")
            Next
            objects(1) = $"<< /Type /Pages /Kids [{String.Join(" ", kids)}] /Count {kids.Count} >>"

            Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
            Dim offsets As New List(Of Integer)
            For i = 0 To objects.Count - 1
                offsets.Add(Ansi.GetByteCount(pdf.ToString()))
                pdf.Append($"{i + 1} 0 obj{vbLf}{objects(i)}{vbLf}endobj{vbLf}")
            Next
            Dim xref = Ansi.GetByteCount(pdf.ToString())
            pdf.Append($"xref{vbLf}0 {objects.Count + 1}{vbLf}0000000000 65535 f {vbLf}")
            For Each offset In offsets
                pdf.Append($"{offset:D10} 00000 n {vbLf}")
            Next
            pdf.Append($"trailer{vbLf}<< /Size {objects.Count + 1} /Root 1 0 R >>{vbLf}startxref{vbLf}{xref}{vbLf}%%EOF{vbLf}")
            File.WriteAllBytes(OutputFileName, Ansi.GetBytes(pdf.ToString()))
        End Sub

        Private Shared Function Pt(value As Single) As String
            Return value.ToString("0.##", Globalization.CultureInfo.InvariantCulture)
        End Function

        Private Shared Function Rgb(c As Color) As String
            Return String.Join(" ", {c.R, c.G, c.B}.Select(Function(v) Pt(v / 255.0F)))
        End Function
    End Class

    Public Class Section
        Public ReadOnly Property PageSetup As New PageSetup()
        Public ReadOnly Property Headers As New HeadersFooters()
    End Class

    Public Class PageSetup
        Public Property PageWidth As Single = 612
        Public Property PageHeight As Single = 792

        ''' <summary>
        ''' Write-only in this stub, unlike Word, where PaperSize can be read; sizes other than
        ''' these three leave the page size as it was.
        ''' </summary>
        Public WriteOnly Property PaperSize As WdPaperSize
            Set(value As WdPaperSize)
                Select Case value
                    Case WdPaperSize.wdPaperA4
                        PageWidth = 595.3F : PageHeight = 841.9F
                    Case WdPaperSize.wdPaperLetter
                        PageWidth = 612 : PageHeight = 792
                    Case WdPaperSize.wdPaperLegal
                        PageWidth = 612 : PageHeight = 1008
                End Select
            End Set
        End Property
    End Class

    Public Class HeadersFooters
        Private ReadOnly primary As New HeaderFooter()

        ''' <summary>
        ''' Every index gives the same header here, while Word keeps separate first-page and
        ''' even-page headers.
        ''' </summary>
        Default Public ReadOnly Property Item(Index As WdHeaderFooterIndex) As HeaderFooter
            Get
                Return primary
            End Get
        End Property
    End Class

    Public Class HeaderFooter
        Public ReadOnly Property Shapes As New Shapes()
    End Class

    Public Class Shapes
        Friend ReadOnly Items As New List(Of Shape)

        Public Function AddShape(Type As MsoAutoShapeType, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            Dim shape As New Shape With {.Left = Left, .Top = Top, .Width = Width, .Height = Height}
            Items.Add(shape)
            Return shape
        End Function
    End Class

    Public Class Shape
        Friend Property Left As Single
        Friend Property Top As Single
        Friend Property Width As Single
        Friend Property Height As Single
        Public ReadOnly Property Fill As New FillFormat()
        Public ReadOnly Property Line As New LineFormat()
        Public ReadOnly Property WrapFormat As New WrapFormat()
    End Class

    Public Class FillFormat
        Public ReadOnly Property ForeColor As New ColorFormat()
    End Class

    Public Class ColorFormat
        Public Property RGB As Integer
    End Class

    Public Class LineFormat
        Public Property Visible As MsoTriState
    End Class

    Public Class WrapFormat
        Public Property Type As WdWrapType
    End Class
End Namespace
