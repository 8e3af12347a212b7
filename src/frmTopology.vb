''' <summary>
''' Declares the public class frmTopology, whose body here holds no members.
''' </summary>
Public Class frmTopology

End Class
