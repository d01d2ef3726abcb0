Imports System.Reflection

''' <summary>
''' Answers the dialogs the program opens, as a user would, from a queue that the test fills, and
''' records the text of every message box. Answers: a DialogResult for a message box (else OK),
''' a String for an input box or file dialog, a Color or Font for those dialogs, Nothing for
''' Cancel, an Action(Of Form) to look at any other modal window before it is closed.
''' </summary>
Module Ui
    Public ReadOnly Answers As New Queue(Of Object)
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answering As New HashSet(Of Form)
    Private WithEvents ticker As New Timer With {.Interval = 30}

    Sub Start()
        ticker.Start()
    End Sub

    Sub Reset()
        Answers.Clear()
        Messages.Clear()
        answering.Clear()
    End Sub

    Sub Answer(ParamArray values As Object())
        For Each value In values
            Answers.Enqueue(value)
        Next
    End Sub

    ''' <summary>Pumps messages until the condition holds (for async handlers and background threads).</summary>
    Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 15)
        Dim deadline = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > deadline Then Throw New TimeoutException("condition not met in time")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Function LastMessage() As String
        Return If(Messages.Count = 0, "", Messages.Last())
    End Function

    Private Function Field(target As Object, name As String) As Object
        Dim t = target.GetType()
        Do Until t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing
            t = t.BaseType
        Loop
        Return t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal AndAlso Not answering.Contains(f)).ToList()
            Try
                Respond(dialog)
            Catch ex As Exception
                Messages.Add("UI HELPER ERROR: " & ex.Message)
                dialog.DialogResult = DialogResult.Cancel
            End Try
        Next
    End Sub

    Private Sub Respond(dialog As Form)
        If dialog.GetType().Name = "MessageBoxForm" Then
            Messages.Add(CStr(Field(dialog, "msgbox_text")))
            dialog.DialogResult = If(Answers.Count > 0 AndAlso TypeOf Answers.Peek() Is DialogResult, CType(Answers.Dequeue(), DialogResult), DialogResult.OK)
            Return
        End If
        Dim value = If(Answers.Count > 0, Answers.Dequeue(), Nothing)
        If TypeOf value Is Action(Of Form) Then
            ' Run after this tick, so that a dialog the action opens is answered by the next ticks.
            answering.Add(dialog)
            dialog.BeginInvoke(New Action(Sub()
                                              Try
                                                  CType(value, Action(Of Form))(dialog)
                                              Catch ex As Exception
                                                  Messages.Add("UI HELPER ERROR: " & ex.Message)
                                              End Try
                                              If dialog.Visible Then dialog.Close()
                                              answering.Remove(dialog)
                                          End Sub))
            Return
        End If
        If value Is Nothing Then
            dialog.DialogResult = DialogResult.Cancel
            Return
        End If
        Dim owner = If(dialog.GetType().Name = "DialogForm", Field(dialog, "owner"), Nothing)
        If TypeOf owner Is FileDialog Then
            CType(Field(owner, "fileNameComboBox"), ComboBox).Text = CStr(value)
            CType(Field(owner, "openSaveButton"), Button).PerformClick()
            Return
        ElseIf TypeOf owner Is ColorDialog Then
            CType(owner, ColorDialog).Color = CType(value, Color)
        ElseIf TypeOf owner Is FontDialog Then
            CType(owner, FontDialog).Font = CType(value, Font)
        Else
            dialog.Controls.OfType(Of TextBox)().Single().Text = CStr(value)
        End If
        dialog.DialogResult = DialogResult.OK
    End Sub
End Module
