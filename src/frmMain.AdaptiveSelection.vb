Imports AltaVim.WinForms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds User_Selection_Adaptive from the category tree and the filter panel. It numbers the
    ''' rows into a quiz order, then either opens frmQuizzer or reports that nothing matched. With
    ''' chkAdvance off, the set is every priority 1, 2 and 3 question of the checked categories and
    ''' their chapters, shuffled and cut to trkAdaptive.Value. With it on, the set comes from the
    ''' word search or from the option flag and is never cut.
    ''' </summary>
    Private Sub BuildUserSelectionAdaptive()
        ' enumCatCount indexes the category nodes under the root. Only one of the branches below
        ' runs, and each walks the categories from index 0 with this same counter, so it never
        ' needs resetting.
        Dim enumCatCount As Int16 = 0
        ' enumQCount is declared without a value, so it starts at 0 like any Int16 local. The
        ' advanced branches use it as the next SeqID while inserting, and the renumbering pass
        ' reuses it as its own counter after setting it back to 0.
        Dim enumQCount As Int16
        ' enumCatCode is set from a category node's tag and written into the CatCode column of
        ' every row inserted while that category is processed, chapter rows included.
        Dim enumCatCode As Int16
        Dim ectAdaptiveTreeNode As ExtendedTreeNode
        Dim bMarked As Boolean
        Dim enumChildCount As Int16
        Dim intCurrentSeqID As Integer
        Dim strSQL As String
        ' rstAdaptive reads the text search, and rstAdaptiveSelect reads Adaptive_Priority for
        ' every priority, chapter and filter query. rstAdaptiveSelect2 drives the renumbering
        ' pass. Each reader is read to the end and closed before its variable receives the next
        ' one.
        Dim rstAdaptive As IDataReader
        Dim rstAdaptiveSelect As IDataReader
        Dim rstAdaptiveSelect2 As IDataReader
        ' strOptionFlag is filled only in the filter path. The renumbering test below searches it
        ' for "SortBy=1", so the empty flag left by the non-advanced and word-search paths always
        ' leads to the shuffle.
        Dim strOptionFlag As String
        ' strChapFilter holds a chapter node's tag text and is read only in the non-advanced
        ' branch.
        Dim strChapFilter As String
        ' The chapter number is converted to Integer and then stored in this Int16, so it must
        ' also fit Int16.
        Dim enumChapterCode As Int16
        ''mark all the questions as not learned.
        bMarked = False
        strOptionFlag = ""
        intCurrentSeqID = 1
        ' CheatFlag is cleared on this user's rows for the product before any selection is made.
        QueryFunctionString("UPDATE Adaptive_Priority SET CheatFlag = 0 WHERE ProductID='" & APP_PRODUCT_ID & "' And User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")
        ' Empties the table for every user, not just the current one. The unfiltered trim and
        ' count further down depend on the table holding only this build's rows.
        strSQL = "DELETE * FROM User_Selection_Adaptive"
        ' APP_PRODUCT_ID is quoted as text in every query of this method, while intCurrentUserID
        ' and the numeric codes are written unquoted.
        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")

        ' Marked is reset the same way, for this user and product only.
        QueryFunctionString("UPDATE Adaptive_Priority SET Marked=0 WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", APP_DALTATIA_STRING, "NonQuery")

        ' Doubling single quotes keeps the search text from closing the LIKE literal built in the
        ' word search. The result is written back into the text box itself.
        txtAdvanceWordSrc.Text = txtAdvanceWordSrc.Text.Replace("'", "''")
        ' & becomes + before the text goes into the LIKE pattern, and this too is written back
        ' into the text box.
        txtAdvanceWordSrc.Text = txtAdvanceWordSrc.Text.Replace("&", "+")
        ' In this path strOptionFlag stays empty and chkAdvance is off, so both the renumbering
        ' pass and the trim below run on whatever rows these loops insert.
        If chkAdvance.Checked = False Then
            bMarked = True
            ' The loop ends when the indexer returns Nothing past the last category, so it depends
            ' on the ExtendedTreeView collection answering that way. Nodes(0) is taken to be the
            ' single root whose children are the categories.
            Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                ' DoEvents lets the form repaint and process queued messages during the long
                ' insert loops.
                Application.DoEvents()
                ' The node is fetched again by the same index the loop test used. The chapter
                ' block further down reaches the category through the tree again rather than
                ' through this variable.
                ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)
                ' An unchecked category adds nothing: neither its own questions nor those of
                ' checked chapters beneath it, since the chapter loop sits inside this test.
                If ectAdaptiveTreeNode.Checked = True Then
                    ''code to build user selection with promise1 Questions categories
                    If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                        ' The tag must be a whole number that fits Int16. Anything else throws
                        ' here and ends the build with the table already cleared.
                        enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                        ' ChapterCode=0 limits this to questions filed directly under the
                        ' category; chapter questions come from the child loop below. The three
                        ' queries insert priority 1, then 2, then 3, each in SortingFix order.
                        strSQL = "SELECT QuestionID FROM Adaptive_Priority WHERE CatCode=" & enumCatCode & " AND ChapterCode=0 AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND PRIORITY=1 ORDER BY SortingFix"
                        ' The query is limited to this user and product, so another user's
                        ' priorities never enter the selection, even though the table being filled
                        ' was emptied for everyone.
                        rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                        ' Each row read becomes one insert. A category with no ChapterCode=0 rows
                        ' at this priority inserts nothing, and the next priority is queried.
                        Do While rstAdaptiveSelect.Read
                            ' This DoEvents runs once per inserted row, so the window keeps
                            ' responding even for a category with many questions. The filter cases
                            ' further down call it only once per category.
                            Application.DoEvents()
                            ' SeqID is written as enumQCount, which this branch never increments,
                            ' so every row here starts at 0. The renumbering pass after the
                            ' selection is what gives these rows 1 to N. Without it the trim at
                            ' the end would remove nothing, since 0 is never greater than the
                            ' slider value.
                            strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                            ' Every row in this branch gets SeqID enumQCount, the category's
                            ' CatCode, an empty SelectedAnswers string and a RandomAnswerSeq from
                            ' RandomNumber(1, 6). That last value is the only key the renumbering
                            ' pass sorts on.
                            QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                        Loop
                        ' The reader is closed before the variable is reused for the next
                        ' priority, so only one Adaptive_Priority reader is open at a time here.
                        rstAdaptiveSelect.Close()
                        ' The priority 2 and 3 queries differ from the first only in the Priority
                        ' value. The renumbering orders by RandomAnswerSeq alone, so this
                        ' priority-then-SortingFix insertion order does not decide the final quiz
                        ' order.
                        strSQL = "SELECT QuestionID FROM Adaptive_Priority WHERE CatCode=" & enumCatCode & " AND ChapterCode=0 AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND PRIORITY=2 ORDER BY SortingFix"
                        rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                        Do While rstAdaptiveSelect.Read
                            Application.DoEvents()
                            strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                            QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                        Loop
                        rstAdaptiveSelect.Close()
                        ' No Priority value other than 1, 2 or 3 is queried in this branch, so
                        ' such rows never enter a non-advanced build.
                        strSQL = "SELECT QuestionID FROM Adaptive_Priority WHERE CatCode=" & enumCatCode & " AND ChapterCode=0 AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND PRIORITY=3 ORDER BY SortingFix"
                        rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                        Do While rstAdaptiveSelect.Read
                            Application.DoEvents()
                            strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                            QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                        Loop
                        ' After the three passes, the category's own questions are in the table
                        ' with SeqID 0. Its checked chapters follow.
                        rstAdaptiveSelect.Close()

                    End If
                    ' Only the checked chapters of the category are taken, as GetAdaptiveCount
                    ' counts them. This block runs even when the category's own tag held a "-".
                    If exTree_Adaptive.Nodes(0).Nodes(enumCatCount).Nodes.Count > 0 Then
                        ' The loop bound is evaluated once, from the chapter count when the loop
                        ' begins.
                        For enumChildCount = 0 To exTree_Adaptive.Nodes(0).Nodes(enumCatCount).Nodes.Count - 1
                            Application.DoEvents()
                            ' Continue For skips an unchecked chapter without any database call.
                            If Not exTree_Adaptive.Nodes(0).Nodes(enumCatCount).Nodes(enumChildCount).Checked Then Continue For
                            ' The tag is assigned to a String here. If a checked chapter node has
                            ' no tag, the IndexOf call below throws, and the build stops with the
                            ' table partly filled.
                            strChapFilter = exTree_Adaptive.Nodes(0).Nodes(enumCatCount).Nodes(enumChildCount).Tag
                            ' The chapter code is the text after the first "-", so a tag of "3-12"
                            ' gives 12. A tag with no "-" yields the whole tag, since IndexOf
                            ' returns -1 and Substring(0) is the full string.
                            enumChapterCode = CType(strChapFilter.Substring(strChapFilter.IndexOf("-") + 1), Integer)
                            ' The chapter queries filter on ChapterCode without CatCode. If
                            ' chapters under two categories share a code, checking either one
                            ' picks up the rows of both.
                            strSQL = "SELECT QuestionID FROM Adaptive_Priority WHERE ChapterCode=" & CType(enumChapterCode, Int16) & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND Priority =1 ORDER BY SortingFix"
                            rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                            ''Need to get Question from the master database and write them into the User_Selection Adaptive;
                            Do While rstAdaptiveSelect.Read
                                Application.DoEvents()
                                ' CatCode here is whatever enumCatCode last held. That is the
                                ' parent category's code when its tag had no "-"; otherwise it is
                                ' the code of an earlier checked category, or 0 if there was none.
                                strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                            Loop
                            rstAdaptiveSelect.Close()

                            ' Second pass for the same chapter, priority 2, after all its priority
                            ' 1 rows are in.
                            strSQL = "SELECT QuestionID FROM Adaptive_Priority WHERE ChapterCode=" & CType(enumChapterCode, Int16) & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND Priority =2 ORDER BY SortingFix"
                            rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                            ''Need to get Question from the master database and write them into the User_Selection Adaptive;
                            Do While rstAdaptiveSelect.Read
                                Application.DoEvents()
                                strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                            Loop
                            rstAdaptiveSelect.Close()

                            ' Last pass, priority 3. As for the categories, other priority values
                            ' are not taken.
                            strSQL = "SELECT QuestionID FROM Adaptive_Priority WHERE ChapterCode=" & CType(enumChapterCode, Int16) & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND Priority =3 ORDER BY SortingFix"
                            rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                            ''Need to get Question from the master database and write them into the User_Selection Adaptive;
                            Do While rstAdaptiveSelect.Read
                                Application.DoEvents()
                                strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                            Loop
                            ' Closed before the next chapter reuses the variable.
                            rstAdaptiveSelect.Close()
                        Next enumChildCount
                    End If
                End If
                ' The counter advances on every node, checked or not, so the Do Until test moves
                ' on to the next category.
                enumCatCount += 1
            Loop
        Else
            ' A non-empty search replaces the filter options entirely. The option flag stays
            ' empty, so the result is shuffled below but never trimmed.
            If txtAdvanceWordSrc.Text.Length > 0 Then
                ' The search covers only checked categories. Chapter nodes are never looked at,
                ' and the category limit is Qq_CatCode alone.
                Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))
                    Application.DoEvents()
                    ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)
                    If ectAdaptiveTreeNode.Checked = True Then
                        ' Unlike the non-advanced path, a tag containing "-" skips the category
                        ' completely here, since this branch has no chapter loop.
                        If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                            enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                            ' The search reads Qe_QuestionsHead through APP_CONNECTION_STRING
                            ' rather than Adaptive_Priority. It therefore ignores priority and
                            ' notes, matches the text anywhere in Qq_Quest_Desc, and stores
                            ' Qq_QuestCode as QuestionID.
                            strSQL = "SELECT Qq_QuestCode "
                            strSQL += " FROM Qe_QuestionsHead"
                            ' The pattern uses the rewritten text, so a search for R&D is sent as
                            ' '%R+D%' and matches only descriptions containing "R+D". Because the
                            ' text box keeps the rewritten text, each new build doubles quotes
                            ' again: O'Neil becomes O''Neil, then O''''Neil.
                            strSQL += " WHERE Qq_CatCode=" & enumCatCode & " AND Qq_Quest_Desc LIKE '%" & txtAdvanceWordSrc.Text & "%'"
                            ' The search reads through APP_CONNECTION_STRING while the inserts use
                            ' APP_DALTATIA_STRING. rstAdaptive stays open while every insert of
                            ' its category runs.
                            rstAdaptive = GetReader(APP_CONNECTION_STRING, strSQL)
                            Do While rstAdaptive.Read
                                ' enumQCount is Int16, so more than 32,767 inserted rows overflow
                                ' and throw. The count carries on across categories, giving one
                                ' SeqID run for the whole set.
                                enumQCount = enumQCount + 1
                                ' SeqID here already runs 1, 2, 3 in search order across all
                                ' categories. With the flag empty, the renumbering pass replaces
                                ' these numbers.
                                strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptive("Qq_QuestCode"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                            Loop
                            ' Closed before the next category opens a new reader on the same
                            ' variable.
                            rstAdaptive.Close()
                        End If
                    End If
                    ' Advances on every node, as in the non-advanced loop.
                    enumCatCount += 1
                Loop
            Else
                'No Content in WordSrch, so system has to select based on filter

                strOptionFlag = SetOptionFlag()
                ' The string from SetOptionFlag is matched literally, so a combination not listed
                ' here inserts nothing and ends in the "no questions" message. The flag's Priority
                ' digit is not the stored Priority value. Flag 1 selects Priority=2, flag 2
                ' selects Priority=1, flag 3 selects Priority=3, and flag 0 applies no priority
                ' filter.
                Select Case strOptionFlag
                    ' Notes only, with no priority filter: every noted question of each checked
                    ' category.
                    Case "Notes=1SortBy=0Priority=0WordSearch=0"
                        ' The filter cases test CatCode with no ChapterCode condition. Unlike the
                        ' non-advanced path, they therefore also take rows whose ChapterCode is
                        ' non-zero, and chapter check marks play no part.
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    ' GROUP BY QuestionID returns each question once, even if
                                    ' several Adaptive_Priority rows for this user and category
                                    ' share it. The ORDER BY variants in other cases do not
                                    ' collapse such rows.
                                    strSQL += " WHERE CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 GROUP BY QuestionID"
                                    ' The filter cases read and insert through the same
                                    ' APP_DALTATIA_STRING connection string.
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        ' In every filter case enumQCount carries on across
                                        ' categories, so SeqIDs run 1 to N over the whole set in
                                        ' insertion order. They are final only where the
                                        ' renumbering is skipped.
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=0, SortBy=1, Priority=1 takes all priority 2 rows of each checked
                    ' category, noted or not. The flag holds "SortBy=1", so the renumbering is
                    ' skipped and the SeqIDs given here stand.
                    Case "Notes=0SortBy=1Priority=1WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    ' CatCode is fixed by the WHERE clause, so this ORDER BY sets
                                    ' no order within the category; rows come in whatever order
                                    ' the database returns.
                                    strSQL += " WHERE Priority=2 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY CatCode "
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        ' Without GROUP BY, a question with several matching rows
                                        ' is inserted once per row, each with its own SeqID.
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=1, SortBy=0, Priority=1 takes the noted priority 2 questions, one row
                    ' per question. SortBy=0 leaves the rows to the renumbering pass, which
                    ' shuffles them.
                    Case "Notes=1SortBy=0Priority=1WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=2 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 GROUP BY QuestionID"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=1, SortBy=0, Priority=2 takes the noted priority 1 questions, grouped
                    ' the same way and shuffled afterwards.
                    Case "Notes=1SortBy=0Priority=2WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=1 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 GROUP BY QuestionID"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=1, SortBy=0, Priority=3 takes the noted priority 3 questions, grouped
                    ' and then shuffled.
                    Case "Notes=1SortBy=0Priority=3WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=3 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 GROUP BY QuestionID"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=0, SortBy=1, Priority=3 takes every priority 3 row of each checked
                    ' category. Like the priority 2 variant above, the rows keep the order read,
                    ' with no shuffle.
                    Case "Notes=0SortBy=1Priority=3WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=3 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY CatCode "
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=1, SortBy=1, Priority=1 takes the noted priority 2 questions, one row
                    ' each, numbered in read order.
                    Case "Notes=1SortBy=1Priority=1WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=2 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 GROUP BY QuestionID"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                        ' Jumping to ExitPoint skips steps that would not run here anyway.
                        ' SortBy=1 already bypasses the shuffle, and the trim only runs with
                        ' chkAdvance off.
                        GoTo ExitPoint
                    ' Notes=1, SortBy=1, Priority=2 takes the noted priority 1 questions. No jump
                    ' follows, but the result is the same: the "SortBy=1" test skips the
                    ' renumbering, and the trim needs chkAdvance off.
                    Case "Notes=1SortBy=1Priority=2WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=1 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 GROUP BY QuestionID"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=0, SortBy=1, Priority=2 takes every priority 1 row, in read order and
                    ' not shuffled.
                    Case "Notes=0SortBy=1Priority=2WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=1 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY CatCode "
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=0, SortBy=2, Priority=2 reads every priority 1 row in SortingFix
                    ' order. No jump follows, and "SortBy=2" does not contain "SortBy=1", so the
                    ' renumbering pass reshuffles the rows.
                    Case "Notes=0SortBy=2Priority=2WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    ' SortingFix sets the insertion order and the SeqIDs given
                                    ' during the inserts, but the renumbering overwrites both.
                                    strSQL += " WHERE Priority=1 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY SortingFix "
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=1, SortBy=1, Priority=3 takes the noted priority 3 questions, one row
                    ' each, left in read order.
                    Case "Notes=1SortBy=1Priority=3WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=3 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 GROUP BY QuestionID"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                        ' Same as the Notes=1 SortBy=1 Priority=1 case: with SortBy=1 in an
                        ' advanced build, the skipped steps would not run.
                        GoTo ExitPoint
                    ' Notes=1, SortBy=2, Priority=1 takes the noted priority 2 rows in SortingFix
                    ' order. There is no grouping, so a question with two noted rows is inserted
                    ' twice.
                    Case "Notes=1SortBy=2Priority=1WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=2 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 ORDER BY SortingFix "
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                        ' The jump skips the shuffle that SortBy=2 would otherwise get, so these
                        ' rows keep the SortingFix insertion order with SeqIDs 1 to N.
                        GoTo ExitPoint
                    ' Notes=1, SortBy=2, Priority=2 takes the noted priority 1 rows in SortingFix
                    ' order, ungrouped.
                    Case "Notes=1SortBy=2Priority=2WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=1 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 ORDER BY SortingFix "
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                        ' As in the case above, the jump keeps the SortingFix insertion order with
                        ' SeqIDs 1 to N instead of shuffling.
                        GoTo ExitPoint
                    ' Notes=1, SortBy=2, Priority=3 takes the noted priority 3 rows in SortingFix
                    ' order. Unlike the two cases before it, no jump follows, so these rows pass
                    ' through the renumbering and are shuffled.
                    Case "Notes=1SortBy=2Priority=3WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=3 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND HasNote=1 ORDER BY SortingFix"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=0, SortBy=2, Priority=3 takes every priority 3 row in SortingFix
                    ' order, then the renumbering pass shuffles them.
                    Case "Notes=0SortBy=2Priority=3WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=3 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY SortingFix"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=0, SortBy=0, Priority=3 takes the priority 3 questions, one row each,
                    ' then shuffles them.
                    Case "Notes=0SortBy=0Priority=3WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=3 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' GROUP BY QuestionID"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=0, SortBy=0, Priority=2 takes the priority 1 questions, one row each,
                    ' then shuffles them.
                    Case "Notes=0SortBy=0Priority=2WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=1 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' GROUP BY QuestionID "
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=0, SortBy=2, Priority=1 takes every priority 2 row in SortingFix
                    ' order, then shuffles them, as in the other Notes=0 SortBy=2 cases.
                    Case "Notes=0SortBy=2Priority=1WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=2 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY SortingFix"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Notes=0, SortBy=0, Priority=1 takes the priority 2 questions, one row each,
                    ' then shuffles them.
                    Case "Notes=0SortBy=0Priority=1WordSearch=0"
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE Priority=2 AND CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' GROUP BY QuestionID"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                    ' Priority=0 applies no priority or note filter, so every question of each
                    ' checked category is taken, in insertion order.
                    Case "Notes=0SortBy=1Priority=0WordSearch=0"
                        ' Without a Priority filter, rows of any priority value are taken,
                        ' including values outside 1 to 3 that the non-advanced path never
                        ' selects.
                        Do Until IsNothing(exTree_Adaptive.Nodes(0).Nodes(enumCatCount))

                            Application.DoEvents()
                            ectAdaptiveTreeNode = exTree_Adaptive.Nodes(0).Nodes(enumCatCount)

                            If ectAdaptiveTreeNode.Checked = True Then
                                If CType(ectAdaptiveTreeNode.Tag, String).IndexOf("-") = -1 Then
                                    enumCatCode = CType(ectAdaptiveTreeNode.Tag, Integer)
                                    strSQL = "SELECT QuestionID "
                                    strSQL += " FROM Adaptive_Priority"
                                    strSQL += " WHERE CatCode=" & enumCatCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY CatCode"
                                    rstAdaptiveSelect = GetReader(APP_DALTATIA_STRING, strSQL)
                                    Do While rstAdaptiveSelect.Read
                                        enumQCount = enumQCount + 1
                                        strSQL = "INSERT INTO User_Selection_Adaptive(User_ID,SeqID,QuestionID, CatCode, RandomAnswerSeq,SelectedAnswers) VALUES(" & intCurrentUserID & "," & enumQCount & "," & CType(rstAdaptiveSelect("QuestionID"), Integer) & "," & enumCatCode & "," & RandomNumber(1, 6) & ",'')"
                                        QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
                                    Loop
                                    rstAdaptiveSelect.Close()
                                End If
                            End If
                            enumCatCount += 1
                        Loop
                        ' With SortBy=1 in an advanced build, neither the shuffle nor the trim
                        ' would run, so the jump changes no rows.
                        GoTo ExitPoint
                End Select
            End If
        End If
        ''The below if condition, has to be applied only after the question selection logic
        If InStr(strOptionFlag, "SortBy=1") = 0 Then

            ' Numbering restarts at 1; the selection branches leave enumQCount at their own count.
            enumQCount = 0
            ' Rows are read in RandomAnswerSeq order and numbered 1, 2, 3 in that order, which is
            ' what shuffles them. Rows sharing a RandomAnswerSeq come back in whatever order the
            ' database returns. Example: three rows holding 4, 1 and 6 get SeqIDs 2, 1 and 3.
            strSQL = "SELECT QuestionID FROM User_Selection_Adaptive WHERE User_ID=" & intCurrentUserID & " ORDER BY RandomAnswerSeq"
            ' This pass runs for every non-advanced build, every word search, and each filter case
            ' whose flag lacks "SortBy=1" and that does not jump. It reads every row of this user,
            ' whichever branch inserted it.
            rstAdaptiveSelect2 = GetReader(APP_DALTATIA_STRING, strSQL)
            Do While rstAdaptiveSelect2.Read
                ' DoEvents runs once per renumbered row here as well.
                Application.DoEvents()
                ' enumQCount was set back to 0 above, so the first row read gets 1. In the
                ' non-advanced branch, this turns rows that all held 0 into 1 to N.
                enumQCount = enumQCount + 1
                ' The update matches on QuestionID and User_ID, not on the single row. A question
                ' inserted more than once has all its rows set to each new number in turn and ends
                ' with the last one. A fresh RandomAnswerSeq is written as well, so the stored
                ' value no longer reflects the order just used.
                strSQL = "UPDATE User_Selection_Adaptive SET SeqID = " & enumQCount & ",RandomAnswerSeq =" & RandomNumber(1, 6) & " WHERE QuestionID = " & CType(rstAdaptiveSelect2("QuestionID"), Integer) & " AND User_ID=" & intCurrentUserID
                ' Because the update matches by QuestionID, repeated questions can leave gaps.
                ' Rows read as A, B, A end with both A rows at 3 and B at 2, and no row keeps 1.
                QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
            Loop
            ' Closed before the trim and the count query run.
            rstAdaptiveSelect2.Close()
        End If
        ' The trim uses trkAdaptive.Value directly. With a value of 0, every renumbered row has a
        ' SeqID above it, so all rows are deleted and the build ends in the no-questions message.
        If chkAdvance.Checked = False Then
            ' Only the non-advanced set is trimmed, keeping SeqIDs 1 to trkAdaptive.Value; 80 rows
            ' with the slider at 25 leave 25. This must run after the renumbering, because before
            ' it SeqID is 0 on these rows. The delete has no User_ID filter and relies on the
            ' table having been emptied at the start.
            QueryFunctionString("DELETE * FROM User_Selection_Adaptive WHERE SeqID >" & trkAdaptive.Value, APP_DALTATIA_STRING, "NonQuery")
        End If

' Every path arrives here: by falling through after the shuffle and trim, or by the GoTo from the
' filter cases that jump past them.
ExitPoint:
        ' The count has no User_ID filter either; it counts every row left in the table, which
        ' after the clear at the start is only this build's selection. COUNT(SeqID) skips rows
        ' whose SeqID is null.
        intQuestTotal = QueryFunctionInt32("SELECT COUNT(SeqID) FROM User_Selection_Adaptive", APP_DALTATIA_STRING, "Scalar")
        ' The cursor is restored and btnBeginAdaptive and pnlAdvanceAdaptive are re-enabled so the
        ' user can change the selection. bNoData records that the build produced nothing.
        If intQuestTotal = 0 Then
            Me.Cursor = Cursors.Arrow
            btnBeginAdaptive.Enabled = True
            pnlAdvanceAdaptive.Enabled = True
            ' MessageBox.Show is modal, so bNoData is set to True only after the user closes the
            ' message.
            MessageBox.Show("Sorry, no questions meet that search criteria.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            bNoData = True
        Else
            ' In this branch btnBeginAdaptive and pnlAdvanceAdaptive are not re-enabled; they keep
            ' whatever state they had when the build began.
            Me.Cursor = Cursors.Arrow
            bNoData = False
            ' Show is modeless, so this method returns as soon as the quiz window opens.
            Dim dlgQuiz As New frmQuizzer
            dlgQuiz.Show()
        End If
    End Sub
End Class
