''' <summary>
''' The start form that CMLaunch runs. It never shows itself: it opens frmUsers and stays,
''' hidden, for the whole run, so the program lives on while frmUsers, frmMain and frmQuizzer
''' come and go. When no window is left open, the program ends.
''' </summary>
Public Class frmBase
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        If Not IsHandleCreated Then
            CreateHandle()
            ' Loads the form, as showing it would, without showing it: Mono's message loop runs
            ' the program's timers only once its main form is loaded.
            OnCreateControl()
            Dim frmUsers As New frmUsers
            frmUsers.Show()
            AddHandler Application.Idle, AddressOf Application_Idle
        End If
        MyBase.SetVisibleCore(False)
    End Sub

    Private Sub Application_Idle(ByVal sender As Object, ByVal e As EventArgs)
        ' Open forms that are not shown are no windows: this one, and the printing-status forms
        ' that Mono keeps open, hidden, after a print.
        For Each frm As Form In Application.OpenForms
            If frm.Visible Then Exit Sub
        Next
        Application.Exit()
    End Sub

    ' Disposed, not FormClosed: Mono's Application.Exit closes the forms without their closing events.
    Private Sub frmBase_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        RemoveHandler Application.Idle, AddressOf Application_Idle
    End Sub
End Class
