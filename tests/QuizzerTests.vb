Imports System.Reflection
Imports System.Threading
Imports System.Drawing

''' <summary>
''' The quiz window on the sample exam: each mode's selection is built as frmMain builds it, the
''' quiz is opened as frmMain opens it, answered through its controls and handlers, and what it
''' writes to the user database is read back.
''' </summary>
Public Class QuizzerTests

#Region " Helpers "
    ''' <summary>
    ''' Adaptive rows as frmMain writes them: Adaptive_Priority per question (Build_Adaptive_Priority)
    ''' and User_Selection_Adaptive numbered in quiz order (BuildUserSelectionAdaptive).
    ''' </summary>
    Private Sub AdaptiveSelection(ByVal ParamArray questions() As Integer)
        ' Each question gets one Adaptive_Priority row and one User_Selection_Adaptive row, with
        ' SeqID i + 1, so the argument order is the quiz order starting at 1: AdaptiveSelection(1,
        ' 8, 10) puts question 10 third, which is why the review link "3" reaches it.
        For i As Integer = 0 To questions.Length - 1
            Sql("INSERT INTO Adaptive_Priority (User_ID,QuestionID,Priority,ProductID,CatCode,ChapterCode,SortingFix) VALUES(1," & questions(i) & ",1,'S9-101',1,0,'1-" & questions(i) & "')")
            Sql("INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID,CatCode,RandomAnswerSeq,SelectedAnswers) VALUES(1," & (i + 1) & "," & questions(i) & ",1,1,'')")
        Next
        ' The shared total has to match the rows just inserted; the navigation test expects
        ' "Question 3 of 3" after a selection of three.
        DaltaTia.intQuestTotal = questions.Length
    End Sub

    ''' <summary>
    ''' Opens the quiz in a mode, as frmMain does after building the selection.
    ''' </summary>
    Private Function OpenQuiz(ByVal mode As DaltaTia.ExamModes) As frmQuizzer
        ' The mode and the explanation flag are shared state, so they are set before the form is
        ' created and shown, just as frmMain sets them.
        DaltaTia.APP_CURRENT_TEST_MODE = mode
        DaltaTia.bExplanationOpen = False
        Dim f As New frmQuizzer
        f.Show()
        ' Show only queues part of the form's start-up work; DoEvents lets it run before the test
        ' reads or changes any control.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Ends the quiz, answering Yes to the question whether to end.
    ''' </summary>
    Private Function EndQuiz(ByVal f As frmQuizzer) As List(Of String)
        ' Dialogs.Answer runs the click and answers the end-of-exam prompt with "Yes". It returns
        ' the dialog texts it saw, which the pretest test compares.
        Return Dialogs.Answer(Sub() Member(f, "btnEndExam").PerformClick(), "Yes")
    End Function

    ''' <summary>
    ''' A control or menu item that the form keeps private.
    ''' </summary>
    ''' <summary>
    ''' Closes the quiz window (a failed check may leave it open) and the dashboard that its end
    ''' opens.
    ''' </summary>
    Private Sub CloseQuiz(ByVal f As frmQuizzer)
        ' The close is wrapped in Dialogs.Answer so that a prompt raised while closing cannot
        ' block the test thread.
        Dialogs.Answer(Sub() f.Close())
        f.Dispose()
        ' The flag is set before the remaining windows close, the same way the simulated test sets
        ' it before closing frmUsers.
        DaltaTia.bClosedFromSelection = True
        ' ToList takes a snapshot first, because each Close removes a form from OpenForms and
        ' changing that collection during enumeration would throw.
        For Each other As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) TypeOf o IsNot frmQuizzer).ToList()
            other.Close()
        Next
    End Sub

    ''' <summary>
    ''' Designer controls declared WithEvents are properties in VB, so they are looked up as
    ''' non-public properties. An unknown name makes GetProperty return Nothing and the call then
    ''' fails with a NullReferenceException.
    ''' </summary>
    Private Function Member(ByVal f As frmQuizzer, ByVal name As String) As Object
        Return GetType(frmQuizzer).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f, Nothing)
    End Function

    ''' <summary>
    ''' Calls a private event handler directly with the sender and event arguments given, bypassing
    ''' real input.
    ''' </summary>
    Private Sub Invoke(ByVal f As frmQuizzer, ByVal method As String, ByVal ParamArray args() As Object)
        GetType(frmQuizzer).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    Private Sub PressKey(ByVal f As frmQuizzer, ByVal key As Keys)
        ' Keys are combined with Or for modifiers; for example, Keys.N Or Keys.Alt reaches the
        ' handler as Alt+N.
        Invoke(f, "tabQuizzer_KeyDown", f.tabQuizzer, New KeyEventArgs(key))
    End Sub

    ''' <summary>
    ''' Drags an item of the tree question onto a parent, through the tree's DragDrop handler.
    ''' </summary>
    Private Sub DropOn(ByVal f As frmQuizzer, ByVal item As String, ByVal parent As String)
        ' The item is found by text among the top-level nodes of the answer tree. First throws if
        ' no node has that text.
        Dim nItem As TreeNode = f.tvwAnswers.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = item)
        ' Parents are the children of the question tree's single root node, not root nodes
        ' themselves.
        Dim nParent As TreeNode = f.tvwQuestion.Nodes(0).Nodes.Cast(Of TreeNode).First(Function(n) n.Text = parent)
        ' DragEventArgs carries screen coordinates, so a point two pixels inside the parent's
        ' bounds is converted with PointToScreen. A handler that maps the point back to the tree
        ' then lands on that parent.
        Dim pt As Point = f.tvwQuestion.PointToScreen(New Point(nParent.Bounds.Left + 2, nParent.Bounds.Top + 2))
        ' The dragged TreeNode travels inside a DataObject, with no key state and Move as both the
        ' allowed and the current effect.
        Invoke(f, "tvwQuestion_DragDrop", f.tvwQuestion, New DragEventArgs(New DataObject(nItem), 0, pt.X, pt.Y, DragDropEffects.Move, DragDropEffects.Move))
    End Sub

    Private Sub NextQuestion(ByVal f As frmQuizzer)
        Member(f, "btnNext").PerformClick()
        ' Pumps the queued UI work after the click so that the next assertion sees the new
        ' question.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Only the first row is returned. The assertions read it as "SelectedAnswers|AnswerCode", for
    ''' example "B|C".
    ''' </summary>
    Private Function Answer(ByVal table As String, ByVal question As Integer) As String
        Return Rows("SELECT SelectedAnswers, AnswerCode FROM " & table & " WHERE QuestionID=" & question)(0)
    End Function
#End Region

    <Fact>
    Public Sub Adaptive_EveryQuestionTypeIsAnsweredAndGraded()
        OpenExam()
        ' This order sets what each step below fills in: 1 radio button, 5 check boxes, 4 fill-in,
        ' 7 free text, 2 ordered list, 3 tree, 6 matching tree.
        AdaptiveSelection(1, 5, 4, 7, 2, 3, 6)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            f.RadioButtonC.Checked = True
            NextQuestion(f)
            ' The second question, 5, brings up the scenario tab and its text.
            Assert.Contains("A small office has three hosts", f.htmluiScenario.Document.Text)
            Assert.True(f.tabQuizzer.TabPages.Contains(f.tabScenario))
            f.CheckBoxA.Checked = True
            f.CheckBoxB.Checked = True
            NextQuestion(f)
            f.txtFill1.Text = " 255.255.255.0 "
            NextQuestion(f)
            f.txtFill1.Text = "Authentication verifies the identity of a user; authorization grants that user rights to resources."
            NextQuestion(f)
            ' Added as SYN, ACK, SYN-ACK; moving index 2 up gives SYN, SYN-ACK, ACK. The expected
            ' "1|2|3" numbers the items SYN=1, SYN-ACK=2, ACK=3.
            f.lstOrdTree_Answer.Items.AddRange(New Object() {"SYN", "ACK", "SYN-ACK"})
            f.lstOrdTree_Answer.SelectedIndex = 2
            Member(f, "btnUp").PerformClick()
            NextQuestion(f)
            ' Children are stored per parent as "parent-children". The expected "MAC
            ' address,Switch" lists the children alphabetically even though Switch was dropped
            ' first.
            DropOn(f, "Switch", "Layer 2 - Data Link")
            DropOn(f, "MAC address", "Layer 2 - Data Link")
            DropOn(f, "Router", "Layer 3 - Network")
            DropOn(f, "IP address", "Layer 3 - Network")
            NextQuestion(f)
            ' The pairs are stored sorted by parent, as DNS, HTTP, SSH, whatever the drop order.
            DropOn(f, "22", "SSH")
            DropOn(f, "53", "DNS")
            DropOn(f, "80", "HTTP")
            ' There is no Next after the last question; the end itself has to save it, which the
            ' expected "6|...|C" row confirms.
            EndQuiz(f)
        Finally
            ' Closing in Finally keeps a failed assertion from leaving windows open for the next
            ' test.
            CloseQuiz(f)
        End Try
        ' The rows are ordered by QuestionID, not by quiz order.
        Assert.Equal(New List(Of String) From {"1|C|C", "2|1|2|3|C", "3|Layer 2 - Data Link-MAC address,Switch|Layer 3 - Network-IP address,Router|C",
                                               "4| 255.255.255.0 |C", "5|AB|C", "6|DNS-53|HTTP-80|SSH-22|C",
                                               "7|Authentication verifies the identity of a user; authorization grants that user rights to resources.|C"},
                     Rows("SELECT QuestionID, SelectedAnswers, AnswerCode FROM User_Selection_Adaptive ORDER BY QuestionID"))
    End Sub

    <Fact>
    Public Sub Pretest_RightWrongAndUnansweredAreGraded_EndLeavesItForGrading()
        OpenExam()
        ' The pretest selection comes from the program's own builder, so the questions are known
        ' only by their codes.
        DaltaTia.CreateNewPretest()
        DaltaTia.bGradePretest = False
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Pretest)
        Try
            ' Only the form's direct children are checked; the pretest must offer no visible Show
            ' Answer button.
            Assert.False(f.Controls.OfType(Of Control).Any(Function(c) c.Name = "btnShowAnswer" AndAlso c.Visible))
            For i As Integer = 1 To 3
                ' The test does not fix the order, so it branches on the current code: 9 is
                ' answered right (B), 10 wrong (A), and 11 is left empty, which is graded N.
                Select Case DaltaTia.intQuestCode
                    Case 9
                        f.RadioButtonB.Checked = True
                    Case 10
                        f.RadioButtonA.Checked = True
                    Case 11
                        f.txtFill1.Text = ""
                End Select
                ' There is no Next on the third question; the end saves it.
                If i < 3 Then NextQuestion(f)
            Next
            ' Exactly one confirmation is expected, with no grading message, because bGradePretest
            ' is False.
            Assert.Equal(New List(Of String) From {"Are you sure you want to end this exam?"}, EndQuiz(f))
        Finally
            CloseQuiz(f)
        End Try
        Assert.Equal(New List(Of String) From {"9|B|C", "10|A|W", "11||N"}, Rows("SELECT QuestionID, SelectedAnswers, AnswerCode FROM User_Selection_Pretest ORDER BY QuestionID"))
        ' The dashboard that the end opens has graded the pretest: one of three right.
        Assert.Equal("33", Sql("SELECT TotalScore FROM Pretest_History"))
    End Sub

    <Fact>
    Public Sub Simulated_CountdownRunsAndTimeUpEndsTheExam()
        OpenExam()
        DaltaTia.CreateNewXXXSimulatedExam(4, 1)
        DaltaTia.intQuestTotal = 3
        ' One minute is allotted, so the gauge starts at 1:00 and shows 0:59 after the first tick.
        DaltaTia.bTimeAllottedMts = "1"
        ' The program's own message loop, which calls no DoEvents: frmBase run as CMLaunch runs it,
        ' on a UI thread of its own. When the loop is first idle, the quiz opens in place of the
        ' frmUsers that frmBase opened; when it is idle again with the quiz gone and no modal
        ' window open, the dashboard that the quiz's end opened is closed, the last window.
        Dim f As frmQuizzer = Nothing
        ' question and closed are captured by the Idle lambda and written on the UI thread. f is
        ' also polled from the test thread.
        Dim question As Integer
        Dim closed As Boolean
        Dim onIdle As EventHandler =
            Sub()
                ' The first Idle shows the quiz. The question code is recorded before answer A is
                ' chosen, so the final check can find its row.
                If f Is Nothing Then
                    DaltaTia.bClosedFromSelection = True
                    ' Single throws unless exactly one frmUsers is open.
                    Application.OpenForms.OfType(Of frmUsers).Single().Close()
                    DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Simulated
                    Dim quiz As New frmQuizzer
                    quiz.Show()
                    question = DaltaTia.intQuestCode
                    quiz.RadioButtonA.Checked = True
                    f = quiz
                ElseIf f.IsDisposed AndAlso Not closed AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(o) o.Modal) Then
                    closed = True
                    Application.OpenForms.OfType(Of frmMain).Single().Close()
                End If
            End Sub
        Dim seen As List(Of String) = Nothing
        Dim base As New frmBase
        Dim ui As New Thread(
            Sub()
                AddHandler Application.Idle, onIdle
                ' Dialogs.Answer records every dialog raised while the message loop runs on this
                ' thread.
                seen = Dialogs.Answer(Sub() Application.Run(base))
                ' Application.Idle handlers belong to the thread that added them; removing this
                ' one keeps it from outliving this loop.
                RemoveHandler Application.Idle, onIdle
            End Sub)
        ' Windows Forms needs a single-threaded apartment on any thread that runs a message loop.
        ui.SetApartmentState(ApartmentState.STA)
        ' As a background thread, a hung loop cannot keep the test process alive.
        ui.IsBackground = True
        WithUpdateServer("",
            Sub()
                ui.Start()
                ' The wait also stops if the thread dies early, so a failed start cannot spin here
                ' forever.
                Do While f Is Nothing AndAlso ui.IsAlive
                    Thread.Sleep(20)
                Loop
            End Sub)
        Try
            ' 1.5 seconds covers at least one one-second tick and less than two, so the label
            ' reads "0:59".
            Thread.Sleep(1500)
            ' The label belongs to the UI thread, so it is read through Invoke.
            Assert.Equal("0:59", f.Invoke(New Func(Of String)(Function() f.AquaGauge1.lblTime.Text)))
            ' Setting the private countdown to 1 on the UI thread makes the next tick reach
            ' time-up without waiting a full minute.
            f.Invoke(New MethodInvoker(Sub() GetType(frmQuizzer).GetField("nSecondsCount", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, 1)))
            ' The loop has to finish within 20 seconds once time-up grades the exam and the
            ' dashboard is closed.
            Assert.True(ui.Join(20000))
        Finally
            ' If the loop is still running, Application.Exit is run on its thread through base, so
            ' the background thread ends.
            If ui.IsAlive Then base.Invoke(New MethodInvoker(AddressOf Application.Exit))
        End Try
        ' The dashboard that the end opened graded the exam and showed its results report.
        Assert.Equal(New List(Of String) From {"Time is up. Your exam will now be graded.", "Form"}, seen)
        Assert.Equal("1", Sql("SELECT COUNT(*) FROM Simulated_Pass_History"))
        ' The question answered A was still graded W.
        Assert.EndsWith("|W", Answer("User_Selection_Simulated", question))
    End Sub

    <Fact>
    Public Sub Navigation_NextPreviousKeysReviewJumpAndMark()
        OpenExam()
        AdaptiveSelection(1, 8, 10)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            f.chkFeedBackPNL.Checked = False
            ' Setting Checked does not raise Click, so the handler is called directly. This turns
            ' feedback off, and a wrong answer no longer holds the question.
            Invoke(f, "chkFeedBackPNL_Click", f.chkFeedBackPNL, EventArgs.Empty)
            ' Alt+N moves to the second question (8), B chooses option B, and Alt+P goes back;
            ' leaving question 8 saves "B|C".
            PressKey(f, Keys.N Or Keys.Alt)
            Assert.Equal(8, DaltaTia.intQuestCode)
            PressKey(f, Keys.B)
            Assert.True(f.RadioButtonB.Checked)
            PressKey(f, Keys.P Or Keys.Alt)
            Assert.Equal(1, DaltaTia.intQuestCode)
            Assert.Equal("B|C", Answer("User_Selection_Adaptive", 8))
            Member(f, "reviewToolStripMenuItem").PerformClick()
            Assert.Contains("Question 3", f.HtmluiReview.Document.Text)
            ' Review links count quiz positions: "3" is the third in the selection, question 10.
            f.HtmluiReview.FollowLink("3")
            Assert.Equal(10, DaltaTia.intQuestCode)
            Assert.Equal("Question 3 of 3 QID(10)", f.lblQIDStatus.Text)
            ' Marking is stored in Adaptive_Priority and shown both by picMarked and on the review
            ' page.
            Member(f, "btnMark").PerformClick()
            Assert.True(f.picMarked.Visible)
            Assert.Equal("1", Sql("SELECT Marked FROM Adaptive_Priority WHERE QuestionID=10"))
            Assert.Contains("(Marked)", f.HtmluiReview.Document.Text)
            ' Going back to question 8, which is not marked, hides the marked picture again.
            Member(f, "btnPrevious").PerformClick()
            Assert.False(f.picMarked.Visible)
            EndQuiz(f)
        Finally
            CloseQuiz(f)
        End Try
        ' Question 1 was never answered, so the end graded it "|N".
        Assert.Equal("|N", Answer("User_Selection_Adaptive", 1))
    End Sub

    <Fact>
    Public Sub Feedback_WrongAnswerHoldsTheQuestion_ExplanationShowAnswerAndSkip()
        OpenExam()
        AdaptiveSelection(1, 8)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            f.RadioButtonA.Checked = True
            ' With feedback on, a wrong answer keeps question 1 on screen, opens the panel, grades
            ' it W and raises its priority from 1 to 2.
            NextQuestion(f)
            Assert.True(f.pnlFeedBack.Visible)
            Assert.Equal(1, DaltaTia.intQuestCode)
            Assert.Equal("A|W", Answer("User_Selection_Adaptive", 1))
            Assert.Equal("2", Sql("SELECT Priority FROM Adaptive_Priority WHERE QuestionID=1"))
            f.btnFeedBackExplanation.PerformClick()
            Dim expl As Form = Application.OpenForms.OfType(Of frmExplanation).Single()
            Assert.Contains("The Network layer (layer 3)", CType(expl, frmExplanation).htmluiExplanation.Document.Text)
            ' Closing the explanation window clears the shared bExplanationOpen flag.
            expl.Close()
            Assert.False(DaltaTia.bExplanationOpen)
            ' Show Answer checks the right option (C), sets CheatFlag to 1 and puts the priority
            ' back to 1.
            f.btnFeedBackShowAnswer.PerformClick()
            Assert.True(f.RadioButtonC.Checked)
            Assert.Contains("Network (Correct)", f.HTMLUI_Questions.Document.Text)
            Assert.Equal("1|1", Rows("SELECT CheatFlag, Priority FROM Adaptive_Priority WHERE QuestionID=1")(0))
            ' The panel's Next moves on to question 8 and hides the panel.
            f.btnFeedBackNext.PerformClick()
            Assert.Equal(8, DaltaTia.intQuestCode)
            Assert.False(f.pnlFeedBack.Visible)
            EndQuiz(f)
        Finally
            CloseQuiz(f)
        End Try
    End Sub

    <Fact>
    Public Sub Notes_AddEditViewAndViewAll()
        OpenExam()
        AdaptiveSelection(1)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            ' The first save adds a note and shows picHasNote. Reopening loads the saved text, and
            ' the second save replaces the note, so User_Notes keeps one row.
            Member(f, "addNoteToolStripMenuItem").PerformClick()
            Assert.True(f.pnlNotes.Visible)
            f.txtNote.Text = "Routers: layer 3"
            f.btnSaveNote.PerformClick()
            Assert.False(f.pnlNotes.Visible)
            Assert.True(f.picHasNote.Visible)
            Member(f, "addNoteToolStripMenuItem").PerformClick()
            Assert.Equal("Routers: layer 3", f.txtNote.Text)
            f.txtNote.Text = "Routers work at layer 3"
            f.btnSaveNote.PerformClick()
            Assert.Equal(New List(Of String) From {"1|S9-101|1|Which OSI layer is responsible for routing packets between networks?|Network Fundamentals|Routers work at layer 3"},
                         Rows("SELECT User_ID, Product_ID, Question_ID, Question_Desc, Cat_Description, Notes FROM User_Notes"))
            Assert.Equal("1", Sql("SELECT HasNote FROM Adaptive_Priority WHERE QuestionID=1"))
            ' Viewing one note leaves bShowAllNotes False, while viewing all sets it True; each
            ' opens a window instead of a message.
            Assert.Equal(New List(Of String) From {"Form"}, Dialogs.Answer(Sub() Member(f, "viewNoteToolStripMenuItem").PerformClick()))
            Assert.False(DaltaTia.bShowAllNotes)
            Assert.Equal(New List(Of String) From {"Form"}, Dialogs.Answer(Sub() Member(f, "viewALLNotesToolStripMenuItem").PerformClick()))
            Assert.True(DaltaTia.bShowAllNotes)
            EndQuiz(f)
        Finally
            CloseQuiz(f)
        End Try
    End Sub

    <Fact>
    Public Sub Notes_ViewWithoutNoteSaysSo()
        OpenExam()
        AdaptiveSelection(1)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            ' With no notes saved, each view shows a message instead of opening a window.
            Assert.Equal(New List(Of String) From {"There is no note for this question."}, Dialogs.Answer(Sub() Member(f, "viewNoteToolStripMenuItem").PerformClick()))
            Assert.Equal(New List(Of String) From {"There are no notes for this exam."}, Dialogs.Answer(Sub() Member(f, "viewALLNotesToolStripMenuItem").PerformClick()))
            EndQuiz(f)
        Finally
            CloseQuiz(f)
        End Try
    End Sub

    <Fact>
    Public Sub Print_ShowsThePreviewOrWhyNot()
        OpenExam()
        AdaptiveSelection(1)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            Dim seen As List(Of String) = Dialogs.Answer(Sub() Member(f, "printToolStripMenuItem").PerformClick())
            Assert.Single(seen)
            ' Either outcome passes: the print preview, or one message that mentions a printer
            ' when none can be used.
            Assert.True(seen(0) = "PrintPreviewDialog" OrElse seen(0).Contains("printer"), seen(0))
            EndQuiz(f)
        Finally
            CloseQuiz(f)
        End Try
    End Sub

    <Fact>
    Public Sub HelpMenu_AboutContactUsAndHelpWithoutItsFile()
        OpenExam()
        DaltaTia.APP_EXAM_DESCRIPTION = "Sample Networking Essentials"
        AdaptiveSelection(1)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            ' The About text carries the exam description set before the quiz opened.
            Assert.Contains("Sample Networking Essentials", Dialogs.Answer(Sub() Member(f, "aboutToolStripMenuItem").PerformClick())(0))
            Assert.Equal(New List(Of String) From {"frmSendFeedback"}, Dialogs.Answer(Sub() f.ContactUsToolStripMenuItem.PerformClick()))
            ' No help file is installed: Help and Feature Tour say so, and the exam stays open.
            For Each item As String In {"helpToolStripMenuItem", "FeatureTourToolStripMenuItem"}
                Assert.Equal(New List(Of String) From {"The help file could not be opened."}, Dialogs.Answer(Sub() CType(Member(f, item), ToolStripItem).PerformClick()))
            Next
            ' The quiz window stays visible after both failed help attempts.
            Assert.True(f.Visible)
            EndQuiz(f)
        Finally
            CloseQuiz(f)
        End Try
    End Sub

    <Fact>
    Public Sub QuestionPage_TakesTheFocusWhenClicked_ItsKeysChooseAndMove()
        OpenExam()
        AdaptiveSelection(1, 8)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            f.chkFeedBackPNL.Checked = False
            Invoke(f, "chkFeedBackPNL_Click", f.chkFeedBackPNL, EventArgs.Empty)
            Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
            ' OnMouseDown is protected on Control, so it is invoked by reflection on the first
            ' Label inside the question page, as a left click at (5, 5) would do.
            GetType(Control).GetMethod("OnMouseDown", flags).Invoke(f.HTMLUI_Questions.Controls.OfType(Of Label).First(), New Object() {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            Assert.True(f.HTMLUI_Questions.Focused)
            For Each key As Keys In {Keys.B, Keys.N Or Keys.Alt}
                ' Keys go through OnKeyUp of the question page: B chooses option B, then Alt+N
                ' moves on, grading question 1 "B|W" since feedback is off.
                GetType(Control).GetMethod("OnKeyUp", flags).Invoke(f.HTMLUI_Questions, New Object() {New KeyEventArgs(key)})
            Next
            Assert.Equal(8, DaltaTia.intQuestCode)
            Assert.Equal("B|W", Answer("User_Selection_Adaptive", 1))
            EndQuiz(f)
        Finally
            CloseQuiz(f)
        End Try
    End Sub

    <Fact>
    Public Sub OrderedList_WrongOrderAndEmptyList()
        OpenExam()
        AdaptiveSelection(2, 8)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            ' Using the numbering SYN=1, SYN-ACK=2, ACK=3, this order is stored as "2|1|3" and
            ' graded W.
            f.lstOrdTree_Answer.Items.AddRange(New Object() {"SYN-ACK", "SYN", "ACK"})
            NextQuestion(f)
            Assert.Equal("2|1|3|W", Answer("User_Selection_Adaptive", 2))
            ' With feedback on, the wrong answer keeps question 2 on screen. Emptying the list and
            ' moving on rewrites it as "|N" and leaves its priority at 1.
            f.lstOrdTree_Answer.Items.Clear()
            NextQuestion(f)
            Assert.Equal("|N", Answer("User_Selection_Adaptive", 2))
            Assert.Equal("1", Sql("SELECT Priority FROM Adaptive_Priority WHERE QuestionID=2"))
        Finally
            CloseQuiz(f)
        End Try
    End Sub

    <Fact>
    Public Sub Tree_MisplacedItemIsWrongAndComesBackOnReturn()
        OpenExam()
        AdaptiveSelection(3, 8)
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Adaptive)
        Try
            f.chkFeedBackPNL.Checked = False
            Invoke(f, "chkFeedBackPNL_Click", f.chkFeedBackPNL, EventArgs.Empty)
            ' Switch goes to the wrong layer. In the stored answer, a parent with no children
            ' appears alone ("Layer 2 - Data Link").
            DropOn(f, "Switch", "Layer 3 - Network")
            NextQuestion(f)
            Assert.Equal("Layer 2 - Data Link|Layer 3 - Network-Switch|W", Answer("User_Selection_Adaptive", 3))
            Member(f, "btnPrevious").PerformClick()
            ' Returning rebuilds the tree from the saved answer, with Switch again under the
            ' second parent.
            Assert.Equal("Switch", f.tvwQuestion.Nodes(0).Nodes(1).Nodes(0).Text)
            EndQuiz(f)
        Finally
            CloseQuiz(f)
        End Try
        Assert.Equal("Layer 2 - Data Link|Layer 3 - Network-Switch|W", Answer("User_Selection_Adaptive", 3))
    End Sub

    <Fact>
    Public Sub FillIn_AlternativeAnswerIsRightInSimulatedExam()
        OpenExam()
        ' Two users' rows exist for question 11: user 1's is empty, while user 2's has an earlier
        ' wrong answer.
        Sql("INSERT INTO User_Selection_Simulated(User_ID,SeqID,QuestionID,CatCode,ChapterCode,ExamNumber,SelectedAnswers,AnswerCode) VALUES(1,1,11,3,3,1,'','')")
        Sql("INSERT INTO User_Selection_Simulated(User_ID,SeqID,QuestionID,CatCode,ChapterCode,ExamNumber,SelectedAnswers,AnswerCode) VALUES(2,1,11,3,3,1,'udp 53','W')")
        DaltaTia.intQuestTotal = 1
        DaltaTia.bTimeAllottedMts = "30"
        Dim f As frmQuizzer = OpenQuiz(DaltaTia.ExamModes.Simulated)
        Try
            ' "tcp 443" is graded C, so an answer other than the one user 2 gave can count as
            ' right in the simulated mode.
            f.txtFill1.Text = "tcp 443"
            EndQuiz(f)
        Finally
            CloseQuiz(f)
        End Try
        Assert.Equal("tcp 443|C", Answer("User_Selection_Simulated", 11))
        ' Another user's answer to the same question stays as it was.
        Assert.Equal(New List(Of String) From {"udp 53|W"}, Rows("SELECT SelectedAnswers, AnswerCode FROM User_Selection_Simulated WHERE User_ID=2"))
    End Sub
End Class
