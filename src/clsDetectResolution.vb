''' <summary>
''' Records the primary screen's full bounds, not its working area, as text such as "1920 x 1080" in
''' the shared UserResolution value.
''' </summary>
Class clsDetectResolution
    Private Sub New()
    End Sub

    Public Shared Sub DetectResolution()
        Dim strWidth As String = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width.ToString()
        Dim strHeight As String = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height.ToString()
        Dim Resolution As String = strWidth & " x " & strHeight
        UserResolution = Resolution
    End Sub
End Class
