''' <summary>
''' Form whose Load handler calls DoEvents to process queued Windows messages immediately.
''' </summary>
Public Class frmLoading
    Private Sub frmLoading_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System.Windows.Forms.Application.DoEvents()
    End Sub
End Class
