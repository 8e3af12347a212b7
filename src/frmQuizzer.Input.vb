' Handles the answer side of a quiz question: revealing or hiding the answer, letting the user
' order items across two list boxes, and keyboard shortcuts. For the ordering lists, MouseDown
' records the source list (bDragQuestion), the dragged index and text, DragOver records the target
' index under the cursor, and DragDrop uses all of these to move or reorder the item. While
' bShowHideAnswer is True the answer is on screen, and every editing handler returns at once.
' ShowAnswer rebuilds the question view through QuestionBuilder, reloads the scenario and, outside
' review mode, writes a flag row to Adaptive_Priority.
Imports Syncfusion.Windows.Forms.HTMLUI
Imports HTMLBuilder
Imports HTMLBuilder.GlobalProcs
Imports System.Web.HttpUtility
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.SqlClient
Partial Public Class frmQuizzer
    Inherits System.Windows.Forms.Form

#Region "Global Variable"


#End Region

    Private Sub ShowAnswer()
#Region "Options"
        ' Both branches run the same toggle with bReviewMode forced to True, and this branch puts
        ' it back to False afterwards. So by the time LoadScenario runs, the flag again holds the
        ' value it had on entry.
        If DaltaTia.bReviewMode = False Then

            DaltaTia.bReviewMode = True
            ' The menu caption is the only record of the current state: "Show Answer" means the
            ' answer is hidden, so it is revealed with QuestionBuilder(1), and the reverse uses
            ' QuestionBuilder(0). bShowHideAnswer is what locks the editing handlers.
            If QuestionMenu.Items(0).Text = "Show Answer" Then
                bShowHideAnswer = True
                QuestionBuilder(1)
                QuestionMenu.Items(0).Text = "Hide Answer"
            Else
                bShowHideAnswer = False
                QuestionBuilder(0)
                QuestionMenu.Items(0).Text = "Show Answer"
            End If
            ' Each caption is flipped by checking its own current text, so the button and the menu
            ' item show matching captions only if they matched beforehand.
            If btnShowAnswer.Text = "Show Answer" Then
                btnShowAnswer.Text = "Hide Answer"
            Else
                btnShowAnswer.Text = "Show Answer"
            End If

            ' The ampersand makes the next letter the control's Alt mnemonic, so the comparison
            ' has to include it.
            If btnFeedBackShowAnswer.Text = "&Show Answer" Then
                btnFeedBackShowAnswer.Text = "&Hide Answer"
            Else
                btnFeedBackShowAnswer.Text = "&Show Answer"
            End If


            DaltaTia.bReviewMode = False
        Else

            DaltaTia.bReviewMode = True
            If QuestionMenu.Items(0).Text = "Show Answer" Then
                bShowHideAnswer = True
                QuestionBuilder(1)
                QuestionMenu.Items(0).Text = "Hide Answer"
            Else
                bShowHideAnswer = False
                QuestionBuilder(0)
                QuestionMenu.Items(0).Text = "Show Answer"
            End If
            If btnShowAnswer.Text = "Show Answer" Then
                btnShowAnswer.Text = "Hide Answer"
            Else
                btnShowAnswer.Text = "Show Answer"
            End If

            If btnFeedBackShowAnswer.Text = "&Show Answer" Then
                btnFeedBackShowAnswer.Text = "&Hide Answer"
            Else
                btnFeedBackShowAnswer.Text = "&Show Answer"
            End If

        End If
#End Region
        LoadScenario()

        ' The update runs on every toggle outside review mode, whether the answer is being shown
        ' or hidden. For question 42 it stores SortingFix '1-42', together with CheatFlag = 1 and
        ' Priority = 1, on the row matching this question, product and user.
        If Not DaltaTia.bReviewMode Then

            DaltaTia.QueryFunctionString("UPDATE Adaptive_Priority SET CheatFlag = 1,Priority = 1,SortingFix = '1-" & _
                                       (DaltaTia.intQuestCode) & _
                                       "' WHERE " & _
                                       "QuestionID=" & _
                                       DaltaTia.intQuestCode & _
                                       " AND " & _
                                       "ProductID='" & DaltaTia.APP_PRODUCT_ID & _
                                       "' And " & _
                                       "User_ID=" & _
                                       DaltaTia.intCurrentUserID, _
                                       DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        End If

    End Sub

    Private Sub lstOrdTree_Answer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstOrdTree_Answer.MouseDown
        ' Dragging is blocked while the answer is shown, so the ordering the user entered cannot
        ' change under a revealed answer.
        If bShowHideAnswer Then
            Exit Sub
        End If
        If lstOrdTree_Answer.Items.Count > 0 Then
            ' False marks the answer list as the drag source, and the DragDrop handlers use this
            ' to choose between moving and reordering.
            bDragQuestion = False
            ' IndexFromPoint returns -1 when the click is not on an item, and the guard below then
            ' starts no drag. Mouse coordinates here are already client-relative.
            indexOfItemUnderMouseToDrag = CShort(lstOrdTree_Answer.IndexFromPoint(e.X, e.Y))
            If indexOfItemUnderMouseToDrag > -1 Then
                strSelectedItem = CStr(lstOrdTree_Answer.Items(indexOfItemUnderMouseToDrag))
                ' DoDragDrop does not return until the drop ends, so the DragDrop handlers have
                ' already used the recorded index and text by the time it returns. The returned
                ' effect is ignored.
                Dim dragEffect As DragDropEffects = Me.DoDragDrop(strSelectedItem, DragDropEffects.All)
            End If
        End If
    End Sub

    Private Sub lstOrdTree_Question_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstOrdTree_Question.MouseDown
        If bShowHideAnswer Then
            Exit Sub
        End If
        If lstOrdTree_Question.Items.Count > 0 Then
            bDragQuestion = True
            indexOfItemUnderMouseToDrag = CShort(lstOrdTree_Question.IndexFromPoint(e.X, e.Y))
            If indexOfItemUnderMouseToDrag > -1 Then
                strSelectedItem = CStr(lstOrdTree_Question.Items(indexOfItemUnderMouseToDrag))
                Dim dragEffect As DragDropEffects = Me.DoDragDrop(strSelectedItem, DragDropEffects.All)
            End If
        End If
    End Sub

    Private Sub lstOrdTree_Answer_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstOrdTree_Answer.DragDrop
        If e.Data.GetDataPresent(DataFormats.StringFormat) Then
            ' An item from the question list is removed from its source index and appended to the
            ' end of the answer list, whatever point it was dropped on.
            If bDragQuestion Then
                lstOrdTree_Question.Items.RemoveAt(indexOfItemUnderMouseToDrag)
                lstOrdTree_Answer.Items.Add(strSelectedItem)
            ElseIf indexOfItemUnderMouseToDrag > -1 And indexOfItemUnderMouseToDrop > -1 Then
                lstOrdTree_Answer.Items.RemoveAt(indexOfItemUnderMouseToDrag)
                lstOrdTree_Answer.Items.Insert(indexOfItemUnderMouseToDrop, strSelectedItem)
            End If
        End If
    End Sub

    Private Sub lstOrdTree_Question_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstOrdTree_Question.DragDrop
        If e.Data.GetDataPresent(DataFormats.StringFormat) Then
            ' Only items dragged from the answer list come back, and they are appended to the
            ' question list. A drag that starts and ends in the question list moves nothing.
            If Not bDragQuestion Then
                lstOrdTree_Answer.Items.RemoveAt(indexOfItemUnderMouseToDrag)
                lstOrdTree_Question.Items.Add(strSelectedItem)
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub lstOrdTree_Answer_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstOrdTree_Answer.DragOver
        ' Allowing every effect is what lets the drop occur at all.
        e.Effect = DragDropEffects.All
        ' Drag coordinates are screen-based, so they are converted to client coordinates before
        ' the hit test. The shared field holds the index from whichever list the cursor was over
        ' most recently.
        Me.indexOfItemUnderMouseToDrop = CShort(lstOrdTree_Answer.IndexFromPoint(lstOrdTree_Answer.PointToClient(New Point(e.X, e.Y))))
    End Sub

    Private Sub lstOrdTree_Question_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstOrdTree_Question.DragOver
        e.Effect = DragDropEffects.All
        Me.indexOfItemUnderMouseToDrop = CShort(lstOrdTree_Question.IndexFromPoint(lstOrdTree_Question.PointToClient(New Point(e.X, e.Y))))
    End Sub

    Private Sub btnUP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ' Moving items is blocked while the answer is displayed.
        If bShowHideAnswer Then
            Exit Sub
        End If
        DaltaTia.intQQType = 1
        If lstOrdTree_Answer.SelectedIndex = -1 Then
            Exit Sub
        End If
        Dim intIndex As Integer = lstOrdTree_Answer.SelectedIndex
        ' intQQType has just been set to 1, so only the SelectedIndex >= 1 test matters here,
        ' which keeps the top item from moving up.
        If DaltaTia.intQQType = 1 AndAlso lstOrdTree_Answer.SelectedIndex >= 1 Then
            ' A copy goes in above the item first, which shifts the original down one place, so it
            ' is then removed at intIndex + 1. For [A,B,C] with B selected: [B,A,B,C], then
            ' [B,A,C], with index 0 selected.
            lstOrdTree_Answer.Items.Insert(intIndex - 1, lstOrdTree_Answer.Items(intIndex))
            lstOrdTree_Answer.Items.RemoveAt(intIndex + 1)
            lstOrdTree_Answer.SelectedIndex = intIndex - 1
        End If
    End Sub

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If bShowHideAnswer Then
            Exit Sub
        End If
        DaltaTia.intQQType = 1
        If lstOrdTree_Answer.SelectedIndex = -1 Then
            Exit Sub
        End If
        Dim intIndex As Integer = lstOrdTree_Answer.SelectedIndex + 1
        ' Count - 1 > SelectedIndex excludes the last item, which has nothing below it to swap
        ' with.
        If DaltaTia.intQQType = 1 AndAlso lstOrdTree_Answer.Items.Count - 1 > lstOrdTree_Answer.SelectedIndex Then
            ' The copy goes in two places below, after the item's current neighbour. Remove then
            ' deletes the first equal string, which is the original as long as no equal text comes
            ' before it. For [A,B,C] with A selected: [A,B,A,C], then [B,A,C], with index 1
            ' selected.
            lstOrdTree_Answer.Items.Insert(lstOrdTree_Answer.SelectedIndex + 2, lstOrdTree_Answer.Items(lstOrdTree_Answer.SelectedIndex))
            lstOrdTree_Answer.Items.Remove(lstOrdTree_Answer.Items(lstOrdTree_Answer.SelectedIndex))
            lstOrdTree_Answer.SelectedIndex = intIndex
        End If
    End Sub

    Private Sub tabQuizzer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabQuizzer.KeyDown
        ' Navigation buttons stay disabled while a key is handled and are re-enabled at the end,
        ' whatever state they were in before.
        btnNext.Enabled = False
        btnPrevious.Enabled = False
        Dim bRadio As Boolean = False
        ' Whether the written question markup contains "radioA" decides if the options are
        ' single-choice radio buttons or multi-choice check boxes.
        bRadio = Not (DaltaTia.strWriteLine.IndexOf("radioA") = -1)
        If Not DaltaTia.bNoteMode Then
            If e.KeyData = (Keys.N Or Keys.Alt) Then
                e.SuppressKeyPress = True
                btnNext_Click(sender, e)
                e.SuppressKeyPress = False
            End If
            ' Alt+P does nothing on the first question position (intPosQID = 1).
            If e.KeyData = (Keys.P Or Keys.Alt) And Not (DaltaTia.intPosQID = 1) Then
                ' Key presses are suppressed only while the button handler runs, and the flag is
                ' cleared again afterwards.
                e.SuppressKeyPress = True
                btnPrevious_Click(sender, e)
                e.SuppressKeyPress = False
            End If
            If e.KeyData = (Keys.X Or Keys.Alt) Then
                e.SuppressKeyPress = True
                btnEndExam_Click(sender, e)
                e.SuppressKeyPress = False
            End If
            If DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Adaptive Or DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Simulated Then
                ' The explanation is fetched from the database and opened in a non-modal window.
                ' bExplanationOpen stops a second press from opening another copy.
                If e.KeyData = (Keys.L Or Keys.Alt) AndAlso Not DaltaTia.bExplanationOpen Then
                    DaltaTia.strExplanation = HTMLBuildExplanation(DaltaTia.QueryFunctionString("SELECT Qq_Explanation FROM Qe_QuestionsHead WHERE Qq_QuestCode = " & DaltaTia.intQuestCode, DaltaTia.APP_CONNECTION_STRING, "Scalar"))
                    Dim frmExpl As New frmExplanation()
                    frmExpl.Show()
                    DaltaTia.bExplanationOpen = True
                End If
                ' Revealing the answer from the keyboard is allowed only in Adaptive mode, while
                ' Mark works in both Adaptive and Simulated modes.
                If DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Adaptive AndAlso e.KeyData = (Keys.S Or Keys.Alt) Then
                    e.SuppressKeyPress = True
                    btnShowAnswer_Click(sender, e)
                    e.SuppressKeyPress = False
                End If
                If e.KeyData = (Keys.M Or Keys.Alt) Then
                    e.SuppressKeyPress = True
                    btnMark_Click(sender, e)
                    e.SuppressKeyPress = False
                End If
            End If
            If DaltaTia.intCurQuestionType = DaltaTia.QuestionType.MultipleChoice Then
                ' KeyCode ignores modifier keys, so Shift+A or Alt+A also toggles option A. With
                ' check boxes, each letter flips only its own flag among RA through RG.
                If e.KeyCode = Keys.A Then
                    If Not bRadio Then
                        If Not CheckBoxA.Checked Then
                            CheckBoxA.Checked = True
                            RA = True
                        Else
                            CheckBoxA.Checked = False
                            RA = False
                        End If
                    ElseIf Not RadioButtonA.Checked Then
                        RadioButtonA.Checked = True
                        RA = True
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    Else
                        ' Pressing the letter of the radio button that is already checked unchecks
                        ' it and clears every flag, leaving no option chosen.
                        RadioButtonA.Checked = False
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    End If
                End If
                ' The branches for B through G follow the same pattern as A, each with its own
                ' check box, radio button and flag.
                If e.KeyCode = Keys.B Then
                    If Not bRadio Then
                        If Not CheckBoxB.Checked Then
                            CheckBoxB.Checked = True
                            RB = True
                        Else
                            CheckBoxB.Checked = False
                            RB = False
                        End If
                    ElseIf Not RadioButtonB.Checked Then
                        RadioButtonB.Checked = True
                        RA = False
                        RB = True
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    Else
                        RadioButtonB.Checked = False
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    End If
                End If
                If e.KeyCode = Keys.C Then
                    If Not bRadio Then
                        If Not CheckBoxC.Checked Then
                            CheckBoxC.Checked = True
                            RC = True
                        Else
                            CheckBoxC.Checked = False
                            RC = False
                        End If
                    ElseIf Not RadioButtonC.Checked Then
                        RadioButtonC.Checked = True
                        RA = False
                        RB = False
                        RC = True
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    Else
                        RadioButtonC.Checked = False
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    End If
                End If
                If e.KeyCode = Keys.D Then
                    If Not bRadio Then
                        If Not CheckBoxD.Checked Then
                            CheckBoxD.Checked = True
                            RD = True
                        Else
                            CheckBoxD.Checked = False
                            RD = False
                        End If
                    ElseIf Not RadioButtonD.Checked Then
                        RadioButtonD.Checked = True
                        RA = False
                        RB = False
                        RC = False
                        RD = True
                        RE = False
                        RF = False
                        RG = False
                    Else
                        RadioButtonD.Checked = False
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    End If
                End If
                If e.KeyCode = Keys.E Then
                    If Not bRadio Then
                        If Not CheckBoxE.Checked Then
                            CheckBoxE.Checked = True
                            RE = True
                        Else
                            CheckBoxE.Checked = False
                            RE = False
                        End If
                    ElseIf Not RadioButtonE.Checked Then
                        RadioButtonE.Checked = True
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = True
                        RF = False
                        RG = False
                    Else
                        RadioButtonE.Checked = False
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    End If
                End If
                If e.KeyCode = Keys.F Then
                    If Not bRadio Then
                        If Not CheckBoxF.Checked Then
                            CheckBoxF.Checked = True
                            RF = True
                        Else
                            CheckBoxF.Checked = False
                            RF = False
                        End If
                    ElseIf Not RadioButtonF.Checked Then
                        RadioButtonF.Checked = True
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = True
                        RG = False
                    Else
                        RadioButtonF.Checked = False
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    End If
                End If
                If e.KeyCode = Keys.G Then
                    If Not bRadio Then
                        If Not CheckBoxG.Checked Then
                            CheckBoxG.Checked = True
                            RG = True
                        Else
                            CheckBoxG.Checked = False
                            RG = False
                        End If
                    ElseIf Not RadioButtonG.Checked Then
                        RadioButtonG.Checked = True
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = True
                    Else
                        RadioButtonG.Checked = False
                        RA = False
                        RB = False
                        RC = False
                        RD = False
                        RE = False
                        RF = False
                        RG = False
                    End If
                End If
            End If
        End If
        btnNext.Enabled = True
        btnPrevious.Enabled = True
        ' Redraws the HTML question view after any selection change made above.
        HTMLUI_Questions.Refresh()
    End Sub
End Class
