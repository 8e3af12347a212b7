' Reads named strings and images from the executing assembly's embedded resources, building a new
' ResourceManager from the given base name on every call.
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Reflection
Imports System.Resources

Friend Class clsresources
    Private Sub New()
    End Sub

    Public Shared Function GetStringResource(ByVal slnName As String, ByVal strName As String) As String

        Dim manager As New ResourceManager(slnName, System.Reflection.Assembly.GetExecutingAssembly())
        Return manager.GetString(strName)

    End Function

    Public Shared Function SetImage(ByVal resFile As String, ByVal ImageName As String) As System.Drawing.Image

        Dim manager As New ResourceManager(resFile, System.Reflection.Assembly.GetExecutingAssembly())
        ' A name with no resource gives Nothing; a resource that is not a Bitmap throws
        ' InvalidCastException.
        Return DirectCast(manager.GetObject(ImageName), Bitmap)

    End Function
End Class
