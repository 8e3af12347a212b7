' Stand-in for Sunisoft.IrisSkin, the form skinning component (SkinEngine). Written from what the
' program sets on it. It keeps the settings and does nothing visible: forms keep their own look.
' The serial number is only stored; nothing checks it.
Namespace Sunisoft.IrisSkin

    Public Class SkinEngine
        Inherits System.ComponentModel.Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal owner As System.ComponentModel.Component)
        End Sub

        Public Property SerialNumber() As String = ""
        Public Property SkinFile() As String
        Public Property SkinStreamMain() As System.IO.Stream
    End Class

End Namespace
