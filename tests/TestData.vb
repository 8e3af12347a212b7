Imports System.Net

''' <summary>
''' Lays out a fresh data folder from install/ for a test and points the program's globals at it,
''' as frmUsers does when it starts and opens an exam.
''' </summary>
Friend Module TestData
    Friend ReadOnly RepoRoot As String = FindRoot()

    Private Function FindRoot() As String
        Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(dir.FullName, "install/setup.sh"))
            dir = dir.Parent
        Loop
        Return dir.FullName
    End Function

    ''' <summary>
    ''' A new data folder with the empty user database and both sample exams.
    ''' </summary>
    Friend Function NewDataFolder() As String
        Dim dest As String = Path.Combine(Path.GetTempPath(), "aldalin-" & Guid.NewGuid().ToString("N"))
        Dim p As Process = Process.Start(New ProcessStartInfo("sh", """" & RepoRoot & "/install/setup.sh"" """ & dest & """") With {.UseShellExecute = False})
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
        DaltaTia.APP_DATA_PATH = dest
        DaltaTia.APP_DALTATIA_STRING = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dest & "\EngineFiles\DaltaTia.qzr;User ID =Admin;"
        Return dest
    End Function

    ''' <summary>
    ''' A new data folder with one user, user 1, whose exam is open (SAMPLE101 unless named).
    ''' </summary>
    Friend Function OpenExam(Optional ByVal exam As String = "SAMPLE101") As String
        Dim dest As String = NewDataFolder()
        Sql("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password) VALUES('Ann','Lee','ann','')")
        DaltaTia.intCurrentUserID = 1
        UseExam(dest, exam)
        Return dest
    End Function

    ''' <summary>
    ''' Points the program's globals at an installed exam of the data folder, as frmUsers does
    ''' when it opens one.
    ''' </summary>
    Friend Sub UseExam(ByVal dest As String, ByVal exam As String)
        DaltaTia.APP_EXAM_NAME = exam
        DaltaTia.APP_EXAM_PATH = dest & "\Data\" & exam & "\" & exam & ".qzr"
        DaltaTia.APP_EXAM_IMAGE_PATH = dest & "\Data\" & exam & "\Images\"
        DaltaTia.APP_EXAM_SCENARIO_PATH = dest & "\Data\" & exam & "\Scenario\"
        DaltaTia.APP_CONNECTION_STRING = clsresources.GetStringResource("AldaLin.StringsVariablesAndMessageBoxes", "APP_CONNECTION_STRING").Replace("Data Source=", "Data Source=" & DaltaTia.APP_EXAM_PATH)
        DaltaTia.APP_PRODUCT_ID = DaltaTia.QueryFunctionString("SELECT Qe_ProductId FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar")
        DaltaTia.APP_EXAM_DESCRIPTION = DaltaTia.QueryFunctionString("SELECT Qe_Exam_Desc FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar")
    End Sub

    ''' <summary>
    ''' Runs a statement on the user database.
    ''' </summary>
    Friend Function Sql(ByVal statement As String) As String
        Return DaltaTia.QueryFunctionString(statement, DaltaTia.APP_DALTATIA_STRING, If(statement.StartsWith("SELECT"), "Scalar", "NonQuery"))
    End Function

    ''' <summary>
    ''' The rows of a query on the user database, each row's values joined with "|".
    ''' </summary>
    Friend Function Rows(ByVal query As String) As List(Of String)
        Dim result As New List(Of String)
        Dim dr As IDataReader = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, query)
        Do While dr.Read
            Dim values(dr.FieldCount - 1) As Object
            dr.GetValues(values)
            result.Add(String.Join("|", values))
        Loop
        dr.Close()
        Return result
    End Function

    ''' <summary>
    ''' Runs action with the program's web requests going through the update-server stand-in, as
    ''' http_proxy sends them, started on a free port with the given settings file.
    ''' </summary>
    Friend Sub WithUpdateServer(ByVal versions As String, ByVal action As Action)
        Dim settings As String = Path.GetTempFileName()
        File.WriteAllText(settings, versions)
        Dim server As Process = Process.Start(New ProcessStartInfo("mono", """" & RepoRoot & "/stubs/UpdateServer/bin/Debug/net48/UpdateServer.exe"" 0 """ & settings & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim saved As IWebProxy = WebRequest.DefaultWebProxy
        Try
            ' The server's first line is "listening on 127.0.0.1:PORT".
            WebRequest.DefaultWebProxy = New WebProxy("http://" & server.StandardOutput.ReadLine().Split(" "c).Last())
            action()
        Finally
            WebRequest.DefaultWebProxy = saved
            server.Kill()
            server.WaitForExit()
        End Try
    End Sub
End Module
