''' <summary>
''' Form class keeping a Syncfusion HTMLUI print document in its private field PD.
''' </summary>
Public Class frmLinear
    Dim PD As Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument
End Class
