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
            Dim frmUsers As New frmUsers
            frmUsers.Show()
            AddHandler Application.Idle, AddressOf Application_Idle
        End If
        MyBase.SetVisibleCore(False)
    End Sub

    Private Sub Application_Idle(ByVal sender As Object, ByVal e As EventArgs)
        If Application.OpenForms.Count = 0 Then Application.Exit()
    End Sub

    Private Sub frmBase_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler Application.Idle, AddressOf Application_Idle
    End Sub
End Class
