Imports System.Reflection
Imports Syncfusion.Windows.Forms.HTMLUI

''' <summary>
''' The exam dashboard (frmMain) on the sample exam, opened as frmUsers opens it: home panel,
''' adaptive drill, pretest, simulated exam and clearing the history. The quiz window's side is
''' played by writing the answers that frmQuizzer would write, then opening a new frmMain as the
''' quiz's end does.
''' </summary>
Public Class MainTests
    Implements IDisposable

    Private main As frmMain

    ''' <summary>
    ''' Sets the globals as frmUsers does when it opens SAMPLE101 for user 1 and shows frmMain in
    ''' the given mode.
    ''' </summary>
    Private Function OpenMain(ByVal mode As DaltaTia.ExamModes, Optional ByVal opened As Boolean = False) As frmMain
        If Not opened Then
            Dim dest As String = OpenExam()
            DaltaTia.APP_EXAM_IMAGE_PATH = dest & "\Data\SAMPLE101\Images\"
            DaltaTia.APP_EXAM_SCENARIO_PATH = dest & "\Data\SAMPLE101\Scenario\"
            DaltaTia.APP_EXAM_DESCRIPTION = DaltaTia.QueryFunctionString("SELECT Qe_Exam_Desc FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar")
            DaltaTia.bGradePretest = False
        End If
        DaltaTia.bClosedFromSelection = True
        DaltaTia.APP_CURRENT_TEST_MODE = mode
        If main IsNot Nothing Then main.Close()
        main = New frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Runs one of frmMain's private event handlers, as a click on its control would.</summary>
    Private Sub Handler(ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        GetType(frmMain).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, New Object() {main, If(e, EventArgs.Empty)})
    End Sub

    Private Function Field(Of T)(ByVal name As String) As T
        Return CType(GetType(frmMain).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(main), T)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form))
            If TypeOf f Is frmMain OrElse TypeOf f Is frmQuizzer OrElse TypeOf f Is frmLoading OrElse TypeOf f Is frmPassed Then f.Close()
        Next
        DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Home
    End Sub

    <Fact>
    Public Sub Home_ShowsTheHomePageAndItsLinksSwitchPanels()
        OpenMain(DaltaTia.ExamModes.Home)
        Assert.True(main.pnlHolder_Home.Visible)
        Assert.Contains("href=""GoADrill""", main.htmlui_Home.Text)
        Assert.Contains("ef-bullet-1.gif", main.htmlui_Home.Text)
        Assert.Contains("Ann Lee - Sample Networking Essentials", main.Text)

        main.htmlui_Home.FollowLink("GoADrill")
        Assert.True(main.pnlHolder_Adaptive.Visible)
        Assert.False(main.pnlHolder_Home.Visible)
        main.htmlui_Home.FollowLink("GoPretest")
        Assert.True(main.pnlHolder_Pretest.Visible)
        main.htmlui_Home.FollowLink("GoSimExam")
        Assert.True(main.pnlHolder_SimulatedExam.Visible)
        Handler("btnHome_Click")
        Assert.True(main.pnlHolder_Home.Visible)
        Assert.False(main.pnlHolder_SimulatedExam.Visible)
    End Sub

End Class
