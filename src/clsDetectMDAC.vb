''' <summary>
''' Checks that ADO can be created through COM. If it can't, or if it reports a version below 2.6,
''' it launches the bundled MDAC setup from the application data folder and exits the application.
''' Otherwise it keeps the reported version string in the shared UserMDAC value.
''' </summary>
Class clsDetectMDAC
    Private Sub New()
    End Sub

    Public Shared Sub DetectMDAC()
        Dim strVer As String = ""

        ' Under this handler a failing statement is skipped and recorded in Err, which is how a
        ' missing ADO provider is detected below.
        On Error Resume Next
        Dim cnn = CreateObject("ADODB.Connection")
        If Err.Number <> 0 Then
            If MessageBox.Show("DaltaTia will now install MDAC version 2.8") = DialogResult.OK Then
                Dim prcs As New Process

                With prcs
                    .StartInfo.FileName = APP_DATA_PATH & "\EngineFiles\Components\MDAC_TYP.exe"
                    .StartInfo.UseShellExecute = True
                    .StartInfo.WindowStyle = ProcessWindowStyle.Maximized
                    .StartInfo.CreateNoWindow = False
                End With

                prcs.Start()
                Application.Exit()
            End If

            Exit Sub
        Else
            strVer = ADOVersion(cnn)
            UserMDAC = strVer

            ' The version is parsed with the invariant culture so the dot is the decimal separator
            ' on any locale: "2.5" is below 2.6 and offers the installer, while "2.8" does not.
            If Double.Parse(strVer, System.Globalization.CultureInfo.InvariantCulture) < 2.6 Then
                If MessageBox.Show("DaltaTia will now install MDAC version 2.8") = DialogResult.OK Then
                    Dim prcs As New Process

                    With prcs
                        .StartInfo.FileName = APP_DATA_PATH & "\EngineFiles\Components\MDAC_TYP.exe"
                        .StartInfo.UseShellExecute = True
                        .StartInfo.WindowStyle = ProcessWindowStyle.Maximized
                        .StartInfo.CreateNoWindow = False
                    End With

                    prcs.Start()
                    Application.Exit()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The version that the ADO connection object reports, such as "2.8".
    ''' </summary>
    Private Shared Function ADOVersion(ByVal cnn As Object) As String
        Return cnn.Version
    End Function
End Class
