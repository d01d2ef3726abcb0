Namespace My
    ''' <summary>
    ''' Starts the program on the main window.
    ''' </summary>
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            MainForm = New Form1()
        End Sub
    End Class
End Namespace
