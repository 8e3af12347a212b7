Imports System.Reflection

''' <summary>
''' The history screen, the HTML page form and the three reports, run on the sample exam.
''' </summary>
Public Class ReportTests

    ''' <summary>Adds an Adaptive_Pass_History row for user 1 on S9-101.</summary>
    Private Shared Sub AddPass(ByVal pass As Integer, ByVal total As Integer, ByVal correct As Integer, ByVal wrong As Integer, ByVal noAnswer As Integer, ByVal score As Integer)
        ' The arguments follow the column order: pass number, total, correct, wrong, unanswered,
        ' score.
        Sql("INSERT INTO Adaptive_Pass_History(User_ID,ProductID,CurrentPass,TotalAdaptive,Pass_Correct,Pass_Wrong,Pass_NoAnswer,Pass_Score) VALUES(1,'S9-101'," & pass & "," & total & "," & correct & "," & wrong & "," & noAnswer & "," & score & ")")
    End Sub

    ''' <summary>The first point of a chart series as "argument=value".</summary>
    Private Shared Function Point(ByVal chart As DevExpress.XtraCharts.ChartControl, ByVal series As Integer) As String
        ' Only the first point and its first value are read; for example, a bar with argument
        ' "Pass 1" and value 78 gives "Pass 1=78".
        Dim p As DevExpress.XtraCharts.SeriesPoint = chart.Series(series).Points(0)
        Return p.Argument & "=" & p.Values(0)
    End Function

    ''' <summary>The rows of a filled table, the named columns joined with "|".</summary>
    Private Shared Function TableRows(ByVal table As DataTable, ByVal ParamArray columns As String()) As List(Of String)
        ' Every named column is converted with CStr, so a DBNull cell in any of them makes this
        ' throw.
        Return table.Rows.Cast(Of DataRow).Select(Function(row) String.Join("|", columns.Select(Function(c) CStr(row(c))))).ToList()
    End Function

    <Fact>
    Public Sub HistAnalysis_Load_PlotsEachPassAndShowsThePageWithTheChart()
        OpenExam()
        DaltaTia.APP_EXAM_DESCRIPTION = "Sample Networking Essentials"
        ' Pass 1 is 7 right, 1 wrong and 1 unanswered out of 9: 78%, 11% and 11% after rounding
        ' 77.8 and 11.1.
        AddPass(1, 9, 7, 1, 1, 78)
        AddPass(2, 4, 2, 2, 0, 50)
        Using f As New frmHistAnalysis
            f.Show()
            Application.DoEvents()
            ' As the expectations pair them, series 6 to 8 hold pass 1 and series 3 to 5 hold pass
            ' 2, each as correct, incorrect and unanswered percentages.
            Assert.Equal({"Pass 1=78", "Pass 1=11", "Pass 1=11"}, {Point(f.chartHistByPass, 6), Point(f.chartHistByPass, 7), Point(f.chartHistByPass, 8)})
            ' Pass 2 has no unanswered share, so its unanswered bar is 0.
            Assert.Equal({"Pass 2=50", "Pass 2=50", "Pass 2=0"}, {Point(f.chartHistByPass, 3), Point(f.chartHistByPass, 4), Point(f.chartHistByPass, 5)})
            Dim page As String = f.HtmluiControl1.Document.Text
            Assert.Contains("Sample Networking Essentials", page)
            Assert.Contains("Ann Lee (ann)", page)
            ' The page carries today's short date, so it is compared with Date.Now instead of a
            ' fixed string.
            Assert.Contains(Date.Now.ToShortDateString, page)
            ' The chart is moved into the HTML page control, which becomes its parent.
            Assert.Same(f.HtmluiControl1, f.chartHistByPass.Parent)
        End Using
    End Sub

    <Fact>
    Public Sub HistAnalysis_HotTrackedBar_ShowsThatPassSummary()
        OpenExam()
        AddPass(1, 9, 7, 1, 1, 78)
        Using f As New frmHistAnalysis
            f.Show()
            Application.DoEvents()
            Dim series As DevExpress.XtraCharts.Series = f.chartHistByPass.Series(6)
            Dim handler As MethodInfo = GetType(frmHistAnalysis).GetMethod("chartHistByPass_ObjectHotTracked", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' The hot-track handler is called directly with hit info for pass 1's first bar; no
            ' mouse movement is simulated.
            handler.Invoke(f, {f.chartHistByPass, New DevExpress.XtraCharts.HotTrackEventArgs(New DevExpress.XtraCharts.ChartHitInfo(series, series.Points(0)))})
            ' The tip window is found as the only form with a single control whose text contains
            ' "Summary".
            Dim tip As Form = Application.OpenForms.Cast(Of Form).First(Function(w) w.Controls.Count = 1 AndAlso w.Controls(0).Text.Contains("Summary"))
            Assert.Equal("Pass 1 Summary|Number Correct: 7|Number Incorrect: 1|Number Unanswered: 1|Total Number: 9|Percent Correct: 78%|Percent Incorrect: 11%|Percent Unanswered: 11%",
                         tip.Controls(0).Text.Replace(Environment.NewLine, "|"))
            Assert.True(tip.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub HistAnalysis_WithoutHistory_KeepsTheDesignerBars()
        OpenExam()
        Using f As New frmHistAnalysis
            ' With no history rows, the chart must render the same before and after loading,
            ' keeping its designer bars.
            Dim before As String = f.chartHistByPass.ToString()
            f.Show()
            Application.DoEvents()
            Assert.Equal(before, f.chartHistByPass.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub HistAnalysis_Print_OpensThePreviewOfThePage()
        OpenExam()
        AddPass(1, 9, 7, 1, 1, 78)
        Using f As New frmHistAnalysis
            f.Show()
            Application.DoEvents()
            ' OnClick is protected, so it is invoked by reflection on the button's own type.
            Dim click As Action = Sub() f.btnPrint.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.btnPrint, {EventArgs.Empty})
            click()
            Application.DoEvents()
            ' The click returns while the preview is still open, so the preview is shown without
            ' blocking and can be found among the open forms.
            Dim preview As PrintPreviewDialog = Application.OpenForms.OfType(Of PrintPreviewDialog).Single()
            Assert.Same(f.HtmluiControl1.Document, CType(preview.Document, Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument).Document)
            preview.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Linear_Opens_ShowingItsPageAndPrintIcon()
        Using f As New frmLinear
            f.Show()
            Application.DoEvents()
            ' The page's HTML must equal the form's own resource string for htmlui_Linear.Text.
            Assert.Equal(New System.ComponentModel.ComponentResourceManager(GetType(frmLinear)).GetString("htmlui_Linear.Text"), f.htmlui_Linear.Document.Html)
            Assert.True(f.htmlui_Linear.Visible)
            Assert.True(f.btnPrint.Visible AndAlso f.btnPrint.Image IsNot Nothing)
        End Using
    End Sub

    ''' <summary>A simulated exam of the sample xxxSIM category, graded with the given score.</summary>
    Private Shared Sub TakeSimulatedExam(ByVal score As Integer)
        DaltaTia.CreateNewXXXSimulatedExam(4, 1)
        ' Question 12 is right and 13 wrong, and the third is left unanswered, matching the 1, 1,
        ' 1 in the history row.
        Sql("UPDATE User_Selection_Simulated SET AnswerCode='C' WHERE QuestionID=12")
        Sql("UPDATE User_Selection_Simulated SET AnswerCode='W' WHERE QuestionID=13")
        DaltaTia.blnXXXHasSimExam = True
        DaltaTia.intCurrentSim = 1
        Sql("INSERT INTO Simulated_Pass_History(ExamNumber,ProductID,User_ID,CatCode,Correct,Wrong,NoAnswer,CatScore,TotalSimQuestions) VALUES(1,'S9-101',1,4,1,1,1," & score & ",3)")
    End Sub

    <Fact>
    Public Sub XtraReport1_Preview_ShowsScoreNameAndChapterRows()
        OpenExam()
        DaltaTia.APP_EXAM_DESCRIPTION = "Sample Networking Essentials"
        TakeSimulatedExam(33)
        Using r As New XtraReport1
            Dialogs.Answer(Sub() r.ShowPreviewDialog())
            Assert.Equal("Your Score: 33%", r.lblScore.Text)
            ' 33 is below the passing score of 70, so the score is red; the next test shows that a
            ' score of exactly 70 is green.
            Assert.Equal(System.Drawing.Color.Red, r.lblScore.ForeColor)
            Assert.Equal("Passing Score: 70%", r.lblPassing.Text)
            Assert.Equal("User Name: Ann Lee", r.lblName.Text)
            Assert.Equal("Simulated Exam Number 1", r.lblExamName.Text)
            ' The score chart shows the score and its remainder to 100: 33 and 67.
            Assert.Equal({"Pass 1=33", "Pass 1=67"}, {Point(r.chartScore, 0), Point(r.chartScore, 1)})
            Assert.Equal(3, r.DaltaTia_Sim_Dataset.Simulated_Results_By_Chapter.Count)
            Assert.Contains("1 ) IP Addressing", r.PreviewText)
            Assert.Contains("3 ) Authentication", r.PreviewText)
        End Using
    End Sub

    <Fact>
    Public Sub XtraReport1_ScoreAtPassScore_IsGreen()
        OpenExam()
        TakeSimulatedExam(70)
        Using r As New XtraReport1
            Dialogs.Answer(Sub() r.ShowPreviewDialog())
            Assert.Equal(System.Drawing.Color.Green, r.lblScore.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub XtraHistAnalysis_Preview_ShowsCurrentPassSummaryPassChartAndCategories()
        OpenExam()
        DaltaTia.APP_EXAM_DESCRIPTION = "Sample Networking Essentials"
        DaltaTia.intCurrentPass = 2
        ' Each triple is question, category and priority. The expected chapter rows put both
        ' priority-3 questions of category 1 as correct, and the priority-2 and priority-1
        ' questions of category 2 as wrong and not answered.
        For Each q As Integer() In {New Integer() {1, 1, 3}, New Integer() {2, 1, 3}, New Integer() {6, 2, 2}, New Integer() {7, 2, 1}}
            Sql("INSERT INTO Adaptive_Priority(User_ID,ProductID,QuestionID,CatCode,ChapterCode,Priority) VALUES(1,'S9-101'," & q(0) & "," & q(1) & ",1," & q(2) & ")")
        Next
        AddPass(1, 4, 1, 2, 1, 25)
        AddPass(2, 4, 2, 1, 1, 50)
        Using r As New XtraHistAnalysis
            Dialogs.Answer(Sub() r.ShowPreviewDialog())
            Assert.Equal("User Name: Ann Lee", r.lblName.Text)
            ' These labels come from the row of the current pass, 2: 2 right, 1 wrong and 1
            ' unanswered out of 4 give 50%, 25% and 25%.
            Assert.Equal({" 2", " 2", " 1", " 1", " 4", " 50%", " 25%", " 25%"},
                         {r.lblCurrentPass.Text, r.lblNumberCorrect.Text, r.lblNumberIncorrect.Text, r.lblNumberUnanswered.Text, r.lblTotalNumber.Text, r.lblPercentCorrect.Text, r.lblPercentIncorrect.Text, r.lblPercentUnanswered.Text})
            ' Newest pass first, each score followed by its remainder to 100.
            Assert.Equal({"Pass 3=50", "Pass 3=50", "Pass 2=25", "Pass 2=75"}, {Point(r.chartPasses, 0), Point(r.chartPasses, 1), Point(r.chartPasses, 2), Point(r.chartPasses, 3)})
            Assert.Equal(New List(Of String) From {"1|2|0|0", "2|0|1|1"},
                         TableRows(r.DaltaTiaDataSet_HistAnal1.Simulated_Results_By_Chapter, "ChapterCode", "Correct", "Wrong", "NotAnswered"))
            Assert.Contains("1 ) Network Fundamentals", r.PreviewText)
            Assert.Contains("2 ) Network Security", r.PreviewText)
        End Using
    End Sub

    <Fact>
    Public Sub XtraHistAnalysis_WithoutAnsweredQuestions_ShowsZeroPercentages()
        OpenExam()
        Using r As New XtraHistAnalysis
            Dialogs.Answer(Sub() r.ShowPreviewDialog())
            ' Without any pass rows, the total is 0 and every percentage shows 0%.
            Assert.Equal(" 0", r.lblTotalNumber.Text)
            Assert.Equal({" 0%", " 0%", " 0%"}, {r.lblPercentCorrect.Text, r.lblPercentIncorrect.Text, r.lblPercentUnanswered.Text})
            Assert.Equal(0, r.DaltaTiaDataSet_HistAnal1.Simulated_Results_By_Chapter.Count)
        End Using
    End Sub

    ''' <summary>Two notes of user 1 on this product and one on another product.</summary>
    Private Shared Sub AddNotes()
        Sql("INSERT INTO User_Notes(User_ID,Product_ID,Question_ID,Question_Desc,Cat_Description,Notes) VALUES(1,'S9-101',1,'Which OSI layer routes?','Network Fundamentals','Layer 3')")
        Sql("INSERT INTO User_Notes(User_ID,Product_ID,Question_ID,Question_Desc,Cat_Description,Notes) VALUES(1,'S9-101',6,'Match each protocol','Network Security','SSH is 22')")
        ' The third note belongs to another product and must never appear in this exam's report.
        Sql("INSERT INTO User_Notes(User_ID,Product_ID,Question_ID,Question_Desc,Cat_Description,Notes) VALUES(1,'S9-802',101,'Other exam','Routing','Not this one')")
    End Sub

    <Fact>
    Public Sub RptNotes_ShowAllNotes_ListsEveryNoteOfThisExam()
        OpenExam()
        DaltaTia.APP_EXAM_DESCRIPTION = "Sample Networking Essentials"
        AddNotes()
        DaltaTia.bShowAllNotes = True
        Using r As New xtraRptNOTES
            Dialogs.Answer(Sub() r.ShowPreviewDialog())
            ' Showing all notes lists both notes of this product, in question order.
            Assert.Equal(New List(Of String) From {"1|Layer 3", "6|SSH is 22"}, TableRows(r.CMv10_NOTES1.User_Notes, "Question_ID", "Notes"))
            Assert.Contains("User Name: Ann Lee", r.PreviewText)
            Assert.Contains("Which OSI layer routes?", r.PreviewText)
            Assert.Contains("SSH is 22", r.PreviewText)
            Assert.DoesNotContain("Not this one", r.PreviewText)
        End Using
    End Sub

    <Fact>
    Public Sub RptNotes_NotShowAllNotes_ListsOnlyTheNoteOfTheQuestion()
        OpenExam()
        AddNotes()
        DaltaTia.bShowAllNotes = False
        ' With bShowAllNotes False, only the note of question intNoteID is listed.
        DaltaTia.intNoteID = 6
        Using r As New xtraRptNOTES
            Dialogs.Answer(Sub() r.ShowPreviewDialog())
            Assert.Equal(New List(Of String) From {"6|SSH is 22"}, TableRows(r.CMv10_NOTES1.User_Notes, "Question_ID", "Notes"))
        End Using
    End Sub
End Class
