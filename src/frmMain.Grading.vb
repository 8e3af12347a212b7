' Grades the adaptive and simulated test modes for the main form and prepares the tables, charts
' and pages they rely on. Build_Adaptive_Priority first calls SetAdaptiveHistory, which either
' loads the lowest unpassed pass into the shared current-pass value or clears the user's
' Adaptive_Priority rows and writes one history row for each of passes 1 to 3. It then seeds one
' priority-1 row per question when the user has none, and loads the home page HTML.
' GetAdaptiveTestResults counts those rows by priority, turns the counts into percentages and
' checks them against the current pass's threshold; on success it resets every priority to 1 and
' advances the pass. The simulated side writes a Simulated_Pass_History row from the user's answer
' codes, fills the exam picker, starts an exam and exports chart images.
#Region " Imports "

Imports System.Data
Imports System.Drawing
Imports System.IO
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data.Sql
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports Microsoft.VisualBasic
Imports DevExpress.XtraCharts
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports ShockwaveFlashObjects

#End Region


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Member Variables "

    'This var holds the sum of correct answers for the sim tests taken


    'This var contains the 'total number of questions' for the test taken


    'For history chart
    Private intCorrectAdaptiveQuestions As Short
    ''' <summary>
    ''' These fields first receive the raw counts in GetAdaptiveTestResults and are then overwritten
    ''' in place with whole-number percentages of the total, so their meaning depends on how far
    ''' that method has run.
    ''' </summary>
    Private intWrongAdaptiveQuestions As Short
    Private intNotAnsweredAdaptiveQuestions As Short

#End Region

    ''' <summary>
    ''' Started once pass 3 has been completed and stopped when a simulated exam begins.
    ''' </summary>
    Friend WithEvents tmrHistoryChartBuild As System.Windows.Forms.Timer
    Friend WithEvents htmlui_SimulatedResults As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Friend WithEvents lblSimCount As System.Windows.Forms.Label
    Friend WithEvents htmlui_Home As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    ''' <summary>
    ''' Shown when the simulated exams are not built from xxxSIM categories, in which case the
    ''' question count comes from the category percentage sum.
    ''' </summary>
    Friend WithEvents lblHideXXXSim As System.Windows.Forms.Label
    ''' <summary>
    ''' Started only after a pass has been graded and not passed.
    ''' </summary>
    Friend WithEvents tmrChartDelay As System.Windows.Forms.Timer
    ''' <summary>
    ''' Three series (correct, wrong, not answered) that AddChart_Sim refills and exports as an
    ''' image.
    ''' </summary>
    Private WithEvents chartHistByChapter As DevExpress.XtraCharts.ChartControl

    Private Sub GetAdaptiveTestResults()

        Dim strQuery As String

        'Clear the charts
        ChartControl1.Series(0).Points.Clear()
        ChartControl1.Series(1).Points.Clear()
        ChartControl1.Series(2).Points.Clear()


        ' The label shows a placeholder while the count queries run on the UI thread, and Refresh
        ' paints it before they block.
        ChartControl1.Series(0).Label.Text = "Grading. . ."
        ChartControl1.Refresh()

        'This code gets total number of questions to grade
        strQuery = "SELECT COUNT(SortingFix) FROM Adaptive_Priority WHERE ProductID='" & DaltaTia.APP_PRODUCT_ID & "' And User_ID = " & DaltaTia.intCurrentUserID
        ' The total counts every priority row for this user and product; the three status counts
        ' below filter that same set by Priority 1, 2 or 3.
        intTotalAdaptiveQuestions = DaltaTia.QueryFunctionInt32(strQuery, DaltaTia.APP_DALTATIA_STRING, "Scalar")


        ' Priority 1 feeds the not-answered count, and it excludes rows with CheatFlag set; the
        ' wrong count does not apply that filter, so the three counts need not add up to the
        ' total.
        strQuery = "SELECT COUNT(SortingFix) FROM Adaptive_Priority WHERE Priority = 1 AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "' AND User_ID=" & DaltaTia.intCurrentUserID & " AND CheatFlag=0"
        intNotAnsweredAdaptiveQuestions = DaltaTia.QueryFunctionInt32(strQuery, DaltaTia.APP_DALTATIA_STRING, "Scalar")
        ' The ForHistory copies keep the raw counts, because the adaptive fields are replaced by
        ' percentages further down.
        intNotAnsweredForHistory = intNotAnsweredAdaptiveQuestions


        strQuery = "SELECT COUNT(SortingFix) FROM Adaptive_Priority WHERE Priority = 2 AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "' AND User_ID=" & DaltaTia.intCurrentUserID
        intWrongAdaptiveQuestions = DaltaTia.QueryFunctionInt32(strQuery, DaltaTia.APP_DALTATIA_STRING, "Scalar")
        intWrongForHistory = intWrongAdaptiveQuestions


        strQuery = "SELECT COUNT(SortingFix) FROM Adaptive_Priority WHERE Priority = 3 AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "' AND User_ID=" & DaltaTia.intCurrentUserID & " AND CheatFlag=0"
        intCorrectAdaptiveQuestions = DaltaTia.QueryFunctionInt32(strQuery, DaltaTia.APP_DALTATIA_STRING, "Scalar")
        intCorrectForHistory = intCorrectAdaptiveQuestions


        'IF user did not attempt to answer any question then skip processing grades.
        If intTotalAdaptiveQuestions = 0 Then
            ' The not-answered rows are a subset of the total's rows, so a total of 0 always gives
            ' 0 here; the chart then shows 0, 0 and a 100% third bar, and grading stops.
            If intNotAnsweredAdaptiveQuestions = 0 Then
                ChartControl1.Series(0).Points.Clear()
                ChartControl1.Series(0).Points.Add(New SeriesPoint("Pass " & DaltaTia.intCurrentPass, New Double() {0}))
                ChartControl1.Series(0).Label.Visible = False


                ChartControl1.Series(1).Points.Clear()
                ChartControl1.Series(1).Points.Add(New SeriesPoint("Pass " & DaltaTia.intCurrentPass, New Double() {0}))
                ChartControl1.Series(1).Label.Visible = False


                ChartControl1.Series(2).Points.Clear()
                ChartControl1.Series(2).Points.Add(New SeriesPoint("Pass " & DaltaTia.intCurrentPass, New Double() {100}))
                ChartControl1.Series(2).Label.Text = "100%"
                Exit Sub
            End If
        Else
            'Determine percentages
            intCorrectAdaptiveQuestions = CShort(intCorrectAdaptiveQuestions / intTotalAdaptiveQuestions * 100)
            intWrongAdaptiveQuestions = CShort(intWrongAdaptiveQuestions / intTotalAdaptiveQuestions * 100)
            intNotAnsweredAdaptiveQuestions = CShort(intNotAnsweredAdaptiveQuestions / intTotalAdaptiveQuestions * 100)

            'This method updates the pass history included in the adaptive_pass_history table and is used to reference the next session
            UpdatePassHistory()


            ' Each pass needs a higher correct percentage: 75 for pass 1, 85 for pass 2 and 95 for
            ' pass 3. After rounding, 149 of 200 is 74.5, which becomes 74 and fails pass 1. Any
            ' other pass number matches no case and falls through to the code after End Select.
            Select Case DaltaTia.intCurrentPass
                Case 1
                    If intCorrectAdaptiveQuestions >= 75 Then
                        ' On success, the priorities are reset so the next pass asks every
                        ' question again, the congratulation form is shown and the pass number is
                        ' advanced. Exit Sub skips the delay timer and the zero-point chart code
                        ' below.
                        SetHasPassed(DaltaTia.intCurrentPass, 1)
                        ResetAdaptive_Priority()
                        DaltaTia.strCompletedMsg = "Congratulations on completing the First Pass! You need to complete all three passes to be sure you are ready for the real thing."
                        Dim objfP1 = New frmPassed()
                        objfP1.Show()
                        DaltaTia.intCurrentPass += 1
                        UpdatePassMarker(DaltaTia.intCurrentPass)
                        ResetChart()
                        Exit Sub
                    Else    'If pass=1 and results are not >= 75%
                        SetHasPassed(DaltaTia.intCurrentPass, 0)
                    End If

                Case 2
                    If intCorrectAdaptiveQuestions >= 85 Then
                        SetHasPassed(DaltaTia.intCurrentPass, 1)
                        ResetAdaptive_Priority()
                        DaltaTia.strCompletedMsg = "Congratulations on completing the Second Pass! You are almost ready to sit for your exam, keep going you have only one pass left to complete."
                        Dim objfP2 = New frmPassed()
                        objfP2.Show()
                        DaltaTia.intCurrentPass += 1
                        UpdatePassMarker(DaltaTia.intCurrentPass)
                        ResetChart()
                        Exit Sub
                    Else    'if pass=2 and results are not >= 85%
                        SetHasPassed(DaltaTia.intCurrentPass, 0)

                    End If


                Case 3

                    If intCorrectAdaptiveQuestions >= 95 Then
                        ' The same 0 flag is passed here as in the failing branch; completion of
                        ' all passes is tracked through AllPassed instead.
                        SetHasPassed(DaltaTia.intCurrentPass, 0)

                        'Check if he had passed the last pass (3) please be aware that these variables will be reassigned because of the testing entry
                        Dim strFetch As String = "SELECT Count(AllPassed) FROM Adaptive_Pass_History WHERE User_ID= " & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "' AND AllPassed=1"

                        ' The congratulation form appears only while no history row has
                        ' AllPassed=1. The update just below sets every row for this user and
                        ' product to 1, so later completions of pass 3 skip the form.
                        If DaltaTia.QueryFunctionInt32(strFetch, DaltaTia.APP_DALTATIA_STRING, "Scalar") = 0 Then
                            DaltaTia.strCompletedMsg = "You have successfully completed the DaltaTia Adaptive Tests, which means you are ready to sit for your exam. Good Luck!"
                            Dim objfP3 = New frmPassed()
                            objfP3.Show()
                        End If

                        strFetch = "UPDATE Adaptive_Pass_History SET AllPassed=1 WHERE User_ID= " & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "'"
                        DaltaTia.QueryFunctionInt32(strFetch, DaltaTia.APP_DALTATIA_STRING, "NonQuery")


                        ' Starts the history chart timer and exits, so the delay timer and the
                        ' pass marker update are not reached.
                        tmrHistoryChartBuild.Start()
                        Exit Sub
                    Else
                        SetHasPassed(DaltaTia.intCurrentPass, 0)
                    End If
            End Select

            ' Reached only when the current pass was not passed, or when its number is outside 1
            ' to 3.
            tmrChartDelay.Start()


            UpdatePassMarker(DaltaTia.intCurrentPass)

            ' Only a zero percentage is written here, as an explicit 0 point labelled with the
            ' pass; this method adds no point for nonzero values.
            If intCorrectAdaptiveQuestions = 0 Then
                ChartControl1.Series(0).Points.Clear()
                ChartControl1.Series(0).Points.Add(New SeriesPoint("Pass " & DaltaTia.intCurrentPass, New Double() {0}))
            End If

            If intWrongAdaptiveQuestions = 0 Then
                ChartControl1.Series(1).Points.Clear()
                ChartControl1.Series(1).Points.Add(New SeriesPoint("Pass " & DaltaTia.intCurrentPass, New Double() {0}))
            End If

            If intNotAnsweredAdaptiveQuestions = 0 Then
                ChartControl1.Series(2).Points.Clear()
                ChartControl1.Series(2).Points.Add(New SeriesPoint("Pass " & DaltaTia.intCurrentPass, New Double() {0}))
            End If

        End If

    End Sub
    ''' <summary>
    ''' Rows are ordered by CurrentPass and only the first is read, so the current pass becomes the
    ''' lowest pass with HasPassed=0. For example, if pass 1 is passed and passes 2 and 3 are not,
    ''' the current pass is 2.
    ''' </summary>
    Private Sub SetAdaptiveHistory()


        Dim strQuery As String
        Dim idrMain As IDataReader

        'This is where we create records in the Adaptive_Pass_History table depending on the value of intCurrentPass variable if table is empty 
        'Get Current Pass from Adaptive_Pass_History table
        strQuery = "SELECT CurrentPass FROM Adaptive_Pass_History WHERE ProductID='" & DaltaTia.APP_PRODUCT_ID & "' And User_ID=" & DaltaTia.intCurrentUserID & " AND HasPassed=0 ORDER BY CurrentPass"


        idrMain = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, strQuery)
        ' When no unpassed row exists, the current pass is left at its existing value.
        If idrMain.Read Then
            DaltaTia.intCurrentPass = CInt(idrMain.Item("CurrentPass"))
            idrMain.Close()
        Else
            'The following code assigns passes to adaptive history table
            strQuery = "DELETE * FROM Adaptive_Priority WHERE ProductID='" & DaltaTia.APP_PRODUCT_ID & "' AND User_ID=" & DaltaTia.intCurrentUserID
            DaltaTia.QueryFunctionString(strQuery, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            strQuery = "INSERT INTO Adaptive_Pass_History (User_ID,TotalAdaptive,CurrentPass,ProductID) VALUES(" & DaltaTia.intCurrentUserID & ", " & intTotalAdaptive & " ,1,'" & DaltaTia.APP_PRODUCT_ID & "')"
            DaltaTia.QueryFunctionString(strQuery, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            strQuery = "INSERT INTO Adaptive_Pass_History (User_ID,TotalAdaptive,CurrentPass,ProductID) VALUES(" & DaltaTia.intCurrentUserID & "," & intTotalAdaptive & " ,2,'" & DaltaTia.APP_PRODUCT_ID & "')"
            DaltaTia.QueryFunctionString(strQuery, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            strQuery = "INSERT INTO Adaptive_Pass_History (User_ID,TotalAdaptive,CurrentPass,ProductID) VALUES(" & DaltaTia.intCurrentUserID & "," & intTotalAdaptive & " ,3,'" & DaltaTia.APP_PRODUCT_ID & "')"
            DaltaTia.QueryFunctionString(strQuery, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            idrMain.Close()
        End If



    End Sub
    Private Sub Build_Adaptive_Priority()
        Dim sqlDR As IDataReader
        Dim strHtml As String
        Dim srHtml As System.IO.StreamReader
        Dim strQuery As String
        Dim strXYZ As String


        Dim strSortingFix As String = ""

        ' This must run before the count check, because it can delete the user's priority rows and
        ' so force the rebuild below.
        SetAdaptiveHistory()

        If DaltaTia.QueryFunctionString("SELECT COUNT(User_ID) FROM Adaptive_Priority WHERE ProductID='" & DaltaTia.APP_PRODUCT_ID & "' AND User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "Scalar") = 0 Then
            'This code builds Adaptive_Priority table and sets the Priority to 1's
            htmlui_Home.Text = "Building Adaptive exam tables . . ."
            Application.DoEvents()

            ' Questions are read from the database behind APP_CONNECTION_STRING, while priority
            ' rows are written to the database behind APP_DALTATIA_STRING. Questions whose
            ' category description contains "xxx" are excluded.
            strQuery = "SELECT Qe_QuestionsHead.Qq_QuestCode, Qe_QuestionsHead.Qq_CatCode, Qe_QuestionsHead.Qq_ChapterCode FROM Qe_QuestionsHead INNER JOIN Qe_Category ON Qe_QuestionsHead.Qq_CatCode = Qe_Category.Qc_CatCode WHERE Qe_Category.Qc_Cat_Desc Not Like '%xxx%'"
            sqlDR = DaltaTia.GetReader(DaltaTia.APP_CONNECTION_STRING, strQuery)
            'Loop through all Questions
            While sqlDR.Read
                ' Each question needs its own INSERT, so DoEvents keeps the form responsive
                ' through the loop.
                Application.DoEvents()
                ' SortingFix combines the priority and the question code, for example "1-512" for
                ' question 512; ResetAdaptive_Priority rewrites it in the same format.
                strSortingFix = "1-" & CStr(sqlDR.Item("Qq_QuestCode"))
                'Do not insert XXX questions into Adaptive_Priority tables, thus completely ignoring them when building the Adaptive test results. 

                strQuery = "INSERT INTO Adaptive_Priority (User_ID,QuestionID,Priority,ProductID,CatCode,ChapterCode,SortingFix)"
                strQuery = strQuery & " VALUES(" & DaltaTia.intCurrentUserID & "," & CInt(sqlDR.Item("Qq_QuestCode")) & ",1,'" & DaltaTia.APP_PRODUCT_ID & "'," & CInt(sqlDR.Item("Qq_CatCode")) & "," & CInt(sqlDR.Item("Qq_ChapterCode")) & ",'" & strSortingFix & "')"
                DaltaTia.QueryFunctionString(strQuery, DaltaTia.APP_DALTATIA_STRING, "NonQuery")

            End While

            sqlDR.Close()
        End If
        ' The home page template is read from the data path, and its placeholder comments are
        ' replaced before the page is loaded into the control.
        srHtml = New StreamReader(DaltaTia.APP_DATA_PATH & "\EngineFiles\HTML\home.html")


        'This way when we want to redesign the html file we do not have to worry about adding any tags within the distribution build
        'We can suggest that this IMGTAG code be copied to every html page so that the developer can remove the image tag and replace it with the warning exclamation tag when ready to distribute
        strHtml = srHtml.ReadToEnd
        strHtml = strHtml.Replace("<!-- IMGTAG-->", "<img src=""" & DaltaTia.APP_DATA_PATH & "\EngineFiles\HTML\ef-bullet-1.gif""")

        ' UCase makes the exam-name match case-insensitive. These three names get the first
        ' paragraph. Other exams get the generic paragraph only when blnHasSimExercises is set;
        ' otherwise the SIMTAG comment stays in the page, where it does not render.
        If UCase(DaltaTia.APP_EXAM_NAME) = "CCNA802" Or UCase(DaltaTia.APP_EXAM_NAME) = "CCNA816" Or UCase(DaltaTia.APP_EXAM_NAME) = "CCNA822" Then
            strHtml = strHtml.Replace("<!--SIMTAG-->", "<b>CCSE:</b> In Simulation Exercise Mode, you prepare by using the same kind of simulation questions you will face on the real test. The closed simulator will help you get comfortable with the skills required on your exam by walking you step-by-step through the labs, which target the commands you'll need to know. Our Simulation Exercises will make sure you are prepared for these tough and sometimes tricky questions on the real exam.&nbsp;<a name=""GoSimExer"" id=""GoSimExer"" href=""GoSimExer"">Go Now &raquo;&raquo;</a><br><br>")
        Else
            If DaltaTia.blnHasSimExercises Then
                strHtml = strHtml.Replace("<!--SIMTAG-->", "<b>Simulated Exercises:</b> In Simulation Exercises Mode, you prepare for the type of simulation questions you will face on the real test. ""Show Me"" Simulation Exercises are non-interactive movies which allow you to see how best to accomplish the objectives of the Simulation Exercise. ""Help Me"" Simulation Exercises are interactive exercises which allow you to complete the objectives with the assistance of guided prompts. ""Try Me"" Simulation Exercises are interactive exercises which offer no assistance. The Simulation Exercises will make sure you are prepared for these tough and sometimes tricky questions on the real exam.&nbsp;<a name=""GoSimExer"" id=""GoSimExer"" href=""GoSimExer"">Go Now &raquo;&raquo;</a><br><br>")
            End If
        End If

        htmlui_Home.LoadFromString(strHtml)
        srHtml.Close()

    End Sub
    ''' <summary>
    ''' Returns every question of this user and product to priority 1, so that the next pass starts
    ''' with all questions marked unanswered.
    ''' </summary>
    Sub ResetAdaptive_Priority()
        Dim strQuery As String
        Dim sqlDR As IDataReader

        'Retrieve the adaptive questions of this user
        strQuery = "SELECT QuestionID FROM Adaptive_Priority WHERE User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "'"
        sqlDR = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, strQuery)

        'Update priorities to 1
        While sqlDR.Read
            Application.DoEvents()
            ' Each row is updated separately, and SortingFix is rewritten to "1-" followed by the
            ' question ID, matching how Build_Adaptive_Priority seeds it.
            strQuery = "UPDATE Adaptive_Priority Set Priority=1, SortingFix='1-" & CStr(sqlDR.Item("QuestionID")) & "' WHERE QuestionID=" & CInt(sqlDR.Item("QuestionID")) & " AND User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "'"
            DaltaTia.QueryFunctionString(strQuery, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        End While

        sqlDR.Close()

        'Clear the adaptive selections
        strQuery = "DELETE * FROM User_Selection_Adaptive"
        ' This DELETE has no user or product filter, so it empties the whole
        ' User_Selection_Adaptive table.
        DaltaTia.QueryFunctionString(strQuery, DaltaTia.APP_DALTATIA_STRING, "NonQuery")

    End Sub
    ''' <summary>
    ''' Turns the user's simulated-exam answer codes into one Simulated_Pass_History row. C, W and N
    ''' count correct, wrong and not-answered selections, and the total counts all of the user's
    ''' rows.
    ''' </summary>
    Private Sub GradeSimulatedExamForHistory()
        Dim sintCatCode As Short
        Dim sintCatPercent As Short
        Dim sintCorrect As Short : Dim sintWrong As Short : Dim sintCorrectPerc As Short : Dim sintNotAnswered As Short : Dim sintTotal As Short
        Dim sintExamNumber As Short


        'Get Score
        sintCorrect = DaltaTia.QueryFunctionInt32("SELECT COUNT(AnswerCode) FROM User_Selection_Simulated WHERE AnswerCode = 'C' AND User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "Scalar")

        sintWrong = DaltaTia.QueryFunctionInt32("SELECT COUNT(AnswerCode) FROM User_Selection_Simulated WHERE AnswerCode = 'W' AND User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "Scalar")

        sintNotAnswered = DaltaTia.QueryFunctionInt32("SELECT COUNT(AnswerCode) FROM User_Selection_Simulated WHERE AnswerCode = 'N' AND User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "Scalar")

        sintTotal = DaltaTia.QueryFunctionInt32("SELECT COUNT(CatCode) FROM User_Selection_Simulated WHERE User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "Scalar")

        ' When every answer is correct the score is 100, which also covers an empty selection set,
        ' where 0 equals 0. Otherwise the score is the rounded ratio, for example 17 of 20 gives
        ' 85; no correct answers gives 0 without dividing.
        If sintCorrect = sintTotal Then sintCorrectPerc = 100 : GoTo jmp
        If sintCorrect <> 0 Then sintCorrectPerc = CInt(sintCorrect / sintTotal * 100) Else sintCorrectPerc = 0

jmp:
        ''Get exam number
        sintExamNumber = DaltaTia.QueryFunctionInt32("SELECT ExamNumber FROM User_Selection_Simulated WHERE User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "Scalar")

        ''Get CatCode
        sintCatCode = DaltaTia.QueryFunctionInt32("SELECT CatCode FROM User_Selection_Simulated WHERE User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "Scalar")

        ' TotalSum adds up the correct counts over every call of this method.
        TotalSum += sintCorrect
        Dim strInsert As String = "INSERT INTO Simulated_Pass_History (ExamNumber,ProductID,User_ID,CatCode,Correct,Wrong,NoAnswer,CatScore,TotalSimQuestions)" _
                     & " VALUES(" & sintExamNumber & ",'" & DaltaTia.APP_PRODUCT_ID & "'," & DaltaTia.intCurrentUserID & "," & sintCatCode & "," & sintCorrect & "," & sintWrong & "," _
                     & sintNotAnswered & "," & sintCorrectPerc & "," & sintTotal & ")"


        ''Execute query
        DaltaTia.QueryFunctionString(strInsert, DaltaTia.APP_DALTATIA_STRING, "NonQuery")


        'Check for Grading mode
        If DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Simulated Then
            ' The report preview opens as a modal dialog, and the main form is shown again after
            ' it closes.
            Dim objReport As New XtraReport1
            objReport.ShowPreviewDialog()
            Me.Show()
        End If
    End Sub
    ''' <summary>
    ''' Sets the question count for a simulated exam and, in xxxSIM mode, fills the exam picker.
    ''' </summary>
    Private Sub InitSimPanel()

        Dim sinCatQuestionTotal As Integer
        Dim strQuery As String
        'Calculate Total Number of questions that can be used in a Sim exam


        If DaltaTia.blnXXXHasSimExam Then
            Me.lblHideXXXSim.Visible = False
            strQuery = "SELECT COUNT(Qq_QuestCode) FROM Qe_QuestionsHead INNER JOIN Qe_Category ON Qe_QuestionsHead.Qq_CatCode = Qe_Category.Qc_CatCode WHERE Qe_Category.Qc_Cat_Desc Like '%xxxSIM%'"

            ' Divides the number of questions in xxxSIM categories by the number of such
            ' categories, giving the average questions per category. For example, 120 questions
            ' over 3 categories gives 40, and this value is what lblSimCount shows.
            Dim intNumberOfSimExams As Integer = DaltaTia.QueryFunctionInt32(strQuery, DaltaTia.APP_CONNECTION_STRING, "Scalar") / DaltaTia.QueryFunctionInt32("SELECT COUNT(Qc_Cat_Desc) FROM Qe_Category WHERE Qc_Cat_Desc Like '%xxxSIM%'", DaltaTia.APP_CONNECTION_STRING, "Scalar")

            If intNumberOfSimExams > 0 Then

                Dim sqlDr As IDataReader = DaltaTia.GetReader(DaltaTia.APP_CONNECTION_STRING, "SELECT Qc_Cat_Desc,Qc_CatCode FROM Qe_Category")
                Dim intCounter As Integer = 1
                cmbSimTitle.Items.Clear()
                lstSimIndex.Items.Clear()
                While sqlDr.Read


                    ' The combo box and lstSimIndex are filled in step. The combo index therefore
                    ' finds the matching category code in lstSimIndex, and the exams are numbered
                    ' from 1 in reader order.
                    If CStr(sqlDr.Item("Qc_Cat_Desc")).IndexOf("xxxSIM", 0) <> -1 Then
                        'The following lists the titles of the available categories to be used in a simulated exam
                        cmbSimTitle.Items.Add("Simulated Exam #" & intCounter)
                        lstSimIndex.Items.Add(CStr(sqlDr.Item("Qc_CatCode")))
                        intCounter += 1
                    End If

                End While
                sqlDr.Close()

                ' A first entry is selected only when the count is positive, so that
                ' btnBeginSimExam_Click has an index to read.
                cmbSimTitle.SelectedIndex = 0
            End If
            Me.lblSimCount.Text = intNumberOfSimExams
        Else
            Me.lblHideXXXSim.Visible = True
            ' Without xxxSIM categories, the question count is the sum of Qc_Perc_Of_Questions
            ' over all categories.
            strQuery = "SELECT SUM(Qc_Perc_Of_Questions) FROM Qe_Category"
            sinCatQuestionTotal = DaltaTia.QueryFunctionInt32(strQuery, DaltaTia.APP_CONNECTION_STRING, "Scalar")
            Me.lblSimCount.Text = sinCatQuestionTotal
        End If

    End Sub

#Region " Common Methods "
    Public Sub FlushSimExamHTMUI()
        ' Placeholder HTML shown in the results view until new simulated results are loaded.
        Me.htmlui_SimulatedResults.LoadFromString("<html>Loading. . .</html>")
        Me.htmlui_SimulatedResults.Refresh()
    End Sub
    Private Sub btnBeginSimExam_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBeginSimExam.Click

        ' The button is disabled until the handler finishes, which blocks repeat clicks while the
        ' exam is being built, and the history chart timer is stopped.
        Me.btnBeginSimExam.Enabled = False
        tmrHistoryChartBuild.Stop()

        ' The test mode is set before the exam is created, because GradeSimulatedExamForHistory
        ' later checks it to decide whether to show the report.
        DaltaTia.APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Simulated
        Dim objfL As New frmLoading
        objfL.Show()
        Application.DoEvents()

        If DaltaTia.blnXXXHasSimExam Then
            ' Passes the category code stored at the selected combo index and the 1-based exam
            ' number, for example index 0 gives exam 1.
            DaltaTia.CreateNewXXXSimulatedExam(CShort(Me.lstSimIndex.Items(Me.cmbSimTitle.SelectedIndex)), CShort(Me.cmbSimTitle.SelectedIndex + 1))
        Else
            DaltaTia.CreateNewSimulatedExam()
        End If

        ' The quizzer's question total is read back from the label text that InitSimPanel set.
        DaltaTia.intQuestTotal = CInt(Me.lblSimCount.Text)
        Dim objfQuizzer As New frmQuizzer
        objfQuizzer.Show()

        FlushSimExamHTMUI()





        ' The main form hides once the quizzer is shown, and the loading form closes after that.
        Me.Hide()
        objfL.Close()


        Me.btnBeginSimExam.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs only when series 0 already has points. It replaces each series with a single point
    ''' labelled "1" and exports the chart as a PNG under a per-user folder, named by chart number;
    ''' for example, user 7 and chart 3 give SimChart\7\3.png.
    ''' </summary>
    Public Sub AddChart_Sim(ByVal intChartNumber As Short, ByVal intCorrect As Short, ByVal intWrong As Short, ByVal intNotAnswered As Short)
        With chartHistByChapter
            If .Series(0).Points.Count > 0 Then
                .Series(0).Points.Clear()
                .Series(0).Points.Add(New SeriesPoint("1", New Double() {intCorrect}))
                .Series(1).Points.Clear()
                .Series(1).Points.Add(New SeriesPoint("1", New Double() {intWrong}))
                .Series(2).Points.Clear()
                .Series(2).Points.Add(New SeriesPoint("1", New Double() {intNotAnswered}))
                .ExportToImage(DaltaTia.APP_DATA_PATH & "\EngineFiles\HTML\SimChart\" & DaltaTia.intCurrentUserID & "\" & intChartNumber & ".png", ImageFormat.Png)
            End If
        End With
    End Sub

#End Region

End Class
