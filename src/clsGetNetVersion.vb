Imports Microsoft.VisualBasic
Imports System.Security.AccessControl
Imports Microsoft.Win32

Public Class clsGetNetVersion
    ''' <summary>
    ''' Returns one tag per found item, each followed by spaces, e.g. "v2_0 v2_0-SP1  " for 2.0 with
    ''' SP1 only. Returns an empty string when no key is found.
    ''' </summary>
    Public Shared Function GetNetVersion() As String
        ' This is the key we must open. 
        ' In the Registry Editor, open HKEY_LOCAL_MACHINE\SOFTWARE
        ' and look at the SUBKEY 
#Region "key"
        ' Microsoft\NET Framework Setup\NDP\
        Dim regkey As RegistryKey
        ' This Boolean is used to store the value you want. 
        ' Get it from the registry key you open after 
        ' you set the key above. 
        Dim is11Installed As Boolean = 0
        Dim is11SP1Installed As Boolean = 0
        Dim is20Installed As Boolean = 0
        Dim is20SP1Installed As Boolean = 0
        Dim is30Installed As Boolean = 0
        Dim is30SP1Installed As Boolean = 0

#End Region
#Region "1.1"
        '1.1
        regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\v1.1.4322", False)

        ' A missing subkey gives Nothing, which counts as not installed.
        If Not IsNothing(regkey) Then
            is11Installed = True

            ' Reads 0 when there is no SP value. Only an exact "1" sets the SP1 flag, so a value
            ' of "2" sets nothing.
            Dim version1 As String = regkey.GetValue("SP", 0)

            If version1 = "1" Then
                is11SP1Installed = True
            End If

            ' Always close the key when you're done with it. 
            regkey.Close()
        End If
#End Region
#Region "2.0"
        '2.0
        regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\v2.0.50727", False)

        If Not IsNothing(regkey) Then
            is20Installed = True

            Dim version2 As String = regkey.GetValue("SP", 0)

            If version2 = "1" Then
                is20SP1Installed = True
            End If

            ' Always close the key when you're done with it. 
            regkey.Close()
        End If
#End Region
#Region "3.0"
        '3.0
        regkey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.0\Setup", False)

        ' Unlike 1.1 and 2.0, the 3.0 check opens the Setup subkey.
        If Not IsNothing(regkey) Then
            is30Installed = True

            Dim version3 As String = regkey.GetValue("SP", 0)

            If version3 = "1" Then
                is30SP1Installed = True
            End If

            ' Always close the key when you're done with it. 
            regkey.Close()
        End If
#End Region
#Region "Return Versions"
        'Return Installed .Net Versions on machine
        Return IIf(is11Installed = True, "v1_1 ", "") & IIf(is11SP1Installed = True, "v1_1-SP1  ", "") & IIf(is20Installed = True, "v2_0 ", "") & IIf(is20SP1Installed = True, "v2_0-SP1  ", "") & IIf(is30Installed = True, "v3_0 ", "") & IIf(is30SP1Installed = True, "v3_0-SP1 ", "")
#End Region
    End Function
End Class
