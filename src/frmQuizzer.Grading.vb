' Manages the answer state for the current question on the quiz form. It shows or hides the
' scenario tab, restores a user's saved answer letters into the A–G radio buttons or check boxes,
' clears those controls, and records each answer with a code of N (none), C (correct) or W
' (wrong). Pretest, Adaptive and Simulated modes each use their own User_Selection table, chosen
' by APP_CURRENT_TEST_MODE. Adaptive grading also sets a priority in Adaptive_Priority and can
' show the feedback panel through CheckFeedback, which sets the shared bFeedBackStop flag. Every
' grading write is skipped while bReviewMode is True.
Imports System
Imports System.Data
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Diagnostics.Process
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.MessageBox
Imports Syncfusion.Windows.Forms.HTMLUI
Imports DevExpress.XtraReports
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmQuizzer
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " Scenario"
    ''' <summary>
    ''' Looks up a non-zero scenario id for intQuestCode. If one exists, the scenario tab is shown
    ''' and its HTML file is loaded. If not, the tab is removed. CheckForMark runs in both cases,
    ''' before the outer reader is closed.
    ''' </summary>
    Private Sub LoadScenario()
        Dim dr As IDataReader = DaltaTia.GetReader(DaltaTia.APP_CONNECTION_STRING, "SELECT Qq_ScenarioId FROM Qe_QuestionsHead WHERE Qq_QuestCode=" & intQuestCode & " And Qq_ScenarioId <> 0")
        If dr.Read Then
            ' The IndexOf check stops the same tab page from being added a second time when
            ' consecutive questions both have a scenario.
            If Me.tabQuizzer.TabPages.IndexOf(Me.tabScenario) = -1 Then Me.tabQuizzer.TabPages.Add(Me.tabScenario)
            Dim dc As IDataReader = DaltaTia.GetReader(APP_CONNECTION_STRING, "SELECT Qs_ScenarioPath FROM Qe_ScenarioContent WHERE Qs_ScenarioId=" & CInt(dr.Item("Qq_ScenarioId")))
            If dc.Read Then
                ' The stored relative path is joined directly to APP_EXAM_SCENARIO_PATH with no
                ' separator added. Any separator must already be in the constant or in the stored
                ' value.
                htmluiScenario.LoadHTML(APP_EXAM_SCENARIO_PATH + dc.Item("Qs_ScenarioPath"))
            End If
            ' The inner reader is closed here, inside the found-row branch, before the outer
            ' reader is closed at the end.
            dc.Close()
        Else
            Me.tabQuizzer.TabPages.Remove(Me.tabScenario)
        End If
        Call CheckForMark()
        dr.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Reads the stored SelectedAnswers string for the question shown in lblQID and the current
    ''' user. Each letter in it ticks the matching control. strWriteLine decides which set is used:
    ''' the radio buttons if it contains "radioA", the check boxes if it contains "checkBoxA". For
    ''' example, "AC" with check boxes ticks CheckBoxA and CheckBoxC.
    ''' </summary>
    Private Sub CheckPreviousSelection()
        Dim strSelRecord As String = ""
        Dim dr As IDataReader
        Dim iCntr As Int16 = 0
        ' Any mode other than the three known ones returns before a reader is opened, so no
        ' controls are touched.
        Select Case APP_CURRENT_TEST_MODE
            Case ExamModes.Pretest
                dr = GetReader(APP_DALTATIA_STRING, "SELECT SelectedAnswers FROM User_Selection_Pretest WHERE QuestionID = " & CInt(lblQID.Text) & " AND User_ID=" & intCurrentUserID)
            Case ExamModes.Adaptive
                dr = GetReader(APP_DALTATIA_STRING, "SELECT SelectedAnswers FROM User_Selection_Adaptive WHERE QuestionID = " & CInt(lblQID.Text) & " AND User_ID=" & intCurrentUserID)
            Case ExamModes.Simulated
                dr = GetReader(APP_DALTATIA_STRING, "SELECT SelectedAnswers FROM User_Selection_Simulated WHERE QuestionID = " & CInt(lblQID.Text) & " AND User_ID=" & intCurrentUserID)
            Case Else
                Exit Sub
        End Select
        ' If several rows match, the last non-null value wins. A null value closes the reader and
        ' returns at once, leaving the controls unchanged.
        Do While dr.Read
            If Not IsDBNull(dr.Item("SelectedAnswers")) Then
                strSelRecord = CStr(dr.Item("SelectedAnswers"))
            Else
                dr.Close()
                Exit Sub
            End If
        Loop

        ' The code below only ever sets controls to True and never unchecks them. Ticks left over
        ' from an earlier question stay unless ClearAnswerChoice has already run.
        If strSelRecord.Length > 0 Then
            If strWriteLine.IndexOf("radioA") > -1 Then
                For iCntr = 0 To strSelRecord.Length - 1
                    ' Letters outside A–G are ignored. A repeated letter simply sets the same
                    ' control again.
                    Select Case strSelRecord.Substring(iCntr, 1)
                        Case "A"
                            RadioButtonA.Checked = True
                        Case "B"
                            RadioButtonB.Checked = True
                        Case "C"
                            RadioButtonC.Checked = True
                        Case "D"
                            RadioButtonD.Checked = True
                        Case "E"
                            RadioButtonE.Checked = True
                        Case "F"
                            RadioButtonF.Checked = True
                        Case "G"
                            RadioButtonG.Checked = True
                    End Select
                Next
            End If

            If strWriteLine.IndexOf("checkBoxA") > -1 Then
                For iCntr = 0 To strSelRecord.Length - 1
                    Select Case strSelRecord.Substring(iCntr, 1)
                        Case "A"
                            CheckBoxA.Checked = True
                        Case "B"
                            CheckBoxB.Checked = True
                        Case "C"
                            CheckBoxC.Checked = True
                        Case "D"
                            CheckBoxD.Checked = True
                        Case "E"
                            CheckBoxE.Checked = True
                        Case "F"
                            CheckBoxF.Checked = True
                        Case "G"
                            CheckBoxG.Checked = True
                    End Select
                Next
            End If

        End If
        dr.Close()
    End Sub

    ''' <summary>
    ''' Shows the feedback panel and sets bFeedBackStop only when feedback is on, the mode is
    ''' Adaptive and bSkipFeedBack is False. In every other case it hides the panel and clears the
    ''' flag. DoEvents lets the visibility change be processed before the caller continues.
    ''' </summary>
    Private Sub CheckFeedback()
        If bFeedBackOn And APP_CURRENT_TEST_MODE = ExamModes.Adaptive And bSkipFeedBack = False Then
            bFeedBackStop = True
            pnlFeedBack.Visible = True
        Else
            bFeedBackStop = False
            pnlFeedBack.Visible = False
        End If
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Records a pretest answer. When strTreeAnsCode is given, it is used instead of comparing
    ''' answers: "N", "C" or "W" is written as it stands, and any other non-empty code writes
    ''' nothing. Otherwise, an empty strChosen gives N and clears bFeedBackStop. An exact string
    ''' match with strCorrect gives C, and anything else gives W. For example, a chosen "CA" against
    ''' a correct "AC" is graded W, because letter order matters.
    ''' </summary>
    Private Sub UpdateGradePretest(Optional ByVal strChosen As String = "", Optional ByVal strCorrect As String = "", Optional ByVal strTreeAnsCode As String = "")
        Application.DoEvents()
        If bReviewMode = True Then Exit Sub
        ' Single quotes are doubled so the chosen string can sit inside a SQL string literal.
        Dim strChosenSql As String = Replace(strChosen, "'", "''")
        If strTreeAnsCode.Length > 0 Then
            If strTreeAnsCode = "N" Then
                QueryFunctionString("UPDATE User_Selection_Pretest SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'N'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            ElseIf strTreeAnsCode = "C" Then
                QueryFunctionString("UPDATE User_Selection_Pretest SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'C'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            ElseIf strTreeAnsCode = "W" Then
                QueryFunctionString("UPDATE User_Selection_Pretest SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'W'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            End If
        ElseIf strChosen.Length = 0 Then
            bFeedBackStop = False
            QueryFunctionString("UPDATE User_Selection_Pretest SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'N'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        ElseIf strChosen = strCorrect Then
            QueryFunctionString("UPDATE User_Selection_Pretest SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'C'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        Else
            QueryFunctionString("UPDATE User_Selection_Pretest SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'W'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        End If
    End Sub

    ''' <summary>
    ''' Records an adaptive answer and reorders the question. CheatFlag is read first. A value of 1
    ''' forces a W grade and priority 2 whatever was chosen, and the feedback panel is not shown.
    ''' Otherwise the answer is graded the same way as in pretest, and Adaptive_Priority is set to 1
    ''' for N, 2 for W and 3 for C. SortingFix is always the priority, a dash, then the question
    ''' code.
    ''' </summary>
    Private Sub UpdateGradeAdaptive(Optional ByVal strChosen As String = "", Optional ByVal strCorrect As String = "", Optional ByVal strTreeAnsCode As String = "")
        If bReviewMode = True Then Exit Sub
        ' APP_PRODUCT_ID is quote-escaped because it goes into the query as a string literal. The
        ' user and question ids are numeric and are concatenated directly.
        Dim iCheck As Integer = QueryFunctionInt32("SELECT CheatFlag FROM Adaptive_Priority WHERE ProductID='" & Replace(APP_PRODUCT_ID, "'", "''") & "' AND User_ID=" & intCurrentUserID & " AND QuestionID=" & intQuestCode, DaltaTia.APP_DALTATIA_STRING, "Scalar")
        Dim strChosenSql As String = Replace(strChosen, "'", "''")

        If iCheck = 1 Then
            QueryFunctionString("UPDATE User_Selection_Adaptive SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'W' WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            ' For question 57 this writes SortingFix '2-57' with Priority 2, the same values as an
            ' ordinary wrong answer.
            QueryFunctionString("UPDATE Adaptive_Priority SET SortingFix = '2-" & intQuestCode & "', Priority = 2 WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            bFeedBackStop = False
        Else
            If strTreeAnsCode.Length > 0 Then

                ' Only the N and W branches call CheckFeedback. Feedback can therefore appear only
                ' after an unanswered or wrong attempt.
                If strTreeAnsCode = "N" Then
                    QueryFunctionString("UPDATE User_Selection_Adaptive SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'N' WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    QueryFunctionString("UPDATE Adaptive_Priority SET SortingFix = '1-" & intQuestCode & "', Priority = 1 WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    Call CheckFeedback()

                ElseIf strTreeAnsCode = "C" Then
                    ' A correct answer clears bFeedBackStop but does not call CheckFeedback, so
                    ' pnlFeedBack keeps whatever visibility it already had.
                    bFeedBackStop = False
                    QueryFunctionString("UPDATE User_Selection_Adaptive SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'C' WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    QueryFunctionString("UPDATE Adaptive_Priority SET SortingFix = '3-" & intQuestCode & "', Priority = 3 WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")

                ElseIf strTreeAnsCode = "W" Then
                    QueryFunctionString("UPDATE User_Selection_Adaptive SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'W' WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    QueryFunctionString("UPDATE Adaptive_Priority SET SortingFix = '2-" & intQuestCode & "', Priority = 2 WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    Call CheckFeedback()
                End If

            ElseIf strChosen.Length = 0 Then
                ' Unlike the pretest path, an empty answer does not clear bFeedBackStop here.
                ' CheckFeedback sets or clears it based on the feedback settings.
                QueryFunctionString("UPDATE User_Selection_Adaptive SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'N' WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                QueryFunctionString("UPDATE Adaptive_Priority SET SortingFix = '1-" & intQuestCode & "', Priority = 1 WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                Call CheckFeedback()
            Else
                ' The comparison is a plain string equality, so the chosen letters must be in the
                ' same order as strCorrect to count as correct.
                If strChosen = strCorrect Then
                    bFeedBackStop = False
                    QueryFunctionString("UPDATE User_Selection_Adaptive SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'C' WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    QueryFunctionString("UPDATE Adaptive_Priority SET SortingFix = '3-" & intQuestCode & "', Priority = 3 WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                Else
                    QueryFunctionString("UPDATE User_Selection_Adaptive SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'W' WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    QueryFunctionString("UPDATE Adaptive_Priority SET SortingFix = '2-" & intQuestCode & "', Priority = 2 WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    Call CheckFeedback()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records a simulated-exam answer using the same rules as pretest: strTreeAnsCode overrides
    ''' the comparison, empty is N, an exact match is C, and anything else is W. It does not change
    ''' bFeedBackStop and does not call DoEvents.
    ''' </summary>
    Private Sub UpdateGradeSimulated(Optional ByVal strChosen As String = "", Optional ByVal strCorrect As String = "", Optional ByVal strTreeAnsCode As String = "")
        If bReviewMode = True Then Exit Sub
        Dim strChosenSql As String = Replace(strChosen, "'", "''")
        If strTreeAnsCode.Length > 0 Then
            If strTreeAnsCode = "N" Then
                QueryFunctionString("UPDATE User_Selection_Simulated SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'N'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            ElseIf strTreeAnsCode = "C" Then
                QueryFunctionString("UPDATE User_Selection_Simulated SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'C'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            ElseIf strTreeAnsCode = "W" Then
                QueryFunctionString("UPDATE User_Selection_Simulated SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'W'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            End If
        ElseIf strChosen.Length = 0 Then
            QueryFunctionString("UPDATE User_Selection_Simulated SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'N'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        ElseIf strChosen = strCorrect Then
            QueryFunctionString("UPDATE User_Selection_Simulated SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'C'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        Else
            QueryFunctionString("UPDATE User_Selection_Simulated SET SelectedAnswers = '" & strChosenSql & "', AnswerCode = 'W'  WHERE QuestionID = " & intQuestCode & " AND User_ID=" & intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        End If
    End Sub

    ''' <summary>
    ''' Unchecks all seven check boxes and all seven radio buttons, A to G, whichever set the
    ''' current question uses. This gives CheckPreviousSelection a clean start, since it only ever
    ''' ticks controls.
    ''' </summary>
    Private Sub ClearAnswerChoice()
        CheckBoxA.Checked = False
        CheckBoxB.Checked = False
        CheckBoxC.Checked = False
        CheckBoxD.Checked = False
        CheckBoxE.Checked = False
        CheckBoxF.Checked = False
        CheckBoxG.Checked = False
        RadioButtonA.Checked = False
        RadioButtonB.Checked = False
        RadioButtonC.Checked = False
        RadioButtonD.Checked = False
        RadioButtonE.Checked = False
        RadioButtonF.Checked = False
        RadioButtonG.Checked = False
    End Sub

End Class
