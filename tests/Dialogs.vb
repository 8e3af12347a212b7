Imports System.Reflection

''' <summary>
''' Answers the modal windows that the program opens while a test runs, as a user would: each
''' message box is recorded and answered with the named button, and any other window that opens
''' modally is recorded by its type name and closed, or handed to the test's own answer, which
''' deals with it and says what to record (Nothing records nothing).
''' </summary>
Friend Module Dialogs
    Friend Function Answer(ByVal action As Action, Optional ByVal button As String = "OK", Optional ByVal other As Func(Of Form, String) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim textField As FieldInfo = GetType(MessageBox).GetNestedType("MessageBoxForm", BindingFlags.NonPublic).GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
                    If Not f.Modal OrElse Not f.Visible Then Continue For
                    If textField.DeclaringType.IsInstanceOfType(f) Then
                        seen.Add(CStr(textField.GetValue(f)))
                        Dim chosen As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = button)
                        If chosen Is Nothing Then chosen = f.Controls.OfType(Of Button).First()
                        chosen.PerformClick()
                    ElseIf other Is Nothing Then
                        seen.Add(f.GetType().Name)
                        f.Close()
                    Else
                        Dim said As String = other(f)
                        If said IsNot Nothing Then seen.Add(said)
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function
End Module
