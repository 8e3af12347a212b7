' Stand-in for the ADODB.Connection COM object (MDAC), which CreateObject looks up by its ProgId.
' It only reports the ADO version that clsDetectMDAC checks.
Namespace ADODB
    Public Class Connection
        Public ReadOnly Property Version() As String
            Get
                Return "2.8"
            End Get
        End Property
    End Class
End Namespace
