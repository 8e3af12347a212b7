Imports System.Net
Imports System.Reflection
Imports System.Xml

''' <summary>
''' frmMain's simulated exercises, router labs, history and notes reports and its File, View and
''' Help menus, each run from frmMain as frmUsers opens it on the sample data.
''' </summary>
Public Class MainMenusTests
    Implements IDisposable

    ''' <summary>
    ''' Reaches members of any visibility on a form instance.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>Sets the globals as frmUsers' Load and OpenExam do, then opens frmMain.</summary>
    Private Function OpenMain(Optional ByVal exam As String = "SAMPLE101", Optional ByVal history As Action = Nothing) As frmMain
        ' OpenExam returns the folder the exam data was placed in; the lab database path below is
        ' built from it.
        Dim dest As String = OpenExam(exam)
        ' tblCCNA_Selection is given a ProductID column, which the lab tests read back for each
        ' completion row.
        Sql("ALTER TABLE tblCCNA_Selection ADD ProductID VARCHAR(50)")
        ' Only the lab exam gets a lab database; any other exam gets an empty connection string.
        DaltaTia.APP_CCNA_CONNECTION_STRING = If(exam = "CCNA802", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dest & "\Data\" & exam & "\ccna_802_labs.qcs;User ID =Admin;Jet OLEDB:Database Password=<DB_PASSWORD>;", "")
        ' The version comes from the exam's own table, so the About box check can compare against
        ' it.
        DaltaTia.APP_PRODUCT_VERSION = DaltaTia.QueryFunctionString("SELECT Qe_Version_no FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar")
        DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Home
        DaltaTia.bGradePretest = False
        DaltaTia.bClosedFromSelection = True
        ' The history action runs after the database is ready but before frmMain exists, so any
        ' rows it inserts are there when the form loads.
        If history IsNot Nothing Then history()
        Dim main As New frmMain
        main.Show()
        Return main
    End Function

    ''' <summary>A control or field of a form, private or not.</summary>
    Private Shared Function Member(Of T)(ByVal owner As Object, ByVal name As String) As T
        ' A property is tried first, then a field. A name that is neither makes GetField return
        ' Nothing, and the call fails.
        Dim p As PropertyInfo = owner.GetType().GetProperty(name, Flags)
        If p IsNot Nothing Then Return CType(p.GetValue(owner, Nothing), T)
        Return CType(owner.GetType().GetField(name, Flags).GetValue(owner), T)
    End Function

    ''' <summary>Clicks a control as the mouse would: its Click event runs.</summary>
    Private Shared Sub Click(ByVal c As Control)
        ' Calls the protected OnClick through reflection, which raises Click on any control, not
        ' only on buttons.
        GetType(Control).GetMethod("OnClick", Flags).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Function OpenForm(Of T As Form)() As T
        ' Returns the most recently opened form of that type, or Nothing when none is open.
        Return Application.OpenForms.OfType(Of T).LastOrDefault()
    End Function

    ''' <summary>Types a line into the router console and presses Enter.</summary>
    Private Shared Sub Type(ByVal shell As UILibrary.ShellControl, ByVal line As String)
        ' The shell's first child control is taken as its input box; SendCommand then submits the
        ' line as Enter would.
        CType(shell.Controls(0), TextBox).AppendText(line)
        shell.SendCommand()
    End Sub

    ''' <summary>Runs action and returns the text of each report preview it opens, closing them.</summary>
    Private Shared Function Previews(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' Each visible preview is read and closed; closing it ends its modal loop so the action
        ' can go on.
        Dim take As Action =
            Sub()
                ' A copy of the list is walked because closing a form changes
                ' Application.OpenForms.
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If f.Name = "ReportPreview" AndAlso f.Visible Then
                        texts.Add(f.Controls("txtReport").Text)
                        f.Close()
                    End If
                Next
            End Sub
        ' The timer ticks on the UI thread, so it still fires while the action waits inside a
        ' modal loop.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub() take()
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        ' One last pass catches a preview opened without a modal loop, which no tick would have
        ' reached.
        take()
        Return texts
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes each test class instance after its test. Every form still open is
        ' disposed here, so the next test starts without them.
        DaltaTia.bClosedFromSelection = True
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' A router window stays open on Close, as the wrong-command lab test shows, so its
            ' flag is set before it is disposed.
            If TypeOf f Is frmRouter Then f.GetType().GetField("bOkToClose", Flags).SetValue(f, True)
            f.Dispose()
        Next
    End Sub

    '======================== simulated exercises ========================

    <Fact>
    Public Sub SimulatedExercise_RunsFromTheList_MarksItsStatus_F12ResetsEveryStatus()
        Dim main As frmMain = OpenMain()
        ' Holds the status file for the sample exam's exercises. Its backslashes are changed to
        ' slashes at each load to suit the Unix file system.
        Dim xmlPath As String = DaltaTia.APP_DATA_PATH & "\Data\SAMPLE101\Simulations\SimulationSet.xml"
        Click(main.btnSimExercises)
        Assert.True(main.pnlHolder_SimulatedExercise.Visible)
        ' Index 0 is the placeholder entry, so index 2 below picks exercise 2.
        Assert.Equal({"<- Select Exercise ->", "Exercise 1: Assign an IP address", "Exercise 2: Turn on the firewall"}, main.cmbSims.Items.Cast(Of String).ToArray())
        Assert.Contains("Press F12", main.www.Text)

        ' Choosing an exercise loads its instructions, its Try Me file name and its status into
        ' the page.
        main.cmbSims.SelectedIndex = 2
        Assert.Contains("Turn on the firewall", DaltaTia.strInstructions)
        Assert.Contains("Try Me: <font color=""Red""><b>Not Yet Taken", main.www.Text)
        Assert.Equal("ex2_tryme.html", DaltaTia.AppToLaunchTM)

        ' Try Me opens the runner and hides frmMain.
        Click(Member(Of Control)(main, "btnTryMe"))
        Assert.NotNull(OpenForm(Of frmSimulationRun)())
        Assert.False(main.Visible)
        Dim doc As New XmlDocument
        doc.Load(xmlPath.Replace("\", "/"))
        Assert.Equal("I,I,I,I,I,C", String.Join(",", doc.SelectNodes("//Status").Cast(Of XmlNode).Select(Function(n) n.InnerText)))

        ' frmMain is shown again, and the exercise is reselected so the page reads the saved
        ' status.
        main.Show()
        main.cmbSims.SelectedIndex = 2
        Assert.Contains("Try Me: <font color=""Green""><b>Taken", main.www.Text)

        ' &H100 is WM_KEYDOWN, so F12 arrives as a key press would; the confirmation is answered
        ' OK.
        Dim shown As List(Of String) = Dialogs.Answer(Sub() main.PreProcessMessage(Message.Create(main.Handle, &H100, New IntPtr(Keys.F12), IntPtr.Zero)), "OK")
        Assert.Equal({"Are you sure you want to clear the Status for all Simulations?"}, shown.ToArray())
        doc.Load(xmlPath.Replace("\", "/"))
        ' Once confirmed, F12 sets every status back to I.
        Assert.Equal("I,I,I,I,I,I", String.Join(",", doc.SelectNodes("//Status").Cast(Of XmlNode).Select(Function(n) n.InnerText)))
    End Sub

    <Fact>
    Public Sub SimulatedExercise_F12Cancelled_KeepsTheStatus()
        Dim main As frmMain = OpenMain()
        ' Show Me on exercise 1 marks the first status C.
        main.cmbSims.SelectedIndex = 1
        Click(Member(Of Control)(main, "btnShowMe"))
        Assert.True(DaltaTia.blnShowMe)
        main.Show()
        ' Cancelling the F12 confirmation must leave that status as it was.
        Dialogs.Answer(Sub() main.PreProcessMessage(Message.Create(main.Handle, &H100, New IntPtr(Keys.F12), IntPtr.Zero)), "Cancel")
        Dim doc As New XmlDocument
        doc.Load((DaltaTia.APP_DATA_PATH & "/Data/SAMPLE101/Simulations/SimulationSet.xml").Replace("\", "/"))
        Assert.Equal("C,I,I,I,I,I", String.Join(",", doc.SelectNodes("//Status").Cast(Of XmlNode).Select(Function(n) n.InnerText)))
    End Sub

    '======================== router labs ========================

    <Fact>
    Public Sub RouterLab_TypedToCompletion_IsSavedAndCheckedInTheLabTree()
        Dim main As frmMain = OpenMain("CCNA802")
        Click(main.btnSimExercises)
        Assert.True(main.pnlCCNA.Visible)
        Assert.Contains("Set the host name", main.rtbMission.Text)
        ' The first root node holds one child per lab, numbered in order.
        Dim root As AltaVim.WinForms.ExtendedTreeNode = main.treeCCNA.Nodes(0)
        Assert.Equal({"1 - Set the host name", "2 - Address an interface"}, root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Assert.False(root.Nodes(0).Checked)

        ' Beginning the lab opens the router console on lab 1 and disposes frmMain.
        Click(Member(Of Control)(main, "btnBeginCCNASimulation"))
        Dim router As frmRouter = OpenForm(Of frmRouter)()
        Assert.Equal("1", router.txtLab.Text)
        Assert.True(main.IsDisposed)
        Dim shell As UILibrary.ShellControl = Member(Of UILibrary.ShellControl)(router, "shellControl1")
        Assert.Contains("Set the host name", Member(Of RichTextBox)(router, "rtbLabObjective").Text)

        ' An empty line answers the console's opening prompt before any command is typed.
        shell.SendCommand()                       ' Press RETURN to get started.
        Type(shell, "enable")
        Type(shell, "configure terminal")
        Type(shell, "hostname R1")
        ' The hostname alone does not complete the lab; the completion panel appears only once end
        ' is typed.
        Assert.False(router.pnlLabComplete.Visible)
        Type(shell, "end")
        Assert.True(router.pnlLabComplete.Visible)
        ' The console echoes each command after its prompt, and the prompt takes the new host name
        ' R1 at once.
        Assert.EndsWith("Router1>enable" & vbCrLf & "Router1#configure terminal" & vbCrLf & "Enter configuration commands, one per line.  End with CNTL/Z." & vbCrLf &
                        "Router1(config)#hostname R1" & vbCrLf & "R1(config)#end" & vbCrLf & "%SYS-5-CONFIG_I: Configured from console by console" & vbCrLf & "R1(config)#", shell.Text)
        ' Completion writes one row: lab 1, user 1, complete, and the lab exam's product ID.
        Assert.Equal({"1|1|1|S9-802"}, Rows("SELECT LID, User_ID, Complete, ProductID FROM tblCCNA_Selection").ToArray())

        ' Done with Lab disposes the console and opens a new frmMain whose lab tree checks only
        ' lab 1.
        Click(Member(Of Control)(router, "btnDoneWithLab"))
        Assert.True(router.IsDisposed)
        Dim back As frmMain = OpenForm(Of frmMain)()
        Assert.True(back.Visible)
        Assert.True(back.treeCCNA.Nodes(0).Nodes(0).Checked)
        Assert.False(back.treeCCNA.Nodes(0).Nodes(1).Checked)

        ' Done again, the lab keeps its one completion row.
        Click(Member(Of Control)(back, "btnBeginCCNASimulation"))
        shell = Member(Of UILibrary.ShellControl)(OpenForm(Of frmRouter)(), "shellControl1")
        shell.SendCommand()
        For Each line As String In {"enable", "configure terminal", "hostname R1", "end"}
            Type(shell, line)
        Next
        ' The repeated completion leaves the one row unchanged rather than adding a second.
        Assert.Equal({"1|1|1|S9-802"}, Rows("SELECT LID, User_ID, Complete, ProductID FROM tblCCNA_Selection").ToArray())
    End Sub

    <Fact>
    Public Sub AdaptiveDrill_AfterTheOtherExam_TakesOnlyThisExamsQuestions()
        ' The user opens the lab exam first, which lays out its drill, then the other sample.
        OpenMain("CCNA802").Dispose()
        ' The data path stays the same; only the exam switches to the sample, in adaptive mode.
        UseExam(DaltaTia.APP_DATA_PATH, "SAMPLE101")
        DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Adaptive
        Dim main As New frmMain
        main.Show()
        ' The drill counts the eight questions of this exam.
        Assert.Equal("8", main.lblAdaptiveCount.Text)
        ' Any message box raised on beginning the drill is answered OK.
        Dialogs.Answer(Sub() Click(Member(Of Control)(main, "btnBeginAdaptive")))
        ' The drill holds questions 1 to 8 only, with none left over from the lab exam's drill.
        Assert.Equal("1,2,3,4,5,6,7,8", String.Join(",", Rows("SELECT QuestionID FROM User_Selection_Adaptive ORDER BY QuestionID")))
    End Sub

    <Fact>
    Public Sub RouterLab_WrongCommand_IsAnsweredAndTheStepWaits()
        Dim main As frmMain = OpenMain("CCNA802")
        ' Double-clicking the second lab node begins lab 2, as the console's lab number shows, and
        ' hides frmMain.
        main.treeCCNA.SelectedNode = main.treeCCNA.Nodes(0).Nodes(1)
        GetType(Control).GetMethod("OnDoubleClick", Flags).Invoke(main.treeCCNA, New Object() {EventArgs.Empty})
        Dim router As frmRouter = OpenForm(Of frmRouter)()
        Assert.Equal("2", router.txtLab.Text)
        Assert.False(main.Visible)
        Dim shell As UILibrary.ShellControl = Member(Of UILibrary.ShellControl)(router, "shellControl1")
        shell.SendCommand()
        ' A misspelled command is answered with the warning and does not advance the step. The
        ' correct command then moves the prompt to privileged mode.
        Type(shell, "enabel")
        Assert.Contains(">>> Unexpected input. All simulation exercises must be entered exactly as described above. <<<", shell.Text)
        Type(shell, "enable")
        Assert.EndsWith("Router1#", shell.Text)

        ' The window does not close until Abort Lab; then frmMain opens again on the lab panel.
        router.Close()
        ' Close alone leaves the console open.
        Assert.True(router.Visible)
        ' The topology window can be opened from the console while the lab runs.
        Click(Member(Of Control)(router, "btnOpenTopology"))
        Assert.NotNull(OpenForm(Of frmTopology)())
        ' Aborting disposes the console without writing a completion row and reopens frmMain on
        ' the lab panel.
        Click(Member(Of Control)(router, "btnAbort"))
        Assert.True(router.IsDisposed)
        Assert.Empty(Rows("SELECT * FROM tblCCNA_Selection"))
        Assert.True(OpenForm(Of frmMain)().pnlCCNA.Visible)
    End Sub

    '======================== historical analysis ========================

    <Fact>
    Public Sub HistoricalAnalysis_ShowsThisUsersPasses()
        ' A drill begun from the dashboard, one question answered right as the quiz records it;
        ' the dashboard that the quiz's end opens grades the pass.
        Dim main As frmMain = OpenMain()
        ' Beginning the drill creates this user's Adaptive_Priority rows, which the next statement
        ' updates.
        Dialogs.Answer(Sub() Click(Member(Of Control)(main, "btnBeginAdaptive")))
        ' Question 1 gets priority 3 and its sorting key, which the grading then reads as a
        ' correct answer.
        Sql("UPDATE Adaptive_Priority SET Priority=3, SortingFix='3-1' WHERE QuestionID=1")
        ' A new frmMain grades the pass when it opens, as the dashboard after a quiz would.
        main = New frmMain
        main.Show()
        Dim button As Control = Member(Of Control)(main, "btnPrintHistAnal")
        Assert.True(button.Visible)
        ' The print button opens exactly one report preview, holding the user's name and the exam
        ' description.
        Dim texts As List(Of String) = Previews(Sub() Click(button))
        Assert.Equal(1, texts.Count)
        Assert.Contains("User Name: Ann Lee", texts(0))
        Assert.Contains(DaltaTia.APP_EXAM_DESCRIPTION, texts(0))
        ' The button stays enabled after printing, and the menu item prints the same report once.
        Assert.True(button.Enabled)
        Assert.Equal(1, Previews(Sub() main.HistoricalAnalysisToolStripMenuItem1.PerformClick()).Count)
    End Sub

    <Fact>
    Public Sub HistoricalAnalysis_WithoutHistory_IsRefused()
        Dim main As frmMain = OpenMain()
        ' Without a graded pass the print button stays hidden, and the menu item refuses with a
        ' message.
        Click(Member(Of Control)(main, "btnAdaptive"))
        Assert.False(Member(Of Control)(main, "btnPrintHistAnal").Visible)
        Assert.Equal({"There is no history available for this exam."}, Dialogs.Answer(Sub() main.HistoricalAnalysisToolStripMenuItem1.PerformClick()).ToArray())
    End Sub

    <Fact>
    Public Sub PassChart_GrowsEachBarToItsPercentThenStops()
        Dim main As frmMain = OpenMain()
        ' The fields are Short, so the values are passed as Short for SetValue to accept them.
        main.GetType().GetField("intCorrectAdaptiveQuestions", Flags).SetValue(main, CShort(3))
        main.GetType().GetField("intWrongAdaptiveQuestions", Flags).SetValue(main, CShort(2))
        main.GetType().GetField("intNotAnsweredAdaptiveQuestions", Flags).SetValue(main, CShort(1))
        Dim timer As Timer = main.tmrHistoryChartBuild
        Dim chart As DevExpress.XtraCharts.ChartControl = Member(Of DevExpress.XtraCharts.ChartControl)(main, "ChartControl1")
        ' The tick handler is called directly, five times, instead of waiting for the timer.
        Dim tick As MethodInfo = main.GetType().GetMethod("tmrHistoryChartBuild_Tick", Flags)
        timer.Start()
        For i As Integer = 1 To 5
            tick.Invoke(main, New Object() {timer, EventArgs.Empty})
        Next
        ' By then the chart is finished and the handler has stopped the timer.
        Assert.False(timer.Enabled)
        ' The first point of each of the three series ends at its count: 3 correct, 2 wrong, 1 not
        ' answered.
        Assert.Equal({3.0, 2.0, 1.0}, Enumerable.Range(0, 3).Select(Function(s) chart.Series(s).Points(0).Values(0)).ToArray())
        ' The first series is labelled with its value as a percent.
        Assert.Equal("3%", chart.Series(0).Label.Text)
        ' The counter is back at 0, ready for another build.
        Assert.Equal(0, CInt(main.GetType().GetField("intChartCounter", Flags).GetValue(main)))
    End Sub

    '======================== all notes ========================

    <Fact>
    Public Sub AllNotes_OpensTheNotesReportForAllNotes()
        ' The note is inserted through the history action, before frmMain is created.
        Dim main As frmMain = OpenMain(history:=Sub() Sql("INSERT INTO User_Notes(User_ID,Product_ID,Question_ID,Question_Desc,Cat_Description,Notes) VALUES(1,'S9-101',1,'What is a subnet?','Network Fundamentals','Check the mask first')"))
        ' Starting the flag at False lets the check below show that the menu item sets it.
        DaltaTia.bShowAllNotes = False
        Dim texts As List(Of String) = Previews(Sub() main.AllNotesToolStripMenuItem.PerformClick())
        Assert.Equal(1, texts.Count)
        Assert.True(DaltaTia.bShowAllNotes)
        ' The report preview holds the note's text.
        Assert.Contains("Check the mask first", texts(0))
    End Sub

    <Fact>
    Public Sub AllNotes_WithoutNotes_IsRefused()
        Dim main As frmMain = OpenMain()
        ' With no notes for the exam, the menu item shows only this message and opens no preview.
        Assert.Equal({"There are no notes for this exam."}, Dialogs.Answer(Sub() main.AllNotesToolStripMenuItem.PerformClick()).ToArray())
    End Sub

    '======================== menus ========================

    <Fact>
    Public Sub HelpMenu_AboutShowsTheVersions_HelpWithoutItsFileSaysSo_ContactUsOpensFeedback()
        Dim main As frmMain = OpenMain()
        ' The version is set before About is opened. The box must show it along with the exam
        ' description and the product version.
        DaltaTia.dAppVersion = 10.3
        Dim shown As List(Of String) = Dialogs.Answer(Sub() main.AboutToolStripMenuItem.PerformClick())
        Assert.Equal(1, shown.Count)
        Assert.Contains("10.3", shown(0))
        Assert.Contains(DaltaTia.APP_EXAM_DESCRIPTION, shown(0))
        Assert.Contains(DaltaTia.APP_PRODUCT_VERSION, shown(0))

        ' No help file is installed: Help says so, and the exam stays open.
        Assert.Equal({"The help file could not be opened."}, Dialogs.Answer(Sub() main.HelpToolStripMenuItem.PerformClick()).ToArray())
        Assert.True(main.Visible)

        ' Contact Us opens the feedback form.
        main.ContactUsToolStripMenuItem.PerformClick()
        Assert.NotNull(OpenForm(Of frmSendFeedback)())
    End Sub

    <Fact>
    Public Sub HelpAndViewMenus_HandTheirFilesToTheOS()
        Dim main As frmMain = OpenMain()
        ' The help file and the linked page are stand-ins that record that they were opened.
        Dim log As String = DaltaTia.APP_DATA_PATH & "/opened.txt"
        For Each opened As String In {"/EngineFiles/MelleVioDaltaTia.chm", "/Data/SAMPLE101/Scenario/scenario1.htm"}
            ' Each file becomes a shell script that appends its own path to the log, so the OS
            ' opening it leaves a trace.
            File.WriteAllText(DaltaTia.APP_DATA_PATH & opened, "#!/bin/sh" & vbLf & "echo ""$0"" >> '" & log & "'" & vbLf)
            ' chmod makes the script executable, and WaitForExit lets it finish before the program
            ' opens the file.
            Process.Start("chmod", "+x """ & DaltaTia.APP_DATA_PATH & opened & """").WaitForExit()
        Next
        ' The View menu item that opens the scenario page is found by its text.
        Dim link As ToolStripItem = main.ViewMenuStrip.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Addressing Scenario")
        ' A click on a menu item: the strip raises ItemClicked.
        Assert.Empty(Dialogs.Answer(Sub() GetType(ToolStrip).GetMethod("OnItemClicked", Flags).Invoke(main.ViewMenuStrip, New Object() {New ToolStripItemClickedEventArgs(link)})))
        main.HelpToolStripMenuItem.PerformClick()
        Dim waited As Integer = 0
        ' The files are opened by separate processes, so the test waits up to about five seconds,
        ' 100 polls of 50 ms, for both lines.
        Do Until File.Exists(log) AndAlso File.ReadAllLines(log).Length >= 2 OrElse waited > 100
            Threading.Thread.Sleep(50) : waited += 1
        Loop
        ' Paths are compared with forward slashes.
        Dim shown As String() = File.ReadAllLines(log).Select(Function(l) l.Replace("\", "/")).ToArray()
        Assert.Contains(shown, Function(l) l.EndsWith("/Data/SAMPLE101/Scenario/scenario1.htm"))
        Assert.Contains(shown, Function(l) l.EndsWith("/EngineFiles/MelleVioDaltaTia.chm"))
    End Sub

    <Fact>
    Public Sub FileMenu_CheckForUpdates_ReportsTheVersionOrNoConnection()
        Dim main As frmMain = OpenMain()
        DaltaTia.dAppVersion = 10.3
        ' The proxy is saved and restored below, so the server's setting does not carry into other
        ' tests.
        Dim saved As IWebProxy = WebRequest.DefaultWebProxy
        ' Every request gets this reply.
        Dim server As New UpdateServer(Function(url) "There are no updates available at this time.")
        Try
            ' The no-update reply becomes a message that names version 10.3.
            Assert.Equal({"You are running version 10.3 no updates are available at this time."}, Dialogs.Answer(Sub() main.CheckForUpdatesToolStripMenuItem.PerformClick()).ToArray())
            ' With the server shut, the same menu item reports a connection problem.
            server.Dispose()
            Assert.StartsWith("There was a problem connecting", Dialogs.Answer(Sub() main.CheckForUpdatesToolStripMenuItem.PerformClick())(0))
        Finally
            server.Dispose()
            WebRequest.DefaultWebProxy = saved
        End Try
    End Sub

    <Fact>
    Public Sub FileMenu_ChangeUser_ClosesTheExamForTheUserList()
        Dim main As frmMain = OpenMain()
        Dim saved As IWebProxy = WebRequest.DefaultWebProxy
        ' A server that is down: the program finds no connection.
        Dim server As New UpdateServer(Function(url) "")
        server.Dispose()
        Try
            ' Change User closes frmMain and shows the user list, with no current user.
            Dialogs.Answer(Sub() main.ChangeUserToolStripMenuItem.PerformClick())
            Assert.True(main.IsDisposed)
            Dim users As frmUsers = OpenForm(Of frmUsers)()
            Assert.True(users.pnlUsers.Visible)
            Assert.Equal(0, DaltaTia.intCurrentUserID)

            main = OpenMain()
            ' Change Exams closes frmMain and shows the exam list, with the test mode back at
            ' Home.
            Dialogs.Answer(Sub() main.ChangeExamsToolStripMenuItem.PerformClick())
            Assert.True(main.IsDisposed)
            users = OpenForm(Of frmUsers)()
            Assert.True(users.pnlExam.Visible)
            Assert.Equal(DaltaTia.ExamModes.Home, DaltaTia.APP_CURRENT_TEST_MODE)
        Finally
            WebRequest.DefaultWebProxy = saved
        End Try
    End Sub
End Class
