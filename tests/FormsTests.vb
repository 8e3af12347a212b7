Imports System.Net

''' <summary>
''' The crash report and feedback form, the simulated-exercise runner, and the update-server
''' stand-in answering the program's update requests.
''' </summary>
Public Class FormsTests

    <Fact>
    Public Sub EngineUpdate_NewerEngine_ShowsTheServersReply()
        ' The versions text lists engine CM10A at 10.9 and product 03-999_10 at 1.0. Asked about
        ' engine 10.8 and product 1.0, only the engine is newer, so the reply lists just the
        ' engine line.
        WithUpdateServer("CM10A 10.9" & vbLf & "03-999_10 1.0" & vbLf,
            Sub()
                ' The reply is placed in Page before the form is built, and the form shows it when
                ' opened.
                DaltaTia.Page = HTTPGet.Send("http://update.mellevio.com/checkversionv10.php?enginetype=CM10A&engineversion=10.8&productid=03-999_10&productversion=1.0")
                Dim frm As New frmEngineUpdate
                frm.Show()
                ' The "<br>" separators in the reply come out as line breaks in the displayed
                ' text.
                Assert.Equal("The following updates are available:" & vbCrLf & "CM10A version 10.9", frm.htmlUpdates.Document.Text)
                frm.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckVersion_ProductNotNewer_AnswersNoUpdate()
        ' Both versions asked about equal the listed ones, and an equal version is not an update,
        ' so neither part adds a line.
        WithUpdateServer("CM10A 10.8" & vbLf & "S9-101_10 1.0" & vbLf,
            Sub() Assert.Equal("There are no updates available.", HTTPGet.Send("http://update.mellevio.example/checkversionv10.php?enginetype=CM10A&engineversion=10.8&productid=S9-101_10&productversion=1.0")))
    End Sub

    <Fact>
    Public Sub SendFeedback_AfterACrash_ShowsTheErrorAndSystemData()
        ' The crash details are set before the form is created, and the form turns them into the
        ' report it shows.
        DaltaTia.ErrorMessage = "Object reference not set to an instance of an object."
        DaltaTia.ErrorStack = "at AldaLin.frmMain.LoadSimExerIntro()"
        DaltaTia.FileList = ";SAMPLE101.qzr;Images"
        DaltaTia.UserResolution = "1280 x 1024"
        Dim frm As New frmSendFeedback
        Try
            frm.Show()
            Assert.StartsWith("DaltaTia has encountered a problem", frm.lblTitle.Text)
            ' The report starts with the error, the stack and the file list, one per line and in
            ' that order.
            Assert.StartsWith("Error: Object reference not set to an instance of an object." & vbCrLf & "Stack: at AldaLin.frmMain.LoadSimExerIntro()" & vbCrLf & "Files: ;SAMPLE101.qzr;Images" & vbCrLf, frm.txtReport.Text)
            Assert.Contains("Resolution: 1280 x 1024", frm.txtReport.Text)
        Finally
            frm.Close()
            ' Clearing the error keeps later tests from getting the crash version of the form.
            DaltaTia.ErrorMessage = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub SendFeedback_WithoutError_IsTheFeedbackForm()
        ' With no error message the form opens as plain feedback.
        DaltaTia.ErrorMessage = Nothing
        Dim frm As New frmSendFeedback
        frm.Show()
        Assert.StartsWith("Tell us what you think", frm.lblTitle.Text)
        Assert.StartsWith("OS: ", frm.txtReport.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub SimulationRun_ShowMe_ShowsInstructionsAndExerciseThenFrmMainAgain()
        Dim dest As String = OpenExam()
        Directory.CreateDirectory(dest & "/Data/SAMPLE101/Simulations")
        File.WriteAllText(dest & "/Data/SAMPLE101/Simulations/ping_show.htm", "<html><body><p>Type <b>ping 10.0.0.1</b> at the prompt.</p></body></html>")
        DaltaTia.strInstructions = "<div><b><u>Ping a host</u></b><br><br><b>Check the link to the server.</b><br><br>"
        DaltaTia.AppToLaunchSM = "ping_show.htm"
        ' A plain form named frmMain plays the main window; closing the runner has to show it
        ' again, as checked below.
        Dim main As New Form With {.Name = "frmMain"}
        main.Show()
        ' The flag is read while the runner is constructed, so it is set only around the
        ' constructor. False gives Try Me, as in the next test.
        DaltaTia.blnfromSM = True
        Dim frm As New frmSimulationRun
        DaltaTia.blnfromSM = False
        frm.Show()
        ' Hiding the window first makes the final visibility check prove that closing the runner
        ' shows it.
        main.Hide()
        Try
            Assert.Equal("Show Me", frm.Text)
            ' The displayed text drops the markup, and each <br> becomes a line break.
            Assert.Equal("Ping a host" & vbCrLf & vbCrLf & "Check the link to the server.", frm.htmlInstructions.Document.Text)
            Assert.Equal("Type ping 10.0.0.1 at the prompt.", frm.htmlExercise.Document.Text)
            frm.Close()
            Assert.True(main.Visible)
        Finally
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SimulationRun_TryMeWithoutExerciseFile_SaysSo()
        OpenExam()
        ' No file of that name is in the exam's folder, so the exercise pane reports it missing.
        DaltaTia.AppToLaunchTM = "missing.htm"
        Dim frm As New frmSimulationRun
        frm.Show()
        Assert.Equal("Try Me", frm.Text)
        Assert.Equal("The exercise file missing.htm was not found.", frm.htmlExercise.Document.Text)
        frm.Close()
    End Sub
End Class
