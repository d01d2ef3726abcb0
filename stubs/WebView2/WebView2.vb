' Stand-in for the WebView2 browser control, which needs the Edge runtime and cannot run under Mono.
' It renders nothing: it keeps the address it is sent to and shows that address as its text.
Imports System.Windows.Forms

Namespace Microsoft.Web.WebView2.WinForms
    Public Class WebView2
        Inherits Label

        Private sourceUri As Uri

        Public Property Source As Uri
            Get
                Return sourceUri
            End Get
            Set(value As Uri)
                sourceUri = value
                Text = "WebView2: " & value.ToString()
            End Set
        End Property
    End Class
End Namespace
