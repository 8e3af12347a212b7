''' <summary>
''' Pairs a display name with an integer ID in a serializable item whose ToString returns only the
''' name, so anything showing the item as text shows the name while ItemData carries the ID.
''' </summary>
<Serializable()> Friend Class clsMylist
    Private sName As String
    Private iID As Integer

    Public Sub New()
        sName = ""
    End Sub

    Public Sub New(ByVal Name As String, ByVal ID As Integer)
        sName = Name
        iID = ID
    End Sub

    Public Property Name() As String
        Get
            Return sName
        End Get
        Set(ByVal Value As String)
            sName = Value
        End Set
    End Property

    Public Property ItemData() As Integer
        Get
            Return iID
        End Get
        Set(ByVal Value As Integer)
            iID = Value
        End Set
    End Property

    Public Overrides Function ToString() As String
        Return sName
    End Function
End Class
