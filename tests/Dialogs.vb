Imports System.Reflection

''' <summary>
''' Answers the modal windows that the program opens while a test runs, as a user would: each
''' message box is recorded and answered with the named button, and any other window that opens
''' modally is recorded by its type name and closed.
''' </summary>
Friend Module Dialogs
    Friend Function Answer(ByVal action As Action, Optional ByVal button As String = "OK") As List(Of String)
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
                    Else
                        seen.Add(f.GetType().Name)
                        f.Close()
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
