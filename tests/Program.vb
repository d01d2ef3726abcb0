Imports System.Reflection

''' <summary>
''' Runs every public Sub of the modules whose names end in "Tests", each on a fresh main window,
''' and ends with the line "N passed, N failed".
''' </summary>
Module Program
    ''' <summary>
    ''' Tests reach the main form through this field, which Main replaces with a new Form1 before
    ''' each test.
    ''' </summary>
    Public Window As Form1

    <STAThread>
    Function Main(args As String()) As Integer
        Dim passed = 0, failed = 0
        Ui.Start()
        ' Only public shared methods declared in the module itself with no parameters count as
        ' tests. Helpers that take arguments, such as Lookup or ExpectUrl, are skipped.
        For Each test In GetType(Program).Assembly.GetTypes().Where(Function(t) t.Name.EndsWith("Tests")).
                SelectMany(Function(t) t.GetMethods(BindingFlags.Public Or BindingFlags.Static).Where(Function(m) m.DeclaringType Is t AndAlso m.GetParameters().Length = 0))
            ' An optional first argument runs only the tests whose "Module.Method" name contains
            ' it.
            If args.Length > 0 AndAlso Not (test.DeclaringType.Name & "." & test.Name).Contains(args(0)) Then Continue For
            Window = New Form1()
            Window.Show()
            Ui.Reset()
            Dim started = Date.Now
            Try
                test.Invoke(Nothing, Nothing)
                ' Answers left in the queue mean a dialog the test expected never opened, so the
                ' test fails.
                If Ui.Answers.Count > 0 Then Throw New Exception($"{Ui.Answers.Count} answer(s) not used")
                passed += 1
                Console.WriteLine($"PASS {test.DeclaringType.Name}.{test.Name} ({(Date.Now - started).TotalSeconds:0.0} s)")
            Catch ex As Exception
                failed += 1
                ' Invoke wraps a test's exception in a TargetInvocationException, so the inner
                ' exception is reported when there is one.
                Console.WriteLine("FAIL " & test.DeclaringType.Name & "." & test.Name & ": " & If(ex.InnerException, ex).ToString())
            End Try
            ' All open forms, the test's Window included, are disposed, so no dialog or window
            ' carries over into the next test.
            For Each extra In Application.OpenForms.Cast(Of Form)().ToList()
                extra.Dispose()
            Next
        Next
        Console.WriteLine($"{passed} passed, {failed} failed")
        ' The process exits with 1 if any test failed, so a script can act on the result.
        Return If(failed = 0, 0, 1)
    End Function

    ''' <summary>Puts the text in the editor and selects a part of it.</summary>
    Sub Type(text As String, Optional selectFrom As Integer = 0, Optional selectLength As Integer = 0)
        Window.rtbEditor.Text = text
        Window.rtbEditor.Select(selectFrom, selectLength)
    End Sub

    Sub Check(condition As Boolean, what As String)
        If Not condition Then Throw New Exception("expected: " & what)
    End Sub

    Sub Same(expected As Object, actual As Object, Optional about As String = "")
        ' The shared Object.Equals compares boxed values, so two equal Integers or Strings pass
        ' even as different objects.
        If Not Equals(expected, actual) Then Throw New Exception($"expected <{expected}> but was <{actual}> {about}")
    End Sub
End Module
