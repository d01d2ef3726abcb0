' Part of the web stand-in: Mono's machine.config names this class for the "https" prefix (see
' stubs/with-stubs.sh), so every WebClient call to https://host/path goes to the stand-in server
' at $STUB_WEB/host/path instead. The calling code is not changed.
Imports System.Net

Public Class Redirect
    Implements IWebRequestCreate

    Public Function Create(uri As Uri) As WebRequest Implements IWebRequestCreate.Create
        Return WebRequest.CreateHttp(Environment.GetEnvironmentVariable("STUB_WEB") & "/" & uri.Host & uri.PathAndQuery)
    End Function
End Class
