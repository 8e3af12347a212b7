Imports Syncfusion.Windows.Forms.HTMLUI
Imports HTMLBuilder.GlobalProcs

Partial Public Class frmQuizzer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One expected placement of a tree answer: the child, the parent it belongs under, and 1 once
    ''' the user's tree holds it there.
    ''' </summary>
    Private Structure StruExamNodes
        Dim parent As String
        Dim child As String
        Dim checked As Integer
    End Structure

    ''' <summary>
    ''' Questions marked in this sitting, by question code. Adaptive_Priority.Marked is written too,
    ''' but only adaptive questions have a row there.
    ''' </summary>
    Private htMarked As New Hashtable
    ''' <summary>
    ''' The number of fill-in blanks of the current question, set by ShowFIB.
    ''' </summary>
    Private intFillCount As Integer

#Region " Data "
    ''' <summary>
    ''' An open command for new SQL, its values bound in order to the "?" placeholders.
    ''' </summary>
    Private Function QuizCommand(ByVal strConn As String, ByVal strSql As String, ByVal ParamArray values() As Object) As IDbCommand
        Dim cn As IDbConnection = CreateConnection(strConn)
        Dim cm As IDbCommand = cn.CreateCommand
        cm.CommandText = strSql
        For Each objValue As Object In values
            Dim prm As IDbDataParameter = cm.CreateParameter
            prm.Value = objValue
            cm.Parameters.Add(prm)
        Next
        cn.Open()
        Return cm
    End Function

    Private Function QuizReader(ByVal strConn As String, ByVal strSql As String, ByVal ParamArray values() As Object) As IDataReader
        Return QuizCommand(strConn, strSql, values).ExecuteReader(CommandBehavior.CloseConnection)
    End Function

    Private Function QuizScalar(ByVal strConn As String, ByVal strSql As String, ByVal ParamArray values() As Object) As Object
        Dim cm As IDbCommand = QuizCommand(strConn, strSql, values)
        Try
            Return cm.ExecuteScalar()
        Finally
            cm.Connection.Close()
        End Try
    End Function

    Private Sub QuizExecute(ByVal strConn As String, ByVal strSql As String, ByVal ParamArray values() As Object)
        Dim cm As IDbCommand = QuizCommand(strConn, strSql, values)
        Try
            cm.ExecuteNonQuery()
        Finally
            cm.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The selection table of the current mode.
    ''' </summary>
    Private Function SelectionTable() As String
        Select Case APP_CURRENT_TEST_MODE
            Case ExamModes.Pretest
                Return "User_Selection_Pretest"
            Case ExamModes.Simulated
                Return "User_Selection_Simulated"
            Case Else
                Return "User_Selection_Adaptive"
        End Select
    End Function

    ''' <summary>
    ''' The answer saved for the current question in this mode, "" when none.
    ''' </summary>
    Private Function PreviousAnswer() As String
        Dim objAnswer As Object = QuizScalar(APP_DALTATIA_STRING, "SELECT SelectedAnswers FROM " & SelectionTable() & " WHERE QuestionID = ? AND User_ID = ?", intQuestCode, intCurrentUserID)
        If objAnswer Is Nothing OrElse IsDBNull(objAnswer) Then Return ""
        Return CStr(objAnswer)
    End Function
#End Region

#Region " Layout "
    ''' <summary>
    ''' Puts the navigation buttons in one row under the question tabs. The mode then places Mark,
    ''' Explanation and Show Answer to their left.
    ''' </summary>
    Private Sub SetButtonPositions()
        Dim intTop As Integer = tabQuizzer.Bottom + 8
        For Each btn As Control In New Control() {btnMark, btnExplaination, btnShowAnswer, btnPrevious, btnNext, btnEndExam}
            btn.Top = intTop
        Next
        btnPrevious.Left = 563
        btnNext.Left = 671
        btnEndExam.Left = 779
    End Sub

    ''' <summary>
    ''' Pretest and simulated exams offer no answers, explanations or feedback from the top row.
    ''' </summary>
    Private Sub HideTopButtons()
        ribbonMenu_Question.Visible = False
        showFeedbackToolStripMenuItem.Visible = False
    End Sub

    ''' <summary>
    ''' Updates the status line, the category and the note sign for the question now shown.
    ''' </summary>
    Private Sub lblCurrentCount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCurrentCount.TextChanged
        ' The designer sets the text before the other controls exist.
        If Not bLoaded Then Exit Sub
        Dim strCat As String = CStr(QuizScalar(APP_CONNECTION_STRING, "SELECT Qc_Cat_Desc FROM Qe_Category INNER JOIN Qe_QuestionsHead ON Qe_Category.Qc_CatCode = Qe_QuestionsHead.Qq_CatCode WHERE Qq_QuestCode = ?", intQuestCode))
        ' The xxxPRE| and xxxSIM| markers are not shown.
        If strCat.IndexOf("|") > -1 Then strCat = strCat.Substring(strCat.IndexOf("|") + 1)
        lblCategory.Text = "Category: " & strCat
        lblQIDStatus.Text = "Question " & intPosQID & " of " & intQuestTotal & " QID(" & intQuestCode & ")"
        picHasNote.Visible = (NoteText() IsNot Nothing)
        If HtmluiReview.Visible Then BuildReviewTable()
    End Sub

    Private Sub lblCategory_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCategory.TextChanged
        ' A long category name is cut off by the label; the tooltip shows all of it.
        tpToolTip.SetToolTip(lblCategory, lblCategory.Text)
    End Sub

    Private Sub lblCategory_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCategory.MouseLeave
        tpToolTip.Hide(lblCategory)
    End Sub

    ''' <summary>
    ''' Shows the mark sign and names the mark buttons for the current question.
    ''' </summary>
    Private Sub CheckForMark()
        picMarked.Visible = htMarked.ContainsKey(intQuestCode)
        If picMarked.Visible Then btnMark.Text = "Unmark Question" Else btnMark.Text = "Mark Question"
        markQuestionToolStripMenuItem.Text = btnMark.Text
    End Sub
#End Region

#Region " Question pages "
    ''' <summary>
    ''' Builds the question page into strWriteLine and shows it. The page holds the question text
    ''' and an element per answer control (radioA-G for one right choice, checkBoxA-G for several,
    ''' txtFill1-4, the ordered-list boxes, the two trees); the PreRenderDocument handler binds the
    ''' controls to them. Multiple-choice texts and right flags ("1") go into rtbQuestionA-G, which
    ''' SaveMCAnswer grades against. intShowAnswer 1 marks and ticks the right choices.
    ''' </summary>
    Private Sub HTML_Maker(ByVal strQuestion As String, ByVal intType As DaltaTia.QuestionType, Optional ByVal intShowAnswer As Int32 = 0)
        Dim sb As New System.Text.StringBuilder
        Dim strLetters() As String = {"A", "B", "C", "D", "E", "F", "G"}
        Dim rtbChoices() As RichTextBox = {rtbQuestionA, rtbQuestionB, rtbQuestionC, rtbQuestionD, rtbQuestionE, rtbQuestionF, rtbQuestionG}
        Dim radChoices() As RadioButton = {RadioButtonA, RadioButtonB, RadioButtonC, RadioButtonD, RadioButtonE, RadioButtonF, RadioButtonG}
        Dim chkChoices() As CheckBox = {CheckBoxA, CheckBoxB, CheckBoxC, CheckBoxD, CheckBoxE, CheckBoxF, CheckBoxG}
        Dim intCount As Integer = 0
        Dim intRight As Integer = 0
        Dim i As Integer

        ' Only the controls that the page binds are shown again.
        For Each ctl As Control In AnswerControls()
            ctl.Visible = False
        Next
        lstOrderCorAnswer.Visible = False

        sb.Append("<html><body><p>" & DaltaTia.Print_HTML_Maker(strQuestion) & "</p>")
        Select Case intType
            Case DaltaTia.QuestionType.MultipleChoice
                For i = 0 To 6
                    rtbChoices(i).Text = ""
                    rtbChoices(i).Tag = "0"
                Next
                Dim dr As IDataReader = QuizReader(APP_CONNECTION_STRING, "SELECT Qc_ChoiceDesc, Qc_RightAns FROM Qe_AnswerChoice WHERE Qc_QuestCode = ? ORDER BY Qc_Choice_Seq", intQuestCode)
                Do While intCount < 7 AndAlso dr.Read
                    rtbChoices(intCount).Text = CStr(dr("Qc_ChoiceDesc"))
                    If CBool(dr("Qc_RightAns")) Then
                        rtbChoices(intCount).Tag = "1"
                        intRight += 1
                    End If
                    intCount += 1
                Loop
                dr.Close()
                For i = 0 To intCount - 1
                    If intRight > 1 Then
                        sb.Append("<p><span id=""checkBox" & strLetters(i) & """></span>")
                    Else
                        sb.Append("<p><span id=""radio" & strLetters(i) & """></span>")
                    End If
                    sb.Append(strLetters(i) & ") " & System.Web.HttpUtility.HtmlEncode(rtbChoices(i).Text))
                    If intShowAnswer = 1 AndAlso CStr(rtbChoices(i).Tag) = "1" Then sb.Append(" <b>(Correct)</b>")
                    sb.Append("</p>")
                Next
            Case DaltaTia.QuestionType.Fill_In_the_Blanks, DaltaTia.QuestionType.Essay
                For i = 1 To intFillCount
                    sb.Append("<p>Answer " & IIf(intFillCount > 1, i & ":", ":") & " <span id=""txtFill" & i & """></span></p>")
                Next
            Case DaltaTia.QuestionType.Interactive
                If intQQType = 1 Then
                    sb.Append("<p>Items:</p><span id=""lstOrdTree_Question""></span><p>Your order:</p><span id=""lstOrdTree_Answer""></span><span id=""btnUp""></span><span id=""btnDown""></span>")
                Else
                    sb.Append("<table><tr><td>Items:<span id=""tvwAnswers""></span></td><td>Place them here:<span id=""tvwQuestion""></span></td></tr></table>")
                End If
        End Select
        sb.Append("</body></html>")
        strWriteLine = sb.ToString

        If intType = DaltaTia.QuestionType.MultipleChoice Then
            ClearAnswerChoice()
            If intShowAnswer = 1 Then
                For i = 0 To intCount - 1
                    If CStr(rtbChoices(i).Tag) = "1" Then
                        If intRight > 1 Then chkChoices(i).Checked = True Else radChoices(i).Checked = True
                    End If
                Next
            Else
                CheckPreviousSelection()
            End If
        End If
        HTMLUI_Questions.LoadFromString(strWriteLine)
    End Sub

    ''' <summary>
    ''' The controls that a question page may bind, with the element id each binds to.
    ''' </summary>
    Private Function AnswerControls() As Control()
        Return New Control() {RadioButtonA, RadioButtonB, RadioButtonC, RadioButtonD, RadioButtonE, RadioButtonF, RadioButtonG, _
            CheckBoxA, CheckBoxB, CheckBoxC, CheckBoxD, CheckBoxE, CheckBoxF, CheckBoxG, _
            txtFill1, txtFill2, txtFill3, txtFill4, txtFIBQuestion, lstOrdTree_Question, lstOrdTree_Answer, btnUp, btnDown, tvwAnswers, tvwQuestion}
    End Function

    Private Function ElementID(ByVal ctl As Control) As String
        If TypeOf ctl Is RadioButton Then Return "radio" & ctl.Name.Substring(ctl.Name.Length - 1)
        If TypeOf ctl Is CheckBox Then Return "checkBox" & ctl.Name.Substring(ctl.Name.Length - 1)
        Return ctl.Name
    End Function

    Private Sub HTMLUI_Questions_PreRenderDocument(ByVal sender As Object, ByVal e As PreRenderDocumentArgs) Handles HTMLUI_Questions.PreRenderDocument
        For Each ctl As Control In AnswerControls()
            If e.Document.ElementsByUserID.Contains(ElementID(ctl)) Then
                Dim ccbAnswer As New CustomControlBase(CType(e.Document.ElementsByUserID(ElementID(ctl)), BaseElement), ctl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Readies one box per blank (the stored answer holds one entry per blank, split by "^^"; at
    ''' most four) with the saved answer, or with the right answer when iFlag is 1.
    ''' </summary>
    Private Sub ShowFIB(Optional ByVal iFlag As Int16 = 0)
        Dim txtFills() As TextBox = {txtFill1, txtFill2, txtFill3, txtFill4}
        Dim strCorrect As String = CStr(QuizScalar(APP_CONNECTION_STRING, "SELECT Qd_Desc_Answer FROM Qe_AnswerFill_Essay WHERE Qd_QuestCode = ?", intQuestCode))
        Dim arrBlanks() As String = Split(strCorrect, "^^")
        Dim arrUser() As String = Split(PreviousAnswer(), "|")
        intFillCount = Math.Min(arrBlanks.Length, 4)
        If intCurQuestionType = DaltaTia.QuestionType.Essay Then intFillCount = 1
        For i As Integer = 0 To 3
            txtFills(i).Text = ""
            txtFills(i).ReadOnly = (iFlag = 1)
            txtFills(i).Visible = (i < intFillCount)
            If i < intFillCount Then
                If iFlag = 1 Then
                    txtFills(i).Text = arrBlanks(i).Split("|"c)(0)
                ElseIf i < arrUser.Length Then
                    txtFills(i).Text = arrUser(i)
                End If
            End If
        Next
        ' An essay gets room for several lines.
        txtFill1.Multiline = (intCurQuestionType = DaltaTia.QuestionType.Essay)
        txtFill1.Height = IIf(txtFill1.Multiline, 120, 21)
    End Sub

    ''' <summary>
    ''' Fills the item list, the user's order (saved, or the right one when iFlag is 1) and the
    ''' hidden list of right sequence numbers that SaveOrderedListAnswer compares with.
    ''' </summary>
    Private Sub ShowOrderList(Optional ByVal iFlag As Int16 = 0)
        Dim htItems As New Hashtable
        Dim strOrder As String
        lstOrdTree_Question.Items.Clear()
        lstOrdTree_Answer.Items.Clear()
        lstOrderCorAnswer.Items.Clear()
        ' Apostrophes are stored as "@@".
        Dim dr As IDataReader = QuizReader(APP_CONNECTION_STRING, "SELECT QOL_Item, QOL_Sequence FROM Qe_OrderedList WHERE QOL_QuestCOde = ?", intQuestCode)
        Do While dr.Read
            htItems(CStr(dr("QOL_Sequence"))) = CStr(dr("QOL_Item")).Replace("@@", "'")
            lstOrdTree_Question.Items.Add(CStr(dr("QOL_Item")).Replace("@@", "'"))
        Loop
        dr.Close()
        dr = QuizReader(APP_CONNECTION_STRING, "SELECT QOL_Sequence FROM Qe_OrderedListCorrectAnswer WHERE QOL_QuestCOde = ?", intQuestCode)
        Do While dr.Read
            lstOrderCorAnswer.Items.Add(CStr(dr("QOL_Sequence")))
        Loop
        dr.Close()

        If iFlag = 1 Then
            strOrder = OptionStrictOff.StringCorAnswerBuild("", lstOrderCorAnswer)
        Else
            strOrder = PreviousAnswer()
        End If
        ' The saved answer holds sequence numbers, e.g. "3|1|2".
        For Each strSeq As String In strOrder.Split("|"c)
            If htItems.ContainsKey(strSeq) Then
                lstOrdTree_Question.Items.Remove(htItems(strSeq))
                lstOrdTree_Answer.Items.Add(htItems(strSeq))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the tree to fill (root, then a "parent" node per Qe_TreeQuestion row) and the items
    ''' to place ("child" nodes from Qe_TreeAnswer). The saved answer ("P1-A,B|P2-C") is placed
    ''' again, or, when iFlag is 1, every item that belongs somewhere goes under its parent.
    ''' Select-and-place questions are shown the same way.
    ''' </summary>
    Private Sub ShowTreeQuestion(Optional ByVal iFlag As Int16 = 0)
        Dim nRoot As TreeNode = Nothing
        Dim nNode As TreeNode
        bCurrentQuestion = intQuestCode
        tvwQuestion.Nodes.Clear()
        tvwAnswers.Nodes.Clear()
        Dim dr As IDataReader = QuizReader(APP_CONNECTION_STRING, "SELECT Qt_Sequence, Qt_Root, Qt_Parent FROM Qe_TreeQuestion WHERE Qt_QuestCode = ? ORDER BY Qt_Sequence", intQuestCode)
        Do While dr.Read
            If nRoot Is Nothing Then
                nRoot = tvwQuestion.Nodes.Add(CStr(dr("Qt_Root")))
                nRoot.Tag = "root"
                nRoot.ImageIndex = 0
                nRoot.SelectedImageIndex = 0
            End If
            If Not IsDBNull(dr("Qt_Parent")) Then
                nNode = nRoot.Nodes.Add(CStr(dr("Qt_Sequence")), CStr(dr("Qt_Parent")), 0, 0)
                nNode.Tag = "parent"
            End If
        Loop
        dr.Close()
        dr = QuizReader(APP_CONNECTION_STRING, "SELECT Qa_parentID, Qa_Child FROM Qe_TreeAnswer WHERE Qa_QuestCode = ?", intQuestCode)
        Do While dr.Read
            nNode = New TreeNode(CStr(dr("Qa_Child")), 1, 1)
            nNode.Tag = "child"
            If iFlag = 1 AndAlso nRoot IsNot Nothing AndAlso nRoot.Nodes.ContainsKey(CStr(dr("Qa_parentID"))) Then
                nRoot.Nodes(CStr(dr("Qa_parentID"))).Nodes.Add(nNode)
            Else
                tvwAnswers.Nodes.Add(nNode)
            End If
        Loop
        dr.Close()

        If iFlag = 0 AndAlso nRoot IsNot Nothing Then
            For Each strSegment As String In PreviousAnswer().Split("|"c)
                For Each nParent As TreeNode In nRoot.Nodes
                    If strSegment.StartsWith(nParent.Text & "-") Then
                        For Each strChild As String In strSegment.Substring(nParent.Text.Length + 1).Split(","c)
                            For Each nChild As TreeNode In tvwAnswers.Nodes
                                If nChild.Text = strChild Then
                                    nChild.Remove()
                                    nParent.Nodes.Add(nChild)
                                    Exit For
                                End If
                            Next
                        Next
                    End If
                Next
            Next
        End If
        tvwQuestion.ExpandAll()
    End Sub

    Private Sub tvwItems_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvwAnswers.ItemDrag, tvwQuestion.ItemDrag
        ' Only items move, and not while the answer is shown.
        If bShowHideAnswer OrElse CStr(CType(e.Item, TreeNode).Tag) <> "child" Then Exit Sub
        DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    Private Sub tvwItems_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwAnswers.DragOver, tvwQuestion.DragOver
        If e.Data.GetDataPresent(GetType(TreeNode)) Then e.Effect = DragDropEffects.Move Else e.Effect = DragDropEffects.None
    End Sub

    ''' <summary>
    ''' An item dropped on a parent, or on an item under one, goes under that parent.
    ''' </summary>
    Private Sub tvwQuestion_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwQuestion.DragDrop
        Dim nDrag As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
        Dim nTarget As TreeNode = tvwQuestion.GetNodeAt(tvwQuestion.PointToClient(New Point(e.X, e.Y)))
        If nDrag Is Nothing OrElse nTarget Is Nothing Then Exit Sub
        If CStr(nTarget.Tag) = "child" Then nTarget = nTarget.Parent
        If CStr(nTarget.Tag) <> "parent" Then Exit Sub
        nDrag.Remove()
        nTarget.Nodes.Add(nDrag)
        nTarget.Expand()
    End Sub

    ''' <summary>
    ''' An item dropped back on the item list leaves the tree.
    ''' </summary>
    Private Sub tvwAnswers_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles tvwAnswers.DragDrop
        Dim nDrag As TreeNode = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
        If nDrag Is Nothing OrElse nDrag.TreeView Is tvwAnswers Then Exit Sub
        nDrag.Remove()
        tvwAnswers.Nodes.Add(nDrag)
    End Sub
#End Region

#Region " Navigation "
    ''' <summary>
    ''' Shows the question at position intPos, with its answer hidden again.
    ''' </summary>
    Private Sub MoveTo(ByVal intPos As Integer)
        pnlFeedBack.Visible = False
        bFeedBackStop = False
        bSkipFeedBack = False
        If QuestionMenu.Items(0).Text = "Hide Answer" Then
            QuestionMenu.Items(0).Text = "Show Answer"
            btnShowAnswer.Text = "Show Answer"
            btnFeedBackShowAnswer.Text = "&Show Answer"
        End If
        bShowHideAnswer = False
        intPosQID = intPos
        QuestionBuilder()
        LoadScenario()
        lblCurrentCount.Text = intPosQID.ToString
    End Sub

    ''' <summary>
    ''' Saves the answer and moves on; a wrong or missing adaptive answer first opens the feedback
    ''' panel and holds the question.
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        PreserveAnswer()
        If bFeedBackStop Then Exit Sub
        If intPosQID < intQuestTotal Then MoveTo(intPosQID + 1)
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        PreserveAnswer()
        If intPosQID > 1 Then MoveTo(intPosQID - 1) Else pnlFeedBack.Visible = False
    End Sub

    Private Sub tabQuizzer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabQuizzer.KeyUp
        ' Keeps the focus on the tabs, so the next shortcut reaches tabQuizzer_KeyDown.
        If Not bNoteMode Then tabQuizzer.Focus()
    End Sub

    Private Sub HTMLUI_Questions_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles HTMLUI_Questions.KeyUp
        ' Keys pressed in the question view work the shortcuts too.
        tabQuizzer_KeyDown(sender, e)
    End Sub

    Private Sub btnMark_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMark.Click, markQuestionToolStripMenuItem.Click
        If htMarked.ContainsKey(intQuestCode) Then htMarked.Remove(intQuestCode) Else htMarked(intQuestCode) = True
        QuizExecute(APP_DALTATIA_STRING, "UPDATE Adaptive_Priority SET Marked = ? WHERE QuestionID = ? AND User_ID = ? AND ProductID = ?", IIf(htMarked.ContainsKey(intQuestCode), 1, 0), intQuestCode, intCurrentUserID, APP_PRODUCT_ID)
        CheckForMark()
        If HtmluiReview.Visible Then BuildReviewTable()
    End Sub

    ''' <summary>
    ''' The review table: a link per question, with whether it is answered and marked.
    ''' </summary>
    Private Sub BuildReviewTable()
        Dim sb As New System.Text.StringBuilder("<html><head><title>Review Table</title></head><body><table>")
        Dim dr As IDataReader = QuizReader(APP_DALTATIA_STRING, "SELECT SeqID, QuestionID, SelectedAnswers FROM " & SelectionTable() & " WHERE User_ID = ? ORDER BY SeqID", intCurrentUserID)
        Do While dr.Read
            sb.Append("<tr><td><a href=""" & dr("SeqID") & """>Question " & dr("SeqID") & "</a></td><td>")
            If IsDBNull(dr("SelectedAnswers")) OrElse CStr(dr("SelectedAnswers")) = "" Then sb.Append("Not answered") Else sb.Append("Answered")
            If htMarked.ContainsKey(CInt(dr("QuestionID"))) Then sb.Append(" (Marked)")
            sb.Append("</td></tr>")
        Loop
        dr.Close()
        sb.Append("</table></body></html>")
        HtmluiReview.LoadFromString(sb.ToString)
    End Sub

    Private Sub reviewToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles reviewToolStripMenuItem.Click
        HtmluiReview.Visible = Not HtmluiReview.Visible
        If HtmluiReview.Visible Then
            BuildReviewTable()
            HtmluiReview.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' A link of the review table jumps to that question position.
    ''' </summary>
    Private Sub HtmluiReview_LinkClicked(ByVal sender As Object, ByVal e As LinkForwardEventArgs) Handles HtmluiReview.LinkClicked
        e.Cancel = True
        If Not IsNumeric(e.Path) Then Exit Sub
        PreserveAnswer()
        MoveTo(CInt(e.Path))
    End Sub
#End Region

#Region " Answer, explanation, feedback "
    Private Sub btnShowAnswer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowAnswer.Click, showAnswerToolStripMenuItem.Click, btnFeedBackShowAnswer.Click
        ShowAnswer()
    End Sub

    Private Sub btnExplaination_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExplaination.Click, viewExplanationToolStripMenuItem.Click, btnFeedBackExplanation.Click
        If bExplanationOpen Then Exit Sub
        strExplanation = HTMLBuildExplanation(CStr(QuizScalar(APP_CONNECTION_STRING, "SELECT Qq_Explanation FROM Qe_QuestionsHead WHERE Qq_QuestCode = ?", intQuestCode)))
        Dim frmExpl As New frmExplanation()
        frmExpl.Show()
        bExplanationOpen = True
    End Sub

    ''' <summary>
    ''' Closes the panel and leaves the question open for another answer.
    ''' </summary>
    Private Sub btnFeedBackTryAgain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFeedBackTryAgain.Click, btnFeedBackClose.Click
        pnlFeedBack.Visible = False
        bFeedBackStop = False
    End Sub

    ''' <summary>
    ''' Skips the question: the answer is saved once more without feedback, and the quiz moves on.
    ''' </summary>
    Private Sub btnFeedBackNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFeedBackNext.Click
        bSkipFeedBack = True
        bFeedBackStop = False
        btnNext_Click(sender, e)
    End Sub

    Private Sub chkFeedBackPNL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFeedBackPNL.Click
        bFeedBackOn = chkFeedBackPNL.Checked
        showFeedbackToolStripMenuItem.Checked = bFeedBackOn
        If Not bFeedBackOn Then btnFeedBackTryAgain_Click(sender, e)
    End Sub

    Private Sub showFeedbackToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles showFeedbackToolStripMenuItem.Click
        bFeedBackOn = showFeedbackToolStripMenuItem.Checked
        chkFeedBackPNL.Checked = bFeedBackOn
    End Sub
#End Region

#Region " Notes "
    ''' <summary>
    ''' The user's note on the current question, Nothing when there is none.
    ''' </summary>
    Private Function NoteText() As String
        Dim objNote As Object = QuizScalar(APP_DALTATIA_STRING, "SELECT Notes FROM User_Notes WHERE User_ID = ? AND Product_ID = ? AND Question_ID = ?", intCurrentUserID, APP_PRODUCT_ID, intQuestCode)
        If objNote Is Nothing OrElse IsDBNull(objNote) Then Return Nothing
        Return CStr(objNote)
    End Function

    ''' <summary>
    ''' Opens the note panel on the question's note, so a new note is added or the old one edited.
    ''' </summary>
    Private Sub addNoteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles addNoteToolStripMenuItem.Click
        bNoteMode = True
        txtNote.Text = NoteText()
        If txtNote.Text.Length > 0 Then Label4.Text = "Edit Note:" Else Label4.Text = "Add Note:"
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        txtNote.Focus()
    End Sub

    Private Sub btnSaveNote_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveNote.Click
        If txtNote.Text.Trim.Length = 0 Then
            MessageBox.Show("Please type a note first.", "Notes:", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If NoteText() Is Nothing Then
            QuizExecute(APP_DALTATIA_STRING, "INSERT INTO User_Notes (User_ID, Product_ID, Question_ID, Question_Desc, Cat_Description, ExamDate, Notes) VALUES (?, ?, ?, ?, ?, ?, ?)", _
                intCurrentUserID, APP_PRODUCT_ID, intQuestCode, strQuestionForNotes, lblCategory.Text.Replace("Category: ", ""), Now, txtNote.Text)
        Else
            QuizExecute(APP_DALTATIA_STRING, "UPDATE User_Notes SET Notes = ?, ExamDate = ? WHERE User_ID = ? AND Product_ID = ? AND Question_ID = ?", txtNote.Text, Now, intCurrentUserID, APP_PRODUCT_ID, intQuestCode)
        End If
        QuizExecute(APP_DALTATIA_STRING, "UPDATE Adaptive_Priority SET HasNote = 1 WHERE QuestionID = ? AND User_ID = ? AND ProductID = ?", intQuestCode, intCurrentUserID, APP_PRODUCT_ID)
        picHasNote.Visible = True
        btnNoteCancel_Click(sender, e)
    End Sub

    Private Sub btnNoteCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNoteCancel.Click
        pnlNotes.Visible = False
        bNoteMode = False
    End Sub

    ''' <summary>
    ''' The notes report on the current question's note.
    ''' </summary>
    Private Sub viewNoteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewNoteToolStripMenuItem.Click, picHasNote.Click
        If NoteText() Is Nothing Then
            MessageBox.Show("There is no note for this question.", "Notes:", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        bShowAllNotes = False
        intNoteID = intQuestCode
        Dim rptNotes As New xtraRptNOTES
        rptNotes.ShowPreviewDialog()
    End Sub

    Private Sub viewALLNotesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewALLNotesToolStripMenuItem.Click
        If CInt(QuizScalar(APP_DALTATIA_STRING, "SELECT COUNT(User_ID) FROM User_Notes WHERE User_ID = ? AND Product_ID = ?", intCurrentUserID, APP_PRODUCT_ID)) = 0 Then
            MessageBox.Show("There are no notes for this exam.", "Notes:", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        bShowAllNotes = True
        Dim rptNotes As New xtraRptNOTES
        rptNotes.ShowPreviewDialog()
    End Sub

    Private Sub NotesMenu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotesMenu.MouseLeave
        NotesMenu.Close()
    End Sub
#End Region

#Region " Countdown and end "
    ''' <summary>
    ''' Starts the simulated exam's countdown from the allotted minutes.
    ''' </summary>
    Private Sub StartTimer()
        mnts = CInt(Val(bTimeAllottedMts))
        nSecondsCount = mnts * 60
        AquaGauge1.Value = mnts
        AquaGauge1.lblTime.Text = mnts & ":00"
        AquaGauge1.Visible = True
        tmrCountdown.Start()
    End Sub

    ''' <summary>
    ''' Counts a second down; at zero the exam ends with the answers given.
    ''' </summary>
    Private Sub tmrCountdown_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrCountdown.Tick
        If Not bCountDown Then Exit Sub
        nSecondsCount -= 1
        mnts = nSecondsCount \ 60
        AquaGauge1.Value = CSng(nSecondsCount / 60)
        AquaGauge1.lblTime.Text = mnts & ":" & (nSecondsCount Mod 60).ToString("00")
        If nSecondsCount <= 0 Then
            tmrCountdown.Stop()
            TimeOut = True
            MessageBox.Show("Time is up. Your exam will now be graded.", "Simulated Exam", MessageBoxButtons.OK, MessageBoxIcon.Information)
            bAllowFormClose = True
            Me.Close()
        End If
    End Sub

    Private Sub btnEndExam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEndExam.Click, endToolStripMenuItem.Click
        If MessageBox.Show("Are you sure you want to end this exam?", "End Exam", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        bAllowFormClose = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' However the window closes, the exam ends: the last answer is saved, a pretest is left to be
    ''' graded when the dashboard loads (bGradePretest), and a new dashboard opens, as the router
    ''' labs return to it. A close that Application.Exit makes only ends the exam.
    ''' </summary>
    Private Sub frmQuizzer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        tmrCountdown.Stop()
        PreserveAnswer()
        If APP_CURRENT_TEST_MODE = ExamModes.Pretest Then bGradePretest = True
        bAllowFormClose = True
        If e.CloseReason <> CloseReason.ApplicationExitCall Then
            Dim myMainForm As New frmMain
            myMainForm.Show()
        End If
    End Sub
#End Region

#Region " Menus "
    Private Sub ribbonMenu_Exam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonMenu_Exam.Click
        ribbonMenu_Exam.ContextMenuStrip.Show(ribbonMenu_Exam, New Point(0, ribbonMenu_Exam.Height))
    End Sub

    Private Sub ribbonMenu_Question_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonMenu_Question.Click
        ribbonMenu_Question.ContextMenuStrip.Show(ribbonMenu_Question, New Point(0, ribbonMenu_Question.Height))
    End Sub

    Private Sub ribbonMenu_Notes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonMenu_Notes.Click
        ribbonMenu_Notes.ContextMenuStrip.Show(ribbonMenu_Notes, New Point(0, ribbonMenu_Notes.Height))
    End Sub

    Private Sub ribbonMenu_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonMenu_Help.Click
        ribbonMenu_Help.ContextMenuStrip.Show(ribbonMenu_Help, New Point(0, ribbonMenu_Help.Height))
    End Sub

    ''' <summary>
    ''' Prints the question page as shown.
    ''' </summary>
    Private Sub printToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles printToolStripMenuItem.Click
        Dim dlgPrint As New PrintPreviewDialog
        dlgPrint.Document = New HTMLUIPrintDocument(HTMLUI_Questions.Document)
        Try
            dlgPrint.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Print", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
        dlgPrint.Dispose()
    End Sub

    Private Sub helpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles helpToolStripMenuItem.Click, FeatureTourToolStripMenuItem.Click
        Try
            Process.Start(APP_DATA_PATH & "\EngineFiles\MelleVioDaltaTia.chm")
        Catch
            MessageBox.Show("The help file could not be opened.")
        End Try
    End Sub

    Private Sub aboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles aboutToolStripMenuItem.Click
        MessageBox.Show(Application.ProductName & " " & Application.ProductVersion & vbCrLf & APP_EXAM_DESCRIPTION, "About", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ContactUsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContactUsToolStripMenuItem.Click, btnSendFeedback.Click
        Dim frmSendFeed As New frmSendFeedback
        frmSendFeed.ShowDialog()
    End Sub
#End Region

End Class
