''' <summary>
''' Maps the platform and version numbers from Environment.OSVersion to a Windows name and stores it
''' in the shared UserOS value.
''' </summary>
<Serializable()> Class clsDetectOS
    Private Sub New()
    End Sub

    Public Shared Sub DetectOS()
        Dim Info As OperatingSystem
        Dim OS As String = ""

        Info = Environment.OSVersion

        With Info
            ' Win32Windows covers the 9x family, told apart by minor version; Win32NT covers
            ' NT-based systems, told apart by major and then minor version. Any other platform or
            ' unmatched version leaves the name empty.
            Select Case .Platform.ToString
                Case "Win32Windows"
                    Select Case .Version.Minor
                        Case 0
                            OS = "Windows 95"
                        Case 10
                            ' Build 2222 of version 4.10 gets the second edition name.
                            If .Version.Build = 2222 Then
                                OS = "Windows 98 Sec0nd Edition"
                            Else
                                OS = "Windows 98"
                            End If
                        Case 90
                            OS = "Windows Me"
                    End Select
                Case "Win32NT"
                    Select Case .Version.Major
                        Case 3
                            OS = "Windows NT 3.51"
                        Case 4
                            OS = "Windows NT 4.0"
                        Case 5
                            If .Version.Minor = 0 Then
                                OS = "Windows 2000"
                            ElseIf .Version.Minor = 1 Then
                                OS = "Windows XP"
                            ElseIf .Version.Minor = 2 Then
                                OS = "Windows Server 2003"
                            Else
                                OS = "Unknown Windows Version"
                            End If
                        Case 6
                            ' Version 6.1 gives Windows 7, while other 6.x versions such as 6.0
                            ' take the Vista name.
                            If (.Version.Major = 6) And (.Version.Minor = 1) Then
                                OS = "Windows 7"
                            Else
                                OS = "Windows Vista"
                            End If
                    End Select
            End Select
        End With
        ' Assigned even when empty, so an unrecognised system stores an empty name.
        UserOS = OS
    End Sub
End Class
