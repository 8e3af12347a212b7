#Region " IMPORTS "
Imports System.IO ' Used for StreamReader/StreamWriter functions
Imports DevExpress.XtraCharts
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " COMMON BETWEEN MASTER AND LITE "

    Private PD As Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument    ' The HTML UI Print Document member.
    Private WithEvents btnBeginSimExam As RibbonStyle.RibbonMenuButton
    Friend WithEvents cmbSimTitle As System.Windows.Forms.ComboBox
    Private strArrCorrectInCat(59) As String    ' Array to hold all the category info; 60 slots, as many as the report reads
    Friend WithEvents chkAdvance As System.Windows.Forms.CheckBox
    Friend WithEvents exTree_Adaptive As AltaVim.WinForms.ExtendedTreeView
    Friend WithEvents lblAdaptiveCount As System.Windows.Forms.Label
    Friend WithEvents trkAdaptive As System.Windows.Forms.TrackBar
    Friend WithEvents lblPretestCount As System.Windows.Forms.Label
    Friend WithEvents htmlui_Pretest As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Private WithEvents ChartControl1 As DevExpress.XtraCharts.ChartControl
    ' Totals, etc.
    Private TotalSum As Integer                 ' Total percentage correct for the Pretest assessment
    Private intTotalAdaptive As Short           ' Holds the total value of objectives displayed in ExTree
    '
    Private intCorrectForHistory As Integer                 ' Keeps record for Adaptive_Pass_History Table
    Private intWrongForHistory As Integer                   ' Keeps record for Adaptive_Pass_History Table
    Private intNotAnsweredForHistory As Integer             ' Keeps record for Adaptive_Pass_History Table
    Private intTotalAdaptiveQuestions As Short    ' Holds the current number of questions with ExTree

    Private Function GetCurrentPass() As Integer
        Dim strSQLstatement As String
        Dim intCurrentPass As Integer
        strSQLstatement = "SELECT CurrentPass FROM Adaptive_Pass_History WHERE HasPassed=0 AND User_ID= " & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY CurrentPass"
        intCurrentPass = QueryFunctionInt32(strSQLstatement, APP_DALTATIA_STRING, "Scalar")
        ' With no unpassed row for this user and product, the result is 0, which is treated as the
        ' first pass. Rows are ordered so the lowest pass not yet passed comes first.
        If intCurrentPass = 0 Then
            intCurrentPass = 1
            UpdatePassMarker(intCurrentPass)
        Else
            UpdatePassMarker(intCurrentPass)
        End If
        Return intCurrentPass
    End Function

    Public Sub SetHasPassed(CurrentPass As Integer, Passed As Integer)
        Dim strstmt As String
        strstmt = "UPDATE Adaptive_Pass_History SET HasPassed=" & Passed & " WHERE User_ID= " & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND CurrentPass=" & CurrentPass
        QueryFunctionInt32(strstmt, APP_DALTATIA_STRING, "NonQuery")
    End Sub

    Private Sub UpdatePassHistory()
        Dim strstmt As String
        ' Pass_Score divides by intTotalAdaptive, the count of every non-xxx question, not by
        ' intTotalAdaptiveQuestions; 12 correct over 40 gives 30. If intTotalAdaptive is 0 the
        ' quotient is not finite and CInt throws, so GetTotalAdaptive must run first. The pass
        ' counts as taken, which the historical analysis asks for, once a question is answered.
        strstmt = "UPDATE Adaptive_Pass_History SET TotalAdaptive=" & intTotalAdaptiveQuestions & ", Pass_Score=" & CInt((intCorrectForHistory / intTotalAdaptive) * 100) & ", Pass_Correct=" & intCorrectForHistory & ", Pass_Wrong=" & intWrongForHistory & ", Pass_NoAnswer=" & intNotAnsweredForHistory & ", Taken=" & IIf(intNotAnsweredForHistory < intTotalAdaptiveQuestions, 1, 0) & " WHERE User_ID= " & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND CurrentPass=" & intCurrentPass
        QueryFunctionString(strstmt, APP_DALTATIA_STRING, "NonQuery")
    End Sub

    Public Sub UpdatePassMarker(ByVal intPass As Integer)
        ' This sub will update the pass marker on the Adaptive Main chart control
        Dim imgPass As Bitmap
        ' Only passes 1 to 3 have marker images; any other value leaves the current chart
        ' background in place.
        Select Case intPass
            Case 1
                imgPass = Bitmap.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("AldaLin.Pass-Marker-1.png"))
                CType(CType(ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).DefaultPane, XYDiagramPaneBase).BackImage.Image = imgPass
            Case 2
                imgPass = Bitmap.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("AldaLin.Pass-Marker-2.png"))
                CType(CType(ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).DefaultPane, XYDiagramPaneBase).BackImage.Image = imgPass
            Case 3
                imgPass = Bitmap.FromStream(System.Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream("AldaLin.Pass-Marker-3.png"))
                CType(CType(ChartControl1.Diagram, DevExpress.XtraCharts.XYDiagram).DefaultPane, XYDiagramPaneBase).BackImage.Image = imgPass
        End Select
    End Sub

#Region " xxxPretest code "

    Private Sub GradePretest()
        ' This sub routine will grade the pretest assessment and log the pretest 
        ' history to the database for each category
        Dim PercentScore As Short        ' variable "PercentScore" is the sum of all the selected test questions
        Dim CorrectInCat As Short        ' Variable used to hold the number of correct questions for each category
        Dim ActualQuesInCat As Short     ' Variable to hold the actual number of questions selected by the student for each category
        Dim intCatCount As Short         ' Variable to hold the loop count depending on the number of categories 
        Dim dReader As IDataReader       ' Obtains the categories from the User_Selection_Pretest Table
        Dim strSQLstatement As String    ' String to hold the SQL statement from the database

        ' Delete all records from the Pretest_History Table for the user and product before adding new
        strSQLstatement = "DELETE * FROM Pretest_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"

        ' Old rows are deleted first so a regrade replaces rather than appends. This must come
        ' before the inserts, since the later TotalScore update targets every row for the user and
        ' product.
        QueryFunctionString(strSQLstatement, APP_DALTATIA_STRING, "NonQuery")

        ' Create the new dataset that pulls the categories the user checked from the User_Selection_Pretest Table
        strSQLstatement = "SELECT CatCode FROM User_Selection_Pretest WHERE User_ID=" & intCurrentUserID & " GROUP BY CatCode ORDER BY CatCode ASC"
        dReader = GetReader(APP_DALTATIA_STRING, strSQLstatement)
        TotalSum = 0

        ' Loop through each record to get data to calculate for scores
        While dReader.Read
            CorrectInCat = QueryFunctionInt32("SELECT COUNT(AnswerCode) FROM User_Selection_Pretest WHERE AnswerCode = 'C' AND CatCode = " & dReader("CatCode") & " AND User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "Scalar")
            ActualQuesInCat = QueryFunctionInt32("SELECT COUNT(CatCode) FROM User_Selection_Pretest WHERE CatCode = " & dReader("CatCode") & " AND User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "Scalar")

            ' DoEvents keeps the form painting during the loop, but it also dispatches user input,
            ' so other handlers can run before grading ends.
            System.Windows.Forms.Application.DoEvents()

            If CorrectInCat = ActualQuesInCat Then
                PercentScore = 100
            ElseIf CorrectInCat <> 0 Then
                ' CInt rounds halves to even: 7 of 9 gives 78, 1 of 8 gives 12 (from 12.5).
                PercentScore = CInt(CorrectInCat / ActualQuesInCat * 100)
            Else
                PercentScore = 0
            End If

            TotalSum = TotalSum + CorrectInCat

            ' The CatCode stored is the category's position in the sorted list plus one, not its
            ' real code. History rows are numbered 1..n in ascending CatCode order, matching
            ' strArrCorrectInCat index plus one.
            strSQLstatement = "INSERT INTO Pretest_History (ProductID,User_ID,CatCode,CatScore) VALUES('" & APP_PRODUCT_ID & "'," & intCurrentUserID & "," & intCatCount + 1 & "," & PercentScore & ")"
            QueryFunctionString(strSQLstatement, APP_DALTATIA_STRING, "NonQuery")

            ' The array must have a slot for each selected category. More categories than its
            ' length throws IndexOutOfRangeException.
            strArrCorrectInCat(intCatCount) = PercentScore
            intCatCount += 1
        End While

        ' Update the total score for the pretest
        strSQLstatement = "UPDATE Pretest_History SET TotalScore=" & CInt((TotalSum / intQuestTotal) * 100) & " WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
        QueryFunctionString(strSQLstatement, APP_DALTATIA_STRING, "NonQuery")

        ' Deallocate resources
        dReader.Close()

        ' Change bGradePretest to false
        bGradePretest = False
    End Sub

    Private Sub DisplayPreTestResults()

        Dim intCatCount As Short                    ' Used as the loop count variable
        Dim dReader As IDataReader                  ' Used to get information from the database via an SQL statement
        Dim strSQLstatement As String               ' Used to hold the SQL statement

        intCatCount = 0

        ' Query the database for all pretest information
        strSQLstatement = "SELECT CatCode FROM Pretest_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
        dReader = GetReader(APP_DALTATIA_STRING, strSQLstatement)

        ' See if there are any records
        If dReader.Read Then
            strSQLstatement = "SELECT CatScore FROM Pretest_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY CatCode ASC"
            dReader.Close()
            dReader = GetReader(APP_DALTATIA_STRING, strSQLstatement)

            ' Loop through the available categories
            While dReader.Read
                System.Windows.Forms.Application.DoEvents()
                ' Rows arrive in CatCode order, which GradePretest set to position order, so each
                ' index refers to the same category as during grading.
                strArrCorrectInCat(intCatCount) = dReader("CatScore")
                intCatCount += 1
                ' Reading stops after 59 scores; later categories get no entry.
                If intCatCount = 59 Then
                    Exit While
                End If
            End While

            If Not blnHasPretestAssessment Then
                ShowPretestNoAssessment()
            Else
                PostXXXPretestResultsToHTML()
            End If

        Else
            htmlui_Pretest.LoadFromString("<html>No Pretest Assessment Found. You must first take a Pretest.</html>")
        End If

        ' Deallocate the dReader resource
        dReader.Close()
    End Sub

    Private Sub ShowPretestNoAssessment()
        ' This method shows the pretest results but in a report and not as a visible part
        ' of the simulated exam or CramWatch.
        Dim strSQLstatement As String
        Dim dReader As IDataReader
        Dim intObjective As Short  ' Objective
        Dim Objective As Short
        Dim strResults As String = ""
        Dim strPretestHTMLText As String
        Dim strObjectiveDesc As String = ""
        Dim intNumberList As Integer
        Dim xxxPretestSR As System.IO.StreamReader

        intObjective = 0

        htmlui_Pretest.LoadFromString("Grading . . .")
        strSQLstatement = "SELECT CatCode,CatScore,TotalScore FROM Pretest_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' ORDER BY CatCode ASC"
        dReader = GetReader(APP_DALTATIA_STRING, strSQLstatement)

        ' Pretest is used as an assessment. Display results
        ' assessment/xxxPretest-assessment.html
        xxxPretestSR = New System.IO.StreamReader(APP_DATA_PATH & "\EngineFiles\HTML\pretest-assessment.html")
        strPretestHTMLText = xxxPretestSR.ReadToEnd()

        While dReader.Read
            strObjectiveDesc = QueryFunctionString("SELECT Qc_Cat_Desc FROM Qe_Category WHERE Qc_CatCode=" & dReader("CatCode"), APP_CONNECTION_STRING, "Scalar")
            strResults = strResults & "Objective " & dReader("CatCode") & " : " & strObjectiveDesc & "<br>"
            strResults = strResults & "Score: " & dReader("CatScore") & "%<br><br>"
            TotalSum = TotalSum + Objective
            ' Every row carries the same TotalScore, so keeping the last one is enough. With no
            ' rows the report shows 0.
            intNumberList = CInt(CStr(dReader("TotalScore")))
        End While

        GetPretestCount()
        strPretestHTMLText = strPretestHTMLText.Replace("[DaltaTia Name]", APP_EXAM_DESCRIPTION)
        strPretestHTMLText = strPretestHTMLText.Replace("[Score]", intNumberList)
        strPretestHTMLText = strPretestHTMLText.Replace("<!-- RESULTS -->", strResults)

        htmlui_Pretest.LoadFromString(strPretestHTMLText)
        ' The print document is rebuilt from the page just loaded, so preview and print match what
        ' is shown.
        PD = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument(htmlui_Pretest.Document)

        ' Deallocate resources
        xxxPretestSR.Close()
        dReader.Close()

        ' Change bGradePretest to false
        bGradePretest = False
    End Sub

    Private Sub PostXXXPretestResultsToHTML()
        Dim intTotalScore As Integer
        Dim strPretestResultHTML As String
        Dim xxxPretestSR As System.IO.StreamReader

        intTotalScore = QueryFunctionInt32("SELECT TotalScore FROM Pretest_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", _
        APP_DALTATIA_STRING, "Scalar")

        If blnHasPretestAssessment Then
            ' The template sits in the folder that holds "Images\" in the exam image path, so
            ' C:\Exam\Images\ gives C:\Exam\AssessmentReport.htm. If the path has no "Images\",
            ' IndexOf returns -1 and Substring throws.
            xxxPretestSR = New System.IO.StreamReader(APP_EXAM_IMAGE_PATH.Substring(0, APP_EXAM_IMAGE_PATH.IndexOf("Images\")) & "AssessmentReport.htm")

            strPretestResultHTML = xxxPretestSR.ReadToEnd()
            If intTotalScore = 0 Then
                strPretestResultHTML = strPretestResultHTML.Replace("<!-- ALL -->%", "<!-- ALL -->0%")
            Else
                strPretestResultHTML = strPretestResultHTML.Replace("<!-- ALL -->%", "<!-- ALL -->" & intTotalScore & "%")
            End If

            Dim i As Integer
            Dim intLocation As Integer
            ' Placeholder n takes the score at array index n-1. Filling stops at the first missing
            ' number, so placeholders must run 1, 2, 3 without gaps.
            For i = 1 To 60
                intLocation = strPretestResultHTML.IndexOf("<!-- " & i & " -->")
                If intLocation > -1 Then
                    strPretestResultHTML = strPretestResultHTML.Replace("<!-- " & i & " -->%", "<!-- " & i & " -->" & strArrCorrectInCat(i - 1) & "%")
                Else
                    Exit For
                End If
            Next

            xxxPretestSR.Close()

            htmlui_Pretest.LoadFromString(strPretestResultHTML)
            htmlui_Pretest.Refresh()
            PD = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument(htmlui_Pretest.Document)
        End If
        ' TotalSum is reset here and at the start of GradePretest, so the next grading starts its count from
        ' 0. The reset runs even when no report was built.
        TotalSum = 0
    End Sub

    Private Sub GetPretestCount()
        ' This method makes sure the "intQuestTotal" value does not
        ' change when changing tabs for gradabilty purposes
        bGradePretest = False
        If intQuestTotal > 0 Then
            ' The label holds the count set by PretestQuestionCount. A nonzero total is replaced
            ' by it, and a zero total stays zero. Non-numeric label text throws on conversion.
            intQuestTotal = lblPretestCount.Text
        End If
    End Sub

    Private Sub PretestQuestionCount()
        ' Added on 4/4/06 - 4.3.2 because the intQuestTotal was not 
        ' showing up during the Pretest Assessment Grading process
        ' Added for xxxPRE? on 4/27/06

        Dim QueCount As Short
        Dim dReader As IDataReader
        Dim dReader2 As IDataReader
        Dim strSQLstatement As String

        ' Check to see if the current test is an xxxPretest
        strSQLstatement = "SELECT Qc_CatCode FROM Qe_Category WHERE Qc_Cat_Desc LIKE '%xxxPRE%'"
        dReader = GetReader(APP_CONNECTION_STRING, strSQLstatement)

        ' If any category description contains xxxPRE, the total is every question in those
        ' categories. Otherwise it is derived from category percentages, leaving out xxxSIM
        ' categories.
        If dReader.Read Then
            ' Do...Loop While is used because the If test already consumed the first row.
            Do
                System.Windows.Forms.Application.DoEvents()
                ' Count the questions in the current pretest category
                dReader2 = GetReader(APP_CONNECTION_STRING, "SELECT Qq_QuestCode,Qq_CatCode FROM Qe_QuestionsHead WHERE Qq_CatCode = " & dReader("Qc_Catcode"))
                While dReader2.Read
                    System.Windows.Forms.Application.DoEvents()
                    QueCount = QueCount + 1
                End While
                dReader2.Close()
                System.Windows.Forms.Application.DoEvents()
            Loop While dReader.Read
            dReader.Close()
        Else

            strSQLstatement = "SELECT Qc_Perc_Of_Questions FROM Qe_Category WHERE Qc_Perc_Of_Questions" & " <> 0 AND Qc_Cat_Desc NOT LIKE '%xxxSIM%'"
            dReader = GetReader(APP_CONNECTION_STRING, strSQLstatement)

            While dReader.Read
                System.Windows.Forms.Application.DoEvents()
                ' Each category adds half its percentage, and CInt rounds halves to even: 30 adds
                ' 15, 15 adds 8 (from 7.5), 25 adds 12 (from 12.5).
                QueCount = QueCount + CInt(CInt(dReader("Qc_Perc_Of_Questions")) / 2)
            End While
            dReader.Close()
        End If

        lblPretestCount.Text = QueCount

    End Sub

    Private Sub PreviewPretest()
        Dim PPD As New PrintPreviewDialog
        ' PD is Nothing until a pretest report has been loaded.
        PPD.Document = PD
        PPD.WindowState = FormWindowState.Maximized
        PPD.ShowDialog()
        PPD.Dispose()
    End Sub

#End Region


    Private Sub GetAdaptiveCount()
        Dim catChild As AltaVim.WinForms.ExtendedTreeNode
        Dim intCatCount As Integer = 0
        Dim intChapterCount As Integer = 0
        Dim strSQL As String
        Dim strWHERE As String = ""
        Dim categoryNode As AltaVim.WinForms.ExtendedTreeNode

        'if the category header is not checked then don't do anything
        categoryNode = exTree_Adaptive.Nodes(0)
        ' An unchecked root clears the count and disables the slider and the advance option.
        If Not categoryNode.Checked Then
            lblAdaptiveCount.Text = "0"
            trkAdaptive.Value = 0
            trkAdaptive.Enabled = False
            chkAdvance.Enabled = False
            trkAdaptive.Update()
            Exit Sub
        Else
            chkAdvance.Enabled = True
        End If

        trkAdaptive.Enabled = True
        While Not IsNothing(exTree_Adaptive.Nodes(0).Nodes(intCatCount))
            'Get the catChild's
            catChild = exTree_Adaptive.Nodes(0).Nodes(intCatCount)

            'now working with the chapters

            'how many chapters
            If catChild.Nodes.Count > 0 Then
                intChapterCount = 0
                While Not IsNothing(exTree_Adaptive.Nodes(0).Nodes(intCatCount).Nodes(intChapterCount))

                    categoryNode = exTree_Adaptive.Nodes(0).Nodes(intCatCount).Nodes(intChapterCount)
                    If categoryNode.Checked Then
                        ' Categories whose tag contains "-" are left out of the filter.
                        If CType(catChild.Tag, String).IndexOf("-") = -1 Then
                            If strWHERE.Length > 0 Then strWHERE = strWHERE & " OR "
                            ' A checked chapter also pulls in the category's questions with
                            ' chapter code 0. The chapter code is the tag with its first two
                            ' characters dropped.
                            strWHERE = strWHERE & "Qq_CatCode=" &
                            CType(catChild.Tag, Integer) &
                            " AND Qq_ChapterCode=" &
                            CType(categoryNode.Tag.ToString.Substring(2), Integer) &
                            " OR Qq_CatCode=" &
                            CType(catChild.Tag, Integer) &
                            " AND Qq_ChapterCode=0"
                        End If
                    End If
                    intChapterCount += 1
                End While
            Else
                'If there are no chapters at all.
                If catChild.Checked Then
                    If CType(catChild.Tag, String).IndexOf("-") = -1 Then
                        If strWHERE.Length > 0 Then strWHERE = strWHERE & " OR "
                        strWHERE = strWHERE & "Qq_CatCode=" &
                        CType(catChild.Tag, Integer) &
                        " AND Qq_ChapterCode=0"
                    End If
                End If
            End If

            intCatCount += 1

        End While

        If strWHERE.Length > 0 Then 'If something is checked to be displayed
            strSQL = "SELECT COUNT(Qq_QuestCode) FROM Qe_QuestionsHead INNER JOIN Qe_Category ON Qe_QuestionsHead.Qq_CatCode = Qe_Category.Qc_CatCode WHERE Qe_Category.Qc_Cat_Desc Not Like '%xxx%' AND " & strWHERE
            trkAdaptive.Maximum = QueryFunctionInt32(strSQL, APP_CONNECTION_STRING, "Scalar")
            ' The slider starts at 30 questions, or at the maximum when fewer are available.
            If trkAdaptive.Maximum >= 30 Then
                trkAdaptive.Value = 30
            Else
                trkAdaptive.Value = trkAdaptive.Maximum
            End If
            lblAdaptiveCount.Text = CStr(trkAdaptive.Value)
        Else
            lblAdaptiveCount.Text = "0"
        End If

    End Sub

    Private Sub GetTotalAdaptive()
        ' Counts every question outside xxx categories; UpdatePassHistory uses it as the
        ' Pass_Score denominator.
        Dim strSQL As String = "SELECT Count(Qe_QuestionsHead.Qq_QuestCode) FROM Qe_QuestionsHead INNER JOIN Qe_Category ON Qe_QuestionsHead.Qq_CatCode = Qe_Category.Qc_CatCode WHERE Qe_Category.Qc_Cat_Desc Not Like '%xxx%'"
        intTotalAdaptive = QueryFunctionInt32(strSQL, APP_CONNECTION_STRING, "Scalar")
    End Sub

#End Region

#Region " MASTER ONLY "

#End Region

#Region " LITE ONLY "

#End Region

End Class
