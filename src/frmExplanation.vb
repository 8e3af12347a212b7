''' <summary>
''' Shows the explanation of the current question (DaltaTia.strExplanation, an HTML page) beside
''' the quiz. The quiz opens one at a time; closing it clears bExplanationOpen.
''' </summary>
Public Class frmExplanation
    Inherits System.Windows.Forms.Form

    Friend WithEvents htmluiExplanation As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl

    Public Sub New()
        htmluiExplanation = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        htmluiExplanation.Dock = DockStyle.Fill
        htmluiExplanation.AutoScroll = True
        Me.Controls.Add(htmluiExplanation)
        Me.Text = "Explanation"
        Me.ClientSize = New Size(520, 320)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.TopMost = True
        htmluiExplanation.LoadFromString(DaltaTia.strExplanation)
    End Sub

    Private Sub frmExplanation_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DaltaTia.bExplanationOpen = False
    End Sub
End Class
