Imports Microsoft.Web.WebView2.WinForms

''' <summary>
''' Shows a PDF file in a WebView2 that fills the window.
''' </summary>
Public Class PreviewForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents webView As New WebView2()

    Public Sub New(pdfPath As String)
        Text = "Preview PDF"
        ClientSize = New Size(900, 700)
        webView.Dock = DockStyle.Fill
        Controls.Add(webView)
        webView.Source = New Uri(pdfPath)
    End Sub
End Class
