' Sets up the quiz window for the current exam mode, shows the question at the current position,
' and grades the user's answer for that question. The Load handler configures buttons and the
' timer for Pretest, Adaptive or Simulated mode, sets intPosQID to 1, and calls QuestionBuilder.
' QuestionBuilder finds the question ID for intPosQID in the mode's selection table, reads its
' type, and records it in intCurQuestionType, intQQType and intQuestCode. PreserveAnswer later
' uses those values to choose a saver, so QuestionBuilder must run first for the same question.
' Each saver builds a user-answer string and a correct-answer string and passes them to the
' grading routine for the active mode.
#Region " Imports "

Imports AldaLin.DaltaTia
Imports System.Data
Imports System.Data.SqlClient
Imports HTMLUILib
Imports System
Imports System.Runtime
Imports System.Reflection
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports System.Media
Imports System.Windows.Forms

#End Region

Partial Public Class frmQuizzer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the form's height from the primary screen's height, enables feedback, and sets up
    ''' mode-specific controls. It then builds the first question and puts the user's name in the
    ''' title bar.
    ''' </summary>
    Private Sub frmQuizzer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim rdUser As IDataReader
        Dim strSql As String

        If Screen.PrimaryScreen.Bounds.Height < 650 Then
            Me.Height = 650
        Else
            Me.Height = 700
        End If


        Me.showFeedbackToolStripMenuItem.Checked = True
        Me.chkFeedBackPNL.Checked = True
        Me.bFeedBackOn = True
        bReviewMode = False
        bAllowFormClose = False


        SetButtonPositions()

        ' Only this Pretest branch sets intQuestTotal here, by counting the user's rows in
        ' USER_SELECTION_PRETEST; in the other modes it keeps whatever value it already holds.
        ' Pretest hides the answer, mark and explanation buttons and the gauge, and shows the
        ' no-clock picture instead.
        If APP_CURRENT_TEST_MODE = ExamModes.Pretest Then
            intQuestTotal = QueryFunctionInt32("SELECT COUNT(*) FROM USER_SELECTION_PRETEST WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "Scalar")
            HideTopButtons()
            btnShowAnswer.Visible = False
            btnMark.Visible = False
            btnExplaination.Visible = False
            AquaGauge1.Visible = False
            AquaGauge1.Value = 0

            AquaGauge1.lblTime.Text = "0:00"
            AquaGauge1.Value = 0
            picNoClock.Visible = True
        End If

        ' Adaptive mode shows the three helper buttons at fixed left offsets and turns the
        ' countdown off, so no timer is started.
        If APP_CURRENT_TEST_MODE = ExamModes.Adaptive Then
            bReviewMode = False
            btnShowAnswer.Visible = True
            btnShowAnswer.Left = 455
            btnMark.Visible = True
            btnMark.Left = 237
            btnExplaination.Visible = True
            btnExplaination.Left = 346

            AquaGauge1.lblTime.Text = "0:00"
            AquaGauge1.Value = 0
            AquaGauge1.Visible = False
            picNoClock.Visible = True
            bCountDown = False
        End If

        ' Simulated mode is the only mode that starts the timer, and the gauge's maximum comes
        ' from the allotted minutes.
        If APP_CURRENT_TEST_MODE = ExamModes.Simulated Then
            HideTopButtons()
            btnShowAnswer.Visible = False

            btnMark.Visible = True
            btnMark.Left = 455

            AquaGauge1.MaxValue = CDbl(bTimeAllottedMts)

            bCountDown = True
            StartTimer()

            picNoClock.Visible = False

        End If
        showFeedbackToolStripMenuItem.Checked = True
        pnlFeedBack.Visible = False
        HtmluiReview.Visible = False
        ' QuestionBuilder reads intPosQID to choose which question to load, so the position must
        ' be set before it is called.
        intPosQID = 1
        QuestionBuilder()
        LoadScenario()

        bLoaded = True
        picMarked.Visible = False
        pnlNotes.Visible = False

        ' The title is only changed if a registration row exists for the user; the reader is
        ' closed in either case.
        strSql = "SELECT User_FirstName,User_LastName FROM User_RegData WHERE User_ID=" & intCurrentUserID
        rdUser = GetReader(APP_DALTATIA_STRING, strSql)

        If rdUser.Read Then
            Me.Text = DaltaTia.strFormTitle & " " & CStr(rdUser("User_FirstName")) & " " & CStr(rdUser("User_LastName")) & " - " & APP_EXAM_DESCRIPTION
        End If
        rdUser.Close()

        lblCurrentCount.Text = intPosQID.ToString
        lblTotal.Text = intQuestTotal.ToString

        ' Setting Text to the value it already holds raises no TextChanged event, so the handler
        ' is called directly to make sure it runs once after loading.
        lblCurrentCount_TextChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Grades the displayed answer only when the first QuestionMenu item reads "Show Answer",
    ''' meaning the answer is not being shown, and the form is not in review mode. DoEvents runs
    ''' first so pending UI messages are processed before control states are read.
    ''' </summary>
    Public Sub PreserveAnswer()
        Application.DoEvents()

        If QuestionMenu.Items(0).Text = "Show Answer" And bReviewMode = False Then
            Select Case DaltaTia.intCurQuestionType
                Case DaltaTia.QuestionType.MultipleChoice
                    SaveMCAnswer()

                Case DaltaTia.QuestionType.Fill_In_the_Blanks
                    SaveFIB_Answers()

                ' Essay answers are stored through the same routine as fill-in-the-blank answers.
                Case DaltaTia.QuestionType.Essay
                    SaveFIB_Answers()

                Case DaltaTia.QuestionType.Interactive
                    ' QuestionBuilder sets intQQType to 2 for tree questions and to 1 for ordered
                    ' lists, so any value other than 2 is saved as an ordered list.
                    If intQQType = 2 Then
                        SaveTreeAnswer()
                    Else
                        SaveOrderedListAnswer()
                    End If

            End Select
        End If


    End Sub

    ''' <summary>
    ''' Builds the user's selection and the correct answer as letter strings in A-to-G order, so
    ''' equal choices give equal strings. For example, if the user ticks B and D, and only
    ''' rtbQuestionB and rtbQuestionD have Tag "1", both strings are "BD". Any exception is shown to
    ''' the user in a message box, and nothing is graded.
    ''' </summary>
    Public Sub SaveMCAnswer()
        Dim shtLowCount As Short
        Dim strCorrAnswer As String = ""    'Correct answers
        Dim strMyCorrect(6) As String       'Strings
        Dim strUserSelection As String = ""

        Try

            If DaltaTia.intCurQuestionType = DaltaTia.QuestionType.MultipleChoice Then
                ' Each option counts whether it was shown as a check box or as a radio button, so
                ' one loop covers both single-answer and multi-answer layouts.
                If CheckBoxA.Checked = True Or RadioButtonA.Checked = True Then strUserSelection = strUserSelection & "A"
                If CheckBoxB.Checked = True Or RadioButtonB.Checked = True Then strUserSelection = strUserSelection & "B"
                If CheckBoxC.Checked = True Or RadioButtonC.Checked = True Then strUserSelection = strUserSelection & "C"
                If CheckBoxD.Checked = True Or RadioButtonD.Checked = True Then strUserSelection = strUserSelection & "D"
                If CheckBoxE.Checked = True Or RadioButtonE.Checked = True Then strUserSelection = strUserSelection & "E"
                If CheckBoxF.Checked = True Or RadioButtonF.Checked = True Then strUserSelection = strUserSelection & "F"
                If CheckBoxG.Checked = True Or RadioButtonG.Checked = True Then strUserSelection = strUserSelection & "G"
                If CStr(rtbQuestionA.Tag) = "1" Then strMyCorrect(0) = "A"
                If CStr(rtbQuestionB.Tag) = "1" Then strMyCorrect(1) = "B"
                If CStr(rtbQuestionC.Tag) = "1" Then strMyCorrect(2) = "C"
                If CStr(rtbQuestionD.Tag) = "1" Then strMyCorrect(3) = "D"
                If CStr(rtbQuestionE.Tag) = "1" Then strMyCorrect(4) = "E"

                If CStr(rtbQuestionF.Tag) = "1" Then strMyCorrect(5) = "F"
                If CStr(rtbQuestionG.Tag) = "1" Then strMyCorrect(6) = "G"


                ' Slots for letters that are not correct stay Nothing, and concatenating Nothing
                ' adds nothing, so only the flagged letters appear in the result.
                For shtLowCount = 0 To 6
                    strCorrAnswer = strCorrAnswer & strMyCorrect(shtLowCount)
                Next shtLowCount

                Select Case DaltaTia.APP_CURRENT_TEST_MODE
                    Case DaltaTia.ExamModes.Pretest
                        UpdateGradePretest(strUserSelection, strCorrAnswer)

                    Case DaltaTia.ExamModes.Adaptive
                        UpdateGradeAdaptive(strUserSelection, strCorrAnswer)

                    Case DaltaTia.ExamModes.Simulated
                        UpdateGradeSimulated(strUserSelection, strCorrAnswer)

                End Select
            End If


        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the user's ordered list into a pipe-separated string of sequence numbers and compares
    ''' it with the correct order built from lstOrderCorAnswer. For example, items whose stored
    ''' sequences are 2 then 1 give "2|1".
    ''' </summary>
    Private Sub SaveOrderedListAnswer()

        Dim arrTrueAnswer() As String
        Dim temp As Integer
        Dim UserAnswer As String = ""
        Dim CorrAnswer As String = ""

        UserAnswer = OptionStrictOff.StringAnswerBuild(UserAnswer, lstOrdTree_Answer)

        tempstrAns = UserAnswer
        UserAnswer = ""
        ' tempstrAns is a form-level field, so it keeps the last raw item string after this method
        ' returns.
        arrTrueAnswer = tempstrAns.Split("|")
        For temp = 0 To arrTrueAnswer.Length - 1

            ' Apostrophes become "@@" before the item text goes into the SQL literal. Items
            ' containing an apostrophe therefore match only QOL_Item values stored in that form.
            arrTrueAnswer(temp) = arrTrueAnswer(temp).Replace("'", "@@")

            UserAnswer = UserAnswer & QueryFunctionString("SELECT QOL_Sequence FROM Qe_OrderedList WHERE QOL_Item ='" & arrTrueAnswer(temp) & "' And QOL_QuestCOde =" & intQuestCode, APP_CONNECTION_STRING, "Scalar") & "|"
        Next
        ' Split always returns at least one element, so the loop has appended at least one "|",
        ' and removing the last character is always possible.
        UserAnswer = UserAnswer.Remove(UserAnswer.Length - 1, 1)

        CorrAnswer = OptionStrictOff.StringCorAnswerBuild(CorrAnswer, lstOrderCorAnswer)

        Select Case DaltaTia.APP_CURRENT_TEST_MODE
            Case DaltaTia.ExamModes.Pretest
                UpdateGradePretest(UserAnswer, CorrAnswer)

            Case DaltaTia.ExamModes.Adaptive
                UpdateGradeAdaptive(UserAnswer, CorrAnswer)

            Case DaltaTia.ExamModes.Simulated
                UpdateGradeSimulated(UserAnswer, CorrAnswer)

        End Select


    End Sub

    ''' <summary>
    ''' Loads the expected parent/child pairs for bCurrentQuestion and walks the user's tree root →
    ''' parent → child. It builds a string such as "P-a,b|Q-c" and marks each expected pair the user
    ''' placed. The answer counts as correct only if the number of user pairs equals the number of
    ''' expected pairs and every expected pair was marked.
    ''' </summary>
    Private Sub SaveTreeAnswer(Optional ByVal direction As Int32 = 1)

        Dim bolParentCheck As Boolean
        Dim strNodeLongname As String = ""
        Dim intLoopCount As Integer = 0

        Dim rdData As IDataReader

        Dim pNode As TreeNode
        Dim sNode As TreeNode
        Dim tNode As TreeNode

        Dim allAnswerQuery As String

        Dim arrTempstrUserAnswer() As String
        Dim iParentChildCtr As Integer
        Dim totalNumNodeAnswers As Integer
        Dim iAnswerCtr As Integer

        Dim arrComma() As String
        Dim arrHypen() As String

        Dim bIsAllCorrect As Boolean

        Dim originalNumALlAns As Integer

        ' The array has 1001 slots, so the rows returned by the answer query must fit within that
        ' count.
        Dim strExamNodes(1000) As StruExamNodes

        bIsAllCorrect = True

        allAnswerQuery = "SELECT Qe_TreeQuestion.Qt_QuestCode, Qe_TreeQuestion.Qt_Parent, " & _
        "Qe_TreeQuestion.Qt_Root, Qe_TreeAnswer.Qa_Child" & _
        " FROM Qe_TreeQuestion INNER JOIN" & _
        " Qe_TreeAnswer ON " & _
        "(Qe_TreeQuestion.Qt_QuestCode = Qe_TreeAnswer.Qa_QuestCode)" & _
        " AND (Qe_TreeQuestion.Qt_Sequence = Qe_TreeAnswer.Qa_parentID) WHERE Qa_parentID<>0 and Qe_TreeQuestion.Qt_QuestCode=" & bCurrentQuestion & " ORDER BY Qe_TreeQuestion.Qt_Parent,Qe_TreeAnswer.Qa_Child"
        rdData = GetReader(APP_CONNECTION_STRING, allAnswerQuery)

        intLoopCount = 0
        Do While rdData.Read
            ' Column 3 is Qa_Child and column 1 is Qt_Parent, matching the order of the SELECT
            ' list.
            strExamNodes(intLoopCount).child = rdData.Item(3)
            strExamNodes(intLoopCount).parent = rdData.Item(1)
            strExamNodes(intLoopCount).checked = 0

            intLoopCount = intLoopCount + 1

        Loop
        rdData.Close()

        originalNumALlAns = intLoopCount

        ' Only top-level nodes tagged "root" are read, only their children tagged "parent" are
        ' treated as parents, and the level below those is treated as the parent's children.
        For Each pNode In tvwQuestion.Nodes 'this only  evaluates the root node
            If CStr(pNode.Tag) = "root" Then
                For Each sNode In pNode.Nodes 'this handles the level one layers
                    If CStr(sNode.Tag) = "parent" Then
                        strNodeLongname = strNodeLongname & sNode.Text & "-"

                        For Each tNode In sNode.Nodes
                            bolParentCheck = True

                            strNodeLongname = strNodeLongname & tNode.Text & ","

                            ' The search stops at the first entry with the same child and parent
                            ' text, even if that entry is already marked. A child repeated under
                            ' one parent therefore marks one entry but still adds to the pair
                            ' count below.
                            For intLoopCount = 0 To strExamNodes.Length - 1
                                If strExamNodes(intLoopCount).child = tNode.Text And strExamNodes(intLoopCount).parent = sNode.Text Then

                                    strExamNodes(intLoopCount).checked = 1
                                    Exit For
                                End If
                            Next intLoopCount
                        Next

                        ' Drops the trailing "," after the last child, or the "-" when a parent
                        ' has no children. For example, "P-a,b," becomes "P-a,b|", and a childless
                        ' parent "P-" becomes "P|".
                        strNodeLongname = strNodeLongname.Substring(0, strNodeLongname.Length - 1)
                        strNodeLongname = strNodeLongname & "|"
                    End If
                Next

                ' Removes the final "|". This relies on at least one parent node having added
                ' text; when the string is empty, Substring is given a length of -1.
                strNodeLongname = strNodeLongname.Substring(0, strNodeLongname.Length - 1)
            End If

            ' bolParentCheck is set only once a child node has been visited and is never reset.
            ' Until then, each top-level node clears the accumulated string.
            strNodeLongname = IIf(bolParentCheck, strNodeLongname, "")
        Next

        arrTempstrUserAnswer = strNodeLongname.Split("|")

        iParentChildCtr = 0
        totalNumNodeAnswers = arrTempstrUserAnswer.Length


        ' Counts user pairs per parent segment. A segment with commas counts its comma parts; a
        ' segment without commas counts 1 if it contains "-" and 0 otherwise. For example,
        ' "P-a,b|Q-c|R" gives 2 + 1 + 0 = 3. Child text containing "," or "-" changes these
        ' counts.
        For iAnswerCtr = 0 To totalNumNodeAnswers - 1


            arrComma = arrTempstrUserAnswer(iAnswerCtr).Split(",")
            If arrComma.Length = 1 Then
                arrHypen = arrTempstrUserAnswer(iAnswerCtr).Split("-")
                If arrHypen.Length > 1 Then iParentChildCtr = iParentChildCtr + 1
            Else
                iParentChildCtr = iParentChildCtr + arrComma.Length
            End If

        Next


        'total number of possible child compared to  number of answers
        If iParentChildCtr <> originalNumALlAns Then
            bIsAllCorrect = False
        Else
            ' With equal counts, any expected pair that was not marked means the user placed a
            ' pair that is not in the answer set.
            For intLoopCount = 0 To originalNumALlAns - 1
                If strExamNodes(intLoopCount).checked <> 1 Then
                    bIsAllCorrect = False
                    Exit For
                End If
            Next

        End If


        ' An empty tree is recorded as "N". A correct tree passes the user string as both the
        ' answer and the correct answer. A wrong tree passes an empty correct answer with "W".
        Select Case DaltaTia.APP_CURRENT_TEST_MODE
            Case DaltaTia.ExamModes.Pretest
                If strNodeLongname = "" Then
                    UpdateGradePretest(strNodeLongname, "", "N")

                Else
                    If bIsAllCorrect = True Then
                        UpdateGradePretest(strNodeLongname, strNodeLongname, "C")
                    Else
                        UpdateGradePretest(strNodeLongname, "", "W")
                    End If
                End If

            Case DaltaTia.ExamModes.Adaptive
                If strNodeLongname = "" Then
                    UpdateGradeAdaptive(strNodeLongname, "", "N")

                Else
                    If bIsAllCorrect = True Then
                        UpdateGradeAdaptive(strNodeLongname, strNodeLongname, "C")
                    Else
                        UpdateGradeAdaptive(strNodeLongname, "", "W")
                    End If

                End If
            Case DaltaTia.ExamModes.Simulated
                If strNodeLongname = "" Then
                    UpdateGradeSimulated(strNodeLongname, "", "N")

                Else
                    If bIsAllCorrect = True Then
                        UpdateGradeSimulated(strNodeLongname, strNodeLongname, "C")
                    Else
                        UpdateGradeSimulated(strNodeLongname, "", "W")
                    End If
                End If
        End Select


    End Sub

    ''' <summary>
    ''' Grades fill-in-the-blank and essay answers against Qd_Desc_Answer. In that field, blanks are
    ''' separated by "^^" and accepted alternatives within a blank by "|". Comparisons ignore case
    ''' and surrounding spaces.
    ''' </summary>
    Private Sub SaveFIB_Answers()

        Dim shtLowCount As Integer
        Dim UserAnswer As String = ""
        Dim CorrAnswer As String = ""
        Dim strFilters() As String
        Dim variants() As String

        Dim temp As Integer
        ' Nothing assigned to a Boolean is False, so a blank that matches no alternative leaves
        ' the answer graded wrong.
        Dim bolIsCorrect As Boolean = Nothing

        ' When the menu shows "&Hide Answer", the answer is on screen. The boxes are cleared and a
        ' wrong answer is recorded through the Pretest routine, whatever the current mode.
        If QuestionMenu.Items(0).Text = "&Hide Answer" Then
            txtFill1.Text = ""
            txtFill2.Text = ""
            txtFill3.Text = ""
            txtFill4.Text = ""
            UpdateGradePretest("", "", "W")

            Exit Sub
        End If

        ' Visible boxes are joined with "|". If txtFill1 is hidden but later boxes are shown, the
        ' string starts with "|".
        If txtFill1.Visible = True Then
            UserAnswer = txtFill1.Text
        End If

        If txtFill2.Visible = True Then
            UserAnswer = UserAnswer & "|" & txtFill2.Text
        End If

        If txtFill3.Visible = True Then
            UserAnswer = UserAnswer & "|" & txtFill3.Text
        End If

        If txtFill4.Visible = True Then
            UserAnswer = UserAnswer & "|" & txtFill4.Text
        End If

        ' Only a completely empty string counts as no answer. Two visible empty boxes give "|",
        ' which goes on to grading.
        If UserAnswer.Length = 0 Then
            Select Case DaltaTia.APP_CURRENT_TEST_MODE
                Case DaltaTia.ExamModes.Pretest
                    UpdateGradePretest("", "", "N")
                Case DaltaTia.ExamModes.Adaptive
                    UpdateGradeAdaptive("", "", "N")
                Case DaltaTia.ExamModes.Simulated
                    UpdateGradeSimulated("", "", "N")
            End Select
            Exit Sub
        End If


        CorrAnswer = QueryFunctionString("SELECT Qd_Desc_Answer FROM Qe_AnswerFill_Essay WHERE Qd_QuestCode=" & intQuestCode, APP_CONNECTION_STRING, "Scalar")

        ' A "|" in the user's string means several blanks. Blank i of the user's answer is
        ' compared with the i-th "^^" part of the correct answer, and checking stops at the first
        ' blank that fails. This assumes the user string has at least as many parts as the correct
        ' answer has blanks. For example, correct "red|crimson^^blue" and user "Crimson| blue"
        ' give two matches, so the answer is graded correct.
        If UserAnswer.IndexOf("|") <> -1 Then
            Dim arrUser() As String
            arrUser = UserAnswer.Split("|")
            Dim arrcor() As String = Split(CorrAnswer, "^^")
            For shtLowCount = 0 To arrcor.Length - 1

                If arrcor(shtLowCount).IndexOf("|") <> -1 Then
                    variants = arrcor(shtLowCount).Split("|")
                    bolIsCorrect = False
                    For itemp As Int32 = 0 To variants.Length - 1
                        If String.Compare(variants(itemp).Trim, arrUser(shtLowCount).Trim, True) = 0 Then
                            bolIsCorrect = True
                            Exit For

                        End If
                    Next

                Else

                    '<Problem Caused By "Item.length = 1">
                    If String.Compare(arrcor(shtLowCount).Trim, arrUser(shtLowCount).Trim, True) = 0 Then
                        ' A single-alternative blank is correct only if the user's trimmed text is
                        ' not empty. Two empty strings compare equal, but that does not count as a
                        ' match.
                        If arrUser(shtLowCount).Trim.Length >= 1 Then
                            bolIsCorrect = True
                        Else
                            bolIsCorrect = False
                        End If
                    Else
                        bolIsCorrect = False
                    End If


                End If

                If bolIsCorrect = False Then Exit For
            Next
        ElseIf DaltaTia.intCurQuestionType = DaltaTia.QuestionType.Fill_In_the_Blanks Or 2 Then

            ' For a single blank, "|" in the stored answer separates accepted alternatives. Any
            ' match counts; if nothing matches, bolIsCorrect stays at its initial False.
            If CorrAnswer.IndexOf("|") <> -1 Then

                strFilters = Split(CorrAnswer, "|")
                For temp = 0 To strFilters.Length - 1
                    If String.Compare(strFilters(temp).Trim, UserAnswer.Trim, True) = 0 Then

                        bolIsCorrect = True
                        Exit For
                    End If
                Next

            Else

                If String.Compare(CorrAnswer.Trim, UserAnswer.Trim, True) = 0 Then
                    bolIsCorrect = True
                Else
                    bolIsCorrect = False
                End If

            End If
        End If

        ' When the answer is correct, the user's text is passed as both the answer and the correct
        ' answer. When it is wrong, the correct answer passed is empty.
        Select Case DaltaTia.APP_CURRENT_TEST_MODE
            Case DaltaTia.ExamModes.Pretest
                If bolIsCorrect = True Then
                    UpdateGradePretest(UserAnswer, UserAnswer, "C")
                Else
                    UpdateGradePretest(UserAnswer, "", "W")
                End If

            Case DaltaTia.ExamModes.Adaptive
                If bolIsCorrect = True Then
                    UpdateGradeAdaptive(UserAnswer, UserAnswer, "C")

                Else
                    UpdateGradeAdaptive(UserAnswer, "", "W")

                End If

            Case DaltaTia.ExamModes.Simulated
                If bolIsCorrect = True Then
                    UpdateGradeSimulated(UserAnswer, UserAnswer, "C")
                Else
                    UpdateGradeSimulated(UserAnswer, "", "W")
                End If

        End Select


    End Sub

    ''' <summary>
    ''' Loads the embedded resource "&lt;entry assembly name&gt;.&lt;strImage&gt;" as a bitmap for
    ''' the Next or Previous button. Other button names are ignored, a missing resource leaves the
    ''' image unchanged, and exceptions are swallowed.
    ''' </summary>
    Public Sub ChangeGraphics(ByVal strImage As String, ByVal strButton As String)
        Dim bmpImage As Bitmap
        Dim entryAssembly As Assembly = Assembly.GetEntryAssembly
        Dim namespaceName As String = entryAssembly.GetName.Name.ToString
        Dim imageStream As Stream
        Try
            imageStream = entryAssembly.GetManifestResourceStream(namespaceName & "." & strImage)
            Select Case strButton
                Case "Next"
                    If Not imageStream Is Nothing Then
                        bmpImage = frmUsers.LoadDetachedBitmap(imageStream)
                        btnNext.Image = bmpImage
                        imageStream.Close()

                    End If
                Case "Previous"

                    If Not imageStream Is Nothing Then
                        bmpImage = frmUsers.LoadDetachedBitmap(imageStream)
                        btnPrevious.Image = bmpImage
                        imageStream.Close()
                    End If

            End Select

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the question at intPosQID for the current user and mode, and sets intQuestCode,
    ''' intCurQuestionType and intQQType for the savers. It then shows the matching input controls
    ''' and renders the question text through HTML_Maker. Type codes are 1 multiple choice, 2 essay,
    ''' 3 fill-in-the-blank, and 4 interactive; for type 4, an interactive code of 1 means an
    ''' ordered list and any other value means a tree.
    ''' </summary>
    Private Sub QuestionBuilder(Optional ByVal iFlag As Int16 = 0)
        btnNext.Enabled = False
        btnPrevious.Enabled = False
        Dim bQuestType As Int32 = 0

        Dim rdData As IDataReader
        Dim sQSection As String = ""


        ' The arrow images mark the ends of the exam. For example, at position 1 of 10 the
        ' Previous arrow is grey, and at position 10 of 10 the Next arrow is grey.
        If intPosQID = 1 Then
            ChangeGraphics("previous_grey.png", "Previous")
            btnPrevious.Enabled = False
        Else
            ChangeGraphics("previous.png", "Previous")
            btnPrevious.Enabled = True
        End If

        If intPosQID = intQuestTotal Then
            ChangeGraphics("forward_grey.png", "Next")
            btnNext.Enabled = False
        Else
            ChangeGraphics("forward1.png", "Next")
            btnNext.Enabled = True
        End If


        Select Case DaltaTia.APP_CURRENT_TEST_MODE
            Case DaltaTia.ExamModes.Pretest
                rdData = GetReader(DaltaTia.APP_DALTATIA_STRING, "SELECT QuestionID FROM User_Selection_Pretest Where SeqID =" & intPosQID & " AND User_ID=" & intCurrentUserID)

            Case DaltaTia.ExamModes.Adaptive
                rdData = GetReader(DaltaTia.APP_DALTATIA_STRING, "SELECT QuestionID FROM User_Selection_Adaptive Where SeqID =" & intPosQID & " AND User_ID=" & intCurrentUserID)

            Case DaltaTia.ExamModes.Simulated
                rdData = GetReader(DaltaTia.APP_DALTATIA_STRING, "SELECT QuestionID FROM User_Selection_Simulated Where SeqID =" & intPosQID & " AND User_ID=" & intCurrentUserID)

        End Select

        ' If no selection row exists for this position, intQuestCode keeps the code of the
        ' previously shown question.
        If rdData.Read() Then
            intQuestCode = rdData("QuestionID")
            lblQID.Text = intQuestCode
        End If
        rdData.Close()

        'Determine question type
        rdData = GetReader(APP_CONNECTION_STRING, "SELECT Qq_TypeCode, Qq_InteractiveCode FROM Qe_QuestionsHead Where Qq_QuestCode =" & intQuestCode)
        Do While rdData.Read


            Select Case CStr(rdData("Qq_TypeCode"))
                Case 4
                    If rdData("Qq_InteractiveCode") = 1 Then
                        DaltaTia.intCurQuestionType = DaltaTia.QuestionType.Interactive
                        intQQType = 1
                        ' This closes the outer reader and reassigns rdData. The
                        ' outer Do While then reads this drained reader and ends after the first
                        ' question row. The same happens in the other cases.
                        rdData.Close()
                        rdData = GetReader(APP_CONNECTION_STRING, "SELECT Qq_Quest_Desc FROM Qe_QuestionsHead Where Qq_QuestCode =" & intQuestCode)
                        Do While rdData.Read
                            sQSection = rdData("Qq_Quest_Desc")
                        Loop
                        ' bQuestType stays 0 here, so every type except multiple choice passes 0
                        ' to HTML_Maker; iFlag reaches those types only through their Show
                        ' routines.
                        ShowOrderList(iFlag)
                        HTML_Maker(sQSection, intCurQuestionType, bQuestType)

                    Else
                        DaltaTia.intCurQuestionType = DaltaTia.QuestionType.Interactive
                        intQQType = 2
                        rdData.Close()
                        rdData = GetReader(APP_CONNECTION_STRING, "SELECT Qq_Quest_Desc FROM Qe_QuestionsHead Where Qq_QuestCode =" & intQuestCode)
                        Do While rdData.Read
                            sQSection = rdData("Qq_Quest_Desc")
                        Loop
                        ShowTreeQuestion(iFlag)
                        HTML_Maker(sQSection, intCurQuestionType, bQuestType)
                    End If

                Case 1
                    rdData.Close()
                    rdData = GetReader(APP_CONNECTION_STRING, "SELECT Qq_Quest_Desc FROM Qe_QuestionsHead Where Qq_QuestCode =" & intQuestCode)
                    Do While rdData.Read
                        sQSection = rdData("Qq_Quest_Desc")
                    Loop
                    DaltaTia.intCurQuestionType = DaltaTia.QuestionType.MultipleChoice
                    If iFlag = 0 Then
                        HTML_Maker(sQSection, intCurQuestionType)
                    Else
                        'Exam review mode
                        HTML_Maker(sQSection, intCurQuestionType, 1)
                    End If
                    btnNext.Enabled = True


                Case 3
                    rdData.Close()
                    rdData = GetReader(APP_CONNECTION_STRING, "SELECT Qq_Quest_Desc FROM Qe_QuestionsHead Where Qq_QuestCode =" & intQuestCode)
                    Do While rdData.Read
                        sQSection = rdData("Qq_Quest_Desc")
                    Loop
                    DaltaTia.intCurQuestionType = DaltaTia.QuestionType.Fill_In_the_Blanks
                    ShowFIB(iFlag)
                    HTML_Maker(sQSection, intCurQuestionType, bQuestType)
                    ' Focusing the first box lets the user type an answer without clicking first.
                    txtFill1.Focus()

                Case 2

                    rdData.Close()
                    rdData = GetReader(APP_CONNECTION_STRING, "SELECT Qq_Quest_Desc FROM Qe_QuestionsHead Where Qq_QuestCode =" & intQuestCode)
                    Do While rdData.Read
                        sQSection = rdData("Qq_Quest_Desc")
                    Loop

                    DaltaTia.intCurQuestionType = DaltaTia.QuestionType.Essay
                    ShowFIB(iFlag)
                    HTML_Maker(sQSection, intCurQuestionType, bQuestType)
                    txtFill1.Focus()
            End Select
        Loop

        rdData.Close()

        ' To be used ONLY for notes
        strQuestionForNotes = sQSection


        ' In review mode the label is refreshed with the code even when no selection row was found
        ' above.
        If DaltaTia.bReviewMode = True Then
            lblQID.Text = intQuestCode
        End If

        ' Both navigation buttons end up enabled whatever question type was shown.
        btnNext.Enabled = True
        btnPrevious.Enabled = True

    End Sub


End Class
