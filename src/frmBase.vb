''' <summary>
''' The start form that CMLaunch runs. It never shows itself: it opens frmUsers and stays,
''' hidden, for the whole run, so the program lives on while frmUsers, frmMain and frmQuizzer
''' come and go. When no other window is left open, the program ends.
''' </summary>
Public Class frmBase
    Inherits System.Windows.Forms.Form

    Private WithEvents tmrWindows As New Timer With {.Interval = 1000}

    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        If Not IsHandleCreated Then
            CreateHandle()
            Dim frmUsers As New frmUsers
            frmUsers.Show()
            tmrWindows.Start()
        End If
        MyBase.SetVisibleCore(False)
    End Sub

    Private Sub tmrWindows_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrWindows.Tick
        If Application.OpenForms.Count = 1 Then Application.Exit()
    End Sub

    Private Sub frmBase_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        tmrWindows.Dispose()
    End Sub
End Class
