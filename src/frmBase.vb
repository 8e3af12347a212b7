''' <summary>
''' The start form that CMLaunch runs. It never shows itself: it opens frmUsers and stays,
''' hidden, for the whole run, so the program lives on while frmUsers, frmMain and frmQuizzer
''' come and go. The windows end the program with Application.Exit.
''' </summary>
Public Class frmBase
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        If Not IsHandleCreated Then
            CreateHandle()
            Dim frmUsers As New frmUsers
            frmUsers.Show()
        End If
        MyBase.SetVisibleCore(False)
    End Sub
End Class
