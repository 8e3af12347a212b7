' Starts the program by running frmBase on an STA thread, with two global hooks around it. On
' exit, the SimChart and CatChart folders under the common application data tree are deleted and
' recreated empty, and any failure is ignored. An unhandled UI-thread exception stores its message
' and stack trace in DaltaTia and appends the names of the entries beside APP_EXAM_PATH to
' DaltaTia.FileList. It then shows frmSendFeedback modally and exits.
Imports System
Imports System.IO
Imports System.Threading
Module CMLaunch

    <STAThread()>
    Public Sub Main()

        ' Attached before any form exists, so exceptions raised in the message loop reach
        ' Application_ThreadException.
        AddHandler Application.ThreadException, AddressOf Application_ThreadException
        Application.EnableVisualStyles()
        Try
            AddHandler Application.ApplicationExit, AddressOf APP_CLOSED
            ' Run blocks until the main form closes.
            Application.Run(New frmBase)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
            Application.Exit()
        End Try
    End Sub


    Private Sub APP_CLOSED(ByVal sender As Object, ByVal evArgs As EventArgs)
        Try
            Dim strAppDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            If Directory.Exists(strAppDataPath + "\MelleVio\DaltaTia\EngineFiles\HTML\SimChart") Then
                ' Passing True deletes the folder's contents too; recreating it below leaves each
                ' folder empty.
                Directory.Delete(strAppDataPath + "\MelleVio\DaltaTia\EngineFiles\HTML\SimChart", True)
            End If
            If Directory.Exists(strAppDataPath + "\MelleVio\DaltaTia\EngineFiles\HTML\CatChart") Then
                Directory.Delete(strAppDataPath + "\MelleVio\DaltaTia\EngineFiles\HTML\CatChart", True)
            End If
            Directory.CreateDirectory(strAppDataPath + "\MelleVio\DaltaTia\EngineFiles\HTML\SimChart")
            Directory.CreateDirectory(strAppDataPath + "\MelleVio\DaltaTia\EngineFiles\HTML\CatChart")
        Catch
        End Try
    End Sub
    Public Sub Application_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            DaltaTia.ErrorStack = e.Exception.StackTrace
            DaltaTia.ErrorMessage = e.Exception.Message
            If DaltaTia.APP_EXAM_PATH <> Nothing Then
                ' Cutting at the last backslash gives the parent folder, e.g. "C:\a\b.x" becomes
                ' "C:\a".
                Dim dirs As String() = GetDirectories(DaltaTia.APP_EXAM_PATH.Substring(0, DaltaTia.APP_EXAM_PATH.LastIndexOf("\")))
                Dim d As String
                For Each d In dirs
                    ' Each name is preceded by ";", so "a.txt" and "sub" append ";a.txt;sub".
                    DaltaTia.FileList &= ";"
                    DaltaTia.FileList &= d
                Next
            End If
            Dim frmSendFeedback As New frmSendFeedback()
            frmSendFeedback.ShowDialog()
            Application.Exit()
        Catch ex As Exception
            Try
                MessageBox.Show(ex.ToString)
            Finally
                Application.Exit()
            End Try
        End Try
    End Sub

    Public Function GetDirectories(ByVal path As String) As String()
        Dim paths As New ArrayList
        Dim s As String
        Dim d As String
        For Each s In Directory.GetFiles(path)
            ' Keeps only the name after the last separator. Files come first, then subfolders.
            paths.Add(System.IO.Path.GetFileName(s))
        Next
        For Each d In Directory.GetDirectories(path)
            paths.Add(System.IO.Path.GetFileName(d))
        Next
        ' The typed ToArray returns a String array, which is empty when the folder holds nothing.
        Return DirectCast(paths.ToArray(GetType(String)), String())
    End Function
End Module
