Imports System.Threading

''' <summary>
''' The program's start and its crash report.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_FrmBaseStaysHiddenAndOpensFrmUsersWithNoUsersAndBothExams()
        NewDataFolder()
        WithUpdateServer("",
            Sub()
                Dim base As New frmBase
                Dialogs.Answer(Sub() base.Show())
                Dim users As frmUsers = Application.OpenForms.OfType(Of frmUsers).Single()
                Try
                    Assert.False(base.Visible)
                    Assert.True(users.Visible)
                    Assert.Equal("", users.lblUser_1.Text)
                    Assert.Equal(New List(Of String) From {"CCNA802", "SAMPLE101"}, Rows("SELECT ExamName FROM ExamList ORDER BY ExamName"))
                Finally
                    DaltaTia.bClosedFromSelection = True
                    users.Close()
                    base.Close()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub UnhandledErrorOnTheUIThread_OpensTheCrashReportWithTheExamFolder()
        OpenExam()
        DaltaTia.FileList = ""
        ' On a thread of its own whose message loop has a main form, as frmBase is in the program,
        ' so that the Application.Exit which follows the report ends only that thread's loop.
        Dim shown As List(Of String) = Nothing
        Dim ui As New Thread(
            Sub()
                Dim host As New Form
                AddHandler host.Shown, Sub() shown = Dialogs.Answer(Sub() CMLaunch.Application_ThreadException(Nothing, New ThreadExceptionEventArgs(New InvalidOperationException("Lost the question."))))
                Application.Run(host)
            End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        Assert.Equal({"frmSendFeedback"}, shown.ToArray())
        Assert.Equal("Lost the question.", DaltaTia.ErrorMessage)
        ' The exam folder's files and subfolders, each by name alone after a ";".
        For Each name As String In {";SAMPLE101.qzr", ";Scenario", ";Simulations"}
            Assert.Contains(name, DaltaTia.FileList)
        Next
        Assert.DoesNotContain("/", DaltaTia.FileList)
    End Sub
End Class
