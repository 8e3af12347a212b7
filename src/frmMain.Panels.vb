' Manages the main window's navigation panels and the setup screens that start a pretest or an
' adaptive quiz. Each Set* method locks the five navigation buttons through ButtonEnableState,
' makes one panel holder visible through ShowPanel, loads one highlighted and four plain button
' images from embedded resources through ChangeGraphics, then unlocks the buttons. The adaptive
' filter tree and the lab tree are filled from readers returned by GetReader. The slider's
' question count is split across categories and chapters in proportion to their question totals
' against intTotalAdaptive. The begin handlers stop tmrHistoryChartBuild, show a frmLoading
' window, clear the previous simulated exam view, then hand control to frmQuizzer or to the
' adaptive selection build.
Imports System.IO
Imports System.Data
Imports DevExpress.XtraCharts
Imports AltaVim.WinForms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The chart holds nine series, three per pass in the order correct, wrong, incomplete, so pass
    ''' n uses series 3(n-1) through 3(n-1)+2; pass 2 maps to series 3, 4 and 5. Only CurrentPass is
    ''' read from each history row. The plotted value and the percentage labels come from the form
    ''' fields intChartCounter, intCorrectAdaptiveQuestions, intWrongAdaptiveQuestions and
    ''' intNotAnsweredAdaptiveQuestions.
    ''' </summary>
    Public Sub UpdateHistoricalAnalysis()

        Dim myReader As IDataReader
        Dim strSQL As String

        ' History rows are limited to the current user and product; the product ID is quoted in
        ' the SQL text while the user ID is inserted as a bare number.
        strSQL = "SELECT * FROM Adaptive_Pass_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & _
                          APP_PRODUCT_ID & "'"

        myReader = GetReader(APP_DALTATIA_STRING, strSQL)

        While myReader.Read
            ' DoEvents keeps the window painting during the read, which also lets other queued
            ' events run before the next row is processed.
            System.Windows.Forms.Application.DoEvents()
            ' A CurrentPass outside 1 to 3 matches no case, so that row changes nothing.
            Select Case CInt(myReader.Item("CurrentPass"))
                Case 1
                    'CORRECT
                    ChartControl1.Series(0).Points.Clear()
                    ' Clearing first leaves exactly one point per series, so several rows for the
                    ' same pass overwrite each other instead of adding points.
                    chartControl1.Series(0).Points.Add(New SeriesPoint("Pass 1", New Double() {intChartCounter}))
                    chartControl1.Series(0).Label.Text = intCorrectAdaptiveQuestions & "%"

                    'WRONG    
                    ChartControl1.Series(1).Points.Clear()
                    chartControl1.Series(1).Points.Add(New SeriesPoint("Pass 1", New Double() {intChartCounter}))
                    chartControl1.Series(1).Label.Text = intWrongAdaptiveQuestions & "%"

                    'INCOMPLETE
                    ChartControl1.Series(2).Points.Clear()
                    chartControl1.Series(2).Points.Add(New SeriesPoint("Pass 1", New Double() {intChartCounter}))
                    chartControl1.Series(2).Label.Text = intNotAnsweredAdaptiveQuestions & "%"

                Case 2
                    'CORRECT
                    ChartControl1.Series(3).Points.Clear()
                    chartControl1.Series(3).Points.Add(New SeriesPoint("Pass 2", New Double() {intChartCounter}))
                    chartControl1.Series(3).Label.Text = intCorrectAdaptiveQuestions & "%"

                    'WRONG
                    ChartControl1.Series(4).Points.Clear()
                    chartControl1.Series(4).Points.Add(New SeriesPoint("Pass 2", New Double() {intChartCounter}))
                    chartControl1.Series(4).Label.Text = intWrongAdaptiveQuestions & "%"

                    'INCOMPLETE
                    ChartControl1.Series(5).Points.Clear()
                    chartControl1.Series(5).Points.Add(New SeriesPoint("Pass 2", New Double() {intChartCounter}))
                    chartControl1.Series(5).Label.Text = intNotAnsweredAdaptiveQuestions & "%"

                Case 3
                    'CORRECT
                    ChartControl1.Series(6).Points.Clear()
                    chartControl1.Series(6).Points.Add(New SeriesPoint("Pass 3", New Double() {intChartCounter}))
                    chartControl1.Series(6).Label.Text = intCorrectAdaptiveQuestions & "%"

                    'WRONG
                    ChartControl1.Series(7).Points.Clear()
                    chartControl1.Series(7).Points.Add(New SeriesPoint("Pass 3", New Double() {intChartCounter}))
                    chartControl1.Series(7).Label.Text = intWrongAdaptiveQuestions & "%"

                    'INCOMPLETE
                    ChartControl1.Series(8).Points.Clear()
                    chartControl1.Series(8).Points.Add(New SeriesPoint("Pass 3", New Double() {intChartCounter}))
                    chartControl1.Series(8).Label.Text = intNotAnsweredAdaptiveQuestions & "%"

            End Select

        End While

        ' Once the reader is closed, all nine series are written again with the same field values.
        ' Every pass therefore ends with one point and current labels, even when the query
        ' returned no rows or rows for only some passes.
        myReader.Close()

        'CORRECT
        ChartControl1.Series(0).Points.Clear()
        chartControl1.Series(0).Points.Add(New SeriesPoint("Pass 1", New Double() {intChartCounter}))
        chartControl1.Series(0).Label.Text = intCorrectAdaptiveQuestions & "%"

        'WRONG
        ChartControl1.Series(1).Points.Clear()
        chartControl1.Series(1).Points.Add(New SeriesPoint("Pass 1", New Double() {intChartCounter}))
        chartControl1.Series(1).Label.Text = intWrongAdaptiveQuestions & "%"

        'INCOMPLETE
        ChartControl1.Series(2).Points.Clear()
        chartControl1.Series(2).Points.Add(New SeriesPoint("Pass 1", New Double() {intChartCounter}))
        chartControl1.Series(2).Label.Text = intNotAnsweredAdaptiveQuestions & "%"

        'CORRECT
        ChartControl1.Series(3).Points.Clear()
        chartControl1.Series(3).Points.Add(New SeriesPoint("Pass 2", New Double() {intChartCounter}))
        chartControl1.Series(3).Label.Text = intCorrectAdaptiveQuestions & "%"

        'WRONG
        ChartControl1.Series(4).Points.Clear()
        chartControl1.Series(4).Points.Add(New SeriesPoint("Pass 2", New Double() {intChartCounter}))
        chartControl1.Series(4).Label.Text = intWrongAdaptiveQuestions & "%"

        'INCOMPLETE
        ChartControl1.Series(5).Points.Clear()
        chartControl1.Series(5).Points.Add(New SeriesPoint("Pass 2", New Double() {intChartCounter}))
        chartControl1.Series(5).Label.Text = intNotAnsweredAdaptiveQuestions & "%"

        'CORRECT
        ChartControl1.Series(6).Points.Clear()
        ChartControl1.Series(6).Points.Add(New SeriesPoint("Pass 3", New Double() {intChartCounter}))
        ChartControl1.Series(6).Label.Text = intCorrectAdaptiveQuestions & "%"

        'WRONG
        ChartControl1.Series(7).Points.Clear()
        ChartControl1.Series(7).Points.Add(New SeriesPoint("Pass 3", New Double() {intChartCounter}))
        ChartControl1.Series(7).Label.Text = intWrongAdaptiveQuestions & "%"

        'INCOMPLETE
        ChartControl1.Series(8).Points.Clear()
        ChartControl1.Series(8).Points.Add(New SeriesPoint("Pass 3", New Double() {intChartCounter}))
        ChartControl1.Series(8).Label.Text = intNotAnsweredAdaptiveQuestions & "%"
    End Sub

    ''' <summary>
    ''' A lab child is checked only when the selection table returns Complete = 1 for that lab, the
    ''' current user and the product; any other scalar leaves it unchecked. The lab list and the
    ''' completion flags come from two different connection strings, linked here by LID with one
    ''' scalar query per lab.
    ''' </summary>
    Private Sub BuildCCNA()
        'This method builds the ExtendedTreenode control used to select
        'a CCNA lab which is represented by a checked component in the datagrid

        Dim parentNode As New ExtendedTreeNode

        ' Clearing first lets repeated calls rebuild the tree instead of adding a second root.
        treeCCNA.Nodes.Clear()

        parentNode.Text = APP_EXAM_DESCRIPTION

        treeCCNA.Nodes.Add(parentNode)

        Dim MyReader As IDataReader
        Dim strSql As String

        strSql = "SELECT LabDesc,LID FROM tblCCNALabs"
        MyReader = GetReader(APP_CCNA_CONNECTION_STRING, strSql)
        While MyReader.Read
            Dim cn As New ExtendedTreeNode
            cn.Text = MyReader.Item("LabDesc")
            If QueryFunctionInt32("SELECT Complete FROM tblCCNA_Selection WHERE LID=" & CInt(MyReader.Item("LID")) & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", _
                               APP_DALTATIA_STRING, "Scalar") = 1 Then
                cn.Checked = True
            End If
            parentNode.AppendChild(cn)
        End While


        MyReader.Close()

        ' ExpandAll runs after every child is appended, so all labs show without the user opening
        ' the root.
        treeCCNA.ExpandAll()
    End Sub

    ''' <summary>
    ''' Builds a three-level tree whose tags carry the codes later read back from it. The root is
    ''' tagged "root", each category node holds its category code as a string, and each chapter node
    ''' holds "category-chapter", so category 4 with chapter 12 is tagged "4-12". Every node starts
    ''' checked, and categories whose description contains "xxx" are left out.
    ''' </summary>
    Private Sub BuildCategoryTree(ByVal bCheckAll As Boolean)
        'This method builds the ExtendedTreenode control used to filter
        'adaptive exams.

        Dim MyReader As IDataReader
        Dim chapterReader As IDataReader
        Dim strSQL As String

        Dim parentNode As New ExtendedTreeNode

        exTree_Adaptive.Nodes.Clear()

        parentNode.Text = APP_EXAM_DESCRIPTION
        parentNode.Checked = True
        parentNode.Tag = "root"

        exTree_Adaptive.Nodes.Add(parentNode)

        strSQL = "SELECT Qc_CatCode, Qc_Cat_Desc FROM Qe_Category WHERE Qc_Cat_Desc NOT LIKE '%xxx%'"
        MyReader = GetReader(APP_CONNECTION_STRING, strSQL)
        While MyReader.Read
            Dim cn As New ExtendedTreeNode
            cn.Text = MyReader.Item("Qc_Cat_Desc")
            cn.Tag = CStr(MyReader.Item("Qc_CatCode"))
            cn.Checked = True
            parentNode.AppendChild(cn)
            ' The chapter query reuses the category code through CInt(cn.Tag), so the tag set just
            ' above must stay a numeric string. Chapters come back sorted by chapter code, which
            ' fixes their order under each category.
            strSQL = "SELECT  Qe_Chapters.Qc_ChapterCode,Qe_Chapters.Qc_Chapter_Desc " & _
                     "FROM Qe_Category INNER JOIN Qe_Chapters ON Qe_Category.Qc_CatCode=Qe_Chapters.Qc_CatCode " & _
                     "WHERE Qe_Category.Qc_CatCode=" & CInt(cn.Tag) & " AND Qe_Category.Qc_Cat_Desc Not Like '%xxxSIM%' " & _
                     "ORDER BY Qe_Chapters.Qc_ChapterCode"
            ' Each chapter reader is closed before the category reader advances, so no more than
            ' two readers are open at once.
            chapterReader = GetReader(APP_CONNECTION_STRING, strSQL)
            While chapterReader.Read
                Dim cc As New ExtendedTreeNode
                cc.Text = chapterReader.Item("Qc_Chapter_Desc")
                ' The tag joins the outer row's category code and the inner row's chapter code
                ' with a hyphen; "4" and "12" give "4-12".
                cc.Tag = CStr(MyReader.Item("Qc_CatCode")) & "-" & CStr(chapterReader.Item("Qc_ChapterCode"))
                cc.Checked = True
                cn.AppendChild(cc)
            End While
            chapterReader.Close()
        End While

        MyReader.Close()

        exTree_Adaptive.ExpandAll()

        ' The count is refreshed only after the whole tree exists and every node is checked.
        GetAdaptiveCount()
    End Sub


    ''' <summary>
    ''' Any click on the tree triggers a recount, so the count is recomputed from the tree's current
    ''' state after each mouse action.
    ''' </summary>
    Private Sub exTree_Adaptive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exTree_Adaptive.Click
        GetAdaptiveCount()
    End Sub


    ''' <summary>
    ''' Counts questions whose category code matches and whose category description does not contain
    ''' "xxx". The Int32 result is narrowed with CShort, so it must fit in -32768 to 32767 or the
    ''' conversion raises an overflow.
    ''' </summary>
    Private Function GetTotalAdaptiveByCat(ByVal intCatCode As Int16) As Int16
        Dim strSql As String

        strSql = "SELECT Count(Qe_QuestionsHead.Qq_QuestCode) FROM Qe_QuestionsHead " & _
        "INNER JOIN Qe_Category ON Qe_QuestionsHead.Qq_CatCode = Qe_Category.Qc_CatCode " & _
        "WHERE Qe_Category.Qc_Cat_Desc Not Like '%xxx%' " & _
        "AND Qe_QuestionsHead.Qq_CatCode=" & intCatCode
        GetTotalAdaptiveByCat = CShort(QueryFunctionInt32(strSql, APP_CONNECTION_STRING, "Scalar"))
    End Function

    ''' <summary>
    ''' Matches on chapter code alone, across every category that passes the description filter, and
    ''' narrows the count with CShort the same way as the category version.
    ''' </summary>
    Private Function GetTotalAdaptiveByChapter(ByVal intChapterCode As Int16) As Int16
        Dim strSql As String
        strSql = "SELECT Count(Qe_QuestionsHead.Qq_QuestCode) FROM Qe_QuestionsHead " & _
                 "INNER JOIN Qe_Category ON Qe_QuestionsHead.Qq_CatCode = Qe_Category.Qc_CatCode " & _
                 "WHERE Qe_Category.Qc_Cat_Desc Not Like '%xxx%' " & _
                 "AND Qe_QuestionsHead.Qq_ChapterCode=" & intChapterCode
        GetTotalAdaptiveByChapter = CShort(QueryFunctionInt32(strSql, APP_CONNECTION_STRING, "Scalar"))
    End Function


    ''' <summary>
    ''' Worked case: slider at 50, a category with 30 questions and intTotalAdaptive of 200 give 50
    ''' * 30 / 200 = 7.5, which RoundDecUp then turns into the whole number returned through CShort.
    ''' The result depends on the slider position, the live database count and the field
    ''' intTotalAdaptive, all read at call time.
    ''' </summary>
    Public Function DoAdaptiveSliderRatioCat(ByVal intCatCode As Int16) As Int16
        'This function retrieves the total questions available for a particular category and and does the
        'mathematical calculation to determine what percentage of the number of questions chosen on the slider to
        'apply to the correct category.
        'Category % = Sum % + Category %

        Dim sngCalculate As Single

        ' The / operator in VB returns a Double even for integer operands, so the fraction
        ' survives until it is stored in the Single.
        sngCalculate = trkAdaptive.Value * GetTotalAdaptiveByCat(intCatCode) / intTotalAdaptive

        DoAdaptiveSliderRatioCat = CShort(RoundDecUp(sngCalculate))


    End Function

    ''' <summary>
    ''' Same proportion as the category version using a chapter's count: slider 40, a chapter with
    ''' 15 questions and a total of 120 give 40 * 15 / 120 = 5, already whole before RoundDecUp.
    ''' </summary>
    Public Function DoAdaptiveSliderRatioChapter(ByVal intChapterCode As Int16) As Int16
        'This function retrieves the total questions available for a particular chapter and and does the
        'mathematical calculation to determine what percentage of the number of questions chosen on the slider to
        'apply to the correct chapter.
        'Chapter % = Sum % + Chapter %

        Dim sngCalculate As Single

        sngCalculate = trkAdaptive.Value * GetTotalAdaptiveByChapter(intChapterCode) / intTotalAdaptive

        DoAdaptiveSliderRatioChapter = CShort(RoundDecUp(sngCalculate))


    End Function


    ''' <summary>
    ''' Both branches set the same five buttons, so a False call followed by a True call restores
    ''' exactly what was locked; btnBegin and btnBeginAdaptive are outside this set.
    ''' </summary>
    Public Sub ButtonEnableState(ByVal bEnable As Boolean)
        'This method enables the navigation buttons on the main panel
        'This prevents the user from clicking them too fast and causing
        'unpredicatbale display results.

        If bEnable = False Then
            btnHome.Enabled = False
            btnPretest.Enabled = False
            btnAdaptive.Enabled = False
            btnSimExercises.Enabled = False
            btnSimExam.Enabled = False

        Else
            btnHome.Enabled = True
            btnPretest.Enabled = True
            btnAdaptive.Enabled = True
            btnSimExercises.Enabled = True
            btnSimExam.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Names are compared after UCase, so callers may pass "Home" or "SimExer" in any case; a name
    ''' that matches no case leaves every panel as it was. Apart from SIMEXER, each case shows one
    ''' holder and hides the other five controls, so only one is visible afterwards.
    ''' </summary>
    Public Sub ShowPanel(ByVal strPanel As String)
        'Show the appropriate panel only, strPanel is string value passed to this sub.

        Select Case UCase(strPanel)
            Case "HOME"
                pnlHolder_Home.Visible = True
                pnlHolder_Pretest.Visible = False
                pnlHolder_Adaptive.Visible = False
                pnlHolder_SimulatedExercise.Visible = False
                pnlHolder_SimulatedExam.Visible = False
                pnlCCNA.Visible = False
            Case "PRETEST"
                pnlHolder_Pretest.Visible = True
                pnlHolder_Home.Visible = False
                pnlHolder_Adaptive.Visible = False
                pnlHolder_SimulatedExercise.Visible = False
                pnlHolder_SimulatedExam.Visible = False
                pnlCCNA.Visible = False
            Case "ADAPTIVE"
                pnlHolder_Adaptive.Visible = True
                pnlHolder_Home.Visible = False
                pnlHolder_Pretest.Visible = False
                pnlHolder_SimulatedExercise.Visible = False
                pnlHolder_SimulatedExam.Visible = False
                pnlCCNA.Visible = False
            ' The exam name decides which exercise panel opens; three names, compared upper-cased,
            ' select pnlCCNA.
            Case "SIMEXER"
                'Split for CCNA Products
                If UCase(APP_EXAM_NAME) = "CCNA802" Or UCase(APP_EXAM_NAME) = "CCNA816" Or UCase(APP_EXAM_NAME) = "CCNA822" Then
                    pnlCCNA.Visible = True
                Else
                    pnlHolder_SimulatedExercise.Visible = True
                End If

                ' Neither pnlCCNA nor pnlHolder_SimulatedExercise is hidden in this branch, so
                ' whichever one was not chosen keeps the visibility it already had.
                pnlHolder_Home.Visible = False
                pnlHolder_Pretest.Visible = False
                pnlHolder_Adaptive.Visible = False
                pnlHolder_SimulatedExam.Visible = False
            Case "SIMEXAM"
                pnlHolder_SimulatedExam.Visible = True
                pnlHolder_Home.Visible = False
                pnlHolder_Pretest.Visible = False
                pnlHolder_Adaptive.Visible = False
                pnlHolder_SimulatedExercise.Visible = False
                pnlCCNA.Visible = False

        End Select
    End Sub

    ''' <summary>
    ''' Paired with AdvanceAdaptiveOn: after either call exactly one of pnlAdvanceAdaptive and
    ''' trkAdaptive is enabled, and the panel's color shows which state is active.
    ''' </summary>
    Public Sub AdvanceAdaptiveOff()
        'Deactivates the advance adaptive settings and re-enables the slider.

        pnlAdvanceAdaptive.BackColor = System.Drawing.Color.Silver
        pnlAdvanceAdaptive.Enabled = False
        trkAdaptive.Enabled = True

    End Sub

    ''' <summary>
    ''' A white background marks the enabled advanced panel, matching the silver used when it is
    ''' off. The slider is locked while advanced options are editable, so the user cannot change
    ''' both inputs at once.
    ''' </summary>
    Public Sub AdvanceAdaptiveOn()
        pnlAdvanceAdaptive.BackColor = System.Drawing.Color.White
        pnlAdvanceAdaptive.Enabled = True
        trkAdaptive.Enabled = False
    End Sub

    ''' <summary>
    ''' All five Set* methods follow this order: lock buttons, switch the panel, give exactly one
    ''' button its On image and the others Off images, then unlock. Image file names must match
    ''' embedded resource names, because ChangeGraphics leaves a button's image unchanged when a
    ''' name is not found.
    ''' </summary>
    Friend Sub SetHome()
        'This procedure shows the Home panel, and also sets the
        'appropriate graphic for the button class to display.
        ButtonEnableState(False)


        ShowPanel("Home")
        ChangeGraphics("Home-On.jpg", "Home")
        ChangeGraphics("Pretest-Off.jpg", "Pretest")
        ChangeGraphics("ADrill-Off.jpg", "Adaptive")
        ChangeGraphics("SimExer-Off.jpg", "SimExer")
        ChangeGraphics("SimExam-Off.jpg", "SimExam")

        ButtonEnableState(True)
    End Sub


    Public Sub SetPretest()
        'This procedure shows the Pretest panel, and also sets the
        'appropriate graphic for the button class to display.

        ButtonEnableState(False)

        ShowPanel("Pretest")
        ChangeGraphics("Home-Off.jpg", "Home")
        ChangeGraphics("Pretest-On.jpg", "Pretest")
        ChangeGraphics("ADrill-Off.jpg", "Adaptive")
        ChangeGraphics("SimExer-Off.jpg", "SimExer")
        ChangeGraphics("SimExam-Off.jpg", "SimExam")

        ButtonEnableState(True)
    End Sub


    Public Sub SetAdaptive()
        'This procedure shows the Adaptive panel, and also sets the
        'appropriate graphic for the button class to display.
        ButtonEnableState(False)

        ShowPanel("Adaptive")
        ChangeGraphics("Home-Off.jpg", "Home")
        ChangeGraphics("Pretest-Off.jpg", "Pretest")
        ChangeGraphics("ADrill-On.jpg", "Adaptive")
        ChangeGraphics("SimExer-Off.jpg", "SimExer")
        ChangeGraphics("SimExam-Off.jpg", "SimExam")
        ButtonEnableState(True)
    End Sub


    Public Sub SetSimExer()
        'This procedure shows the SimExer panel, and also sets the
        'appropriate graphic for the button class to display.
        ButtonEnableState(False)

        ' ShowPanel chooses between pnlCCNA and the exercise holder from APP_EXAM_NAME, while the
        ' SimExer button receives the same On image in both cases.
        ShowPanel("SimExer")
        ChangeGraphics("Home-Off.jpg", "Home")
        ChangeGraphics("Pretest-Off.jpg", "Pretest")
        ChangeGraphics("ADrill-Off.jpg", "Adaptive")
        ChangeGraphics("SimExer-On.jpg", "SimExer")
        ChangeGraphics("SimExam-Off.jpg", "SimExam")
        ButtonEnableState(True)
    End Sub


    Public Sub SetSimExam()
        'This procedure shows the SimExam panel, and also sets the
        'appropriate graphic for the button class to display.

        ButtonEnableState(False)

        ShowPanel("SimExam")
        ChangeGraphics("Home-Off.jpg", "Home")
        ChangeGraphics("Pretest-Off.jpg", "Pretest")
        ChangeGraphics("ADrill-Off.jpg", "Adaptive")
        ChangeGraphics("SimExer-Off.jpg", "SimExer")
        ChangeGraphics("SimExam-On.jpg", "SimExam")
        ButtonEnableState(True)
    End Sub

    ''' <summary>
    ''' Resources are looked up as the entry assembly's name, a dot and strImage, so an entry
    ''' assembly named App and "Home-On.jpg" give "App.Home-On.jpg". A missing resource yields
    ''' Nothing and the target keeps its image, and an unrecognised strButton changes nothing. Any
    ''' exception is caught and ignored, leaving the previous image in place.
    ''' </summary>
    Public Sub ChangeGraphics(ByVal strImage As String, ByVal strButton As String)
        'This method accepts parameters that specify which object types will have their
        'images replaced. Highlighted = On, Non-Highlighted = Off. strImage is the file name
        'of the desired image. strButton is the type of button that will have it's visual 
        'representation changed.

        Dim asmEntry As System.Reflection.Assembly
        Dim map As Stream
        Dim BMPImage As System.Drawing.Bitmap
        Dim strMainAssembly As String

        asmEntry = System.Reflection.Assembly.GetEntryAssembly()
        ' GetEntryAssembly returns the process's startup executable, so the images have to be
        ' embedded there rather than in a referenced library.
        strMainAssembly = asmEntry.GetName.Name.ToString

        Try
            map = asmEntry.GetManifestResourceStream(strMainAssembly & "." & strImage)
            Select Case strButton
                ' "pnlAdvance" sets the advanced panel's background image instead of a button
                ' image; none of the Set* methods above pass it.
                Case "pnlAdvance"
                    If Not map Is Nothing Then
                        BMPImage = New System.Drawing.Bitmap(map)
                        pnlAdvanceAdaptive.BackgroundImage = BMPImage
                        map.Close()
                    End If
                Case "Home"
                    If Not map Is Nothing Then
                        BMPImage = New System.Drawing.Bitmap(map)
                        btnHome.Image = BMPImage
                        map.Close()
                    End If
                Case "Pretest"
                    If Not map Is Nothing Then
                        BMPImage = New System.Drawing.Bitmap(map)
                        btnPretest.Image = BMPImage
                        map.Close()
                    End If
                Case "Adaptive"
                    If Not map Is Nothing Then
                        BMPImage = New System.Drawing.Bitmap(map)
                        btnAdaptive.Image = BMPImage
                        map.Close()
                    End If
                Case "SimExer"
                    If Not map Is Nothing Then
                        BMPImage = New System.Drawing.Bitmap(map)
                        btnSimExercises.Image = BMPImage
                        map.Close()
                    End If
                Case "SimExam"
                    If Not map Is Nothing Then
                        BMPImage = New System.Drawing.Bitmap(map)
                        btnSimExam.Image = BMPImage
                        map.Close()
                    End If
            End Select
        Catch ex As Exception

        End Try


    End Sub


    ''' <summary>
    ''' Starts a pretest. If any pretest history row exists for the user and product, the user must
    ''' confirm, with No as the default button; No closes the reader, re-enables btnBegin and
    ''' returns. Otherwise a loading window appears, the old simulated exam view is cleared and
    ''' CreateNewPretest runs. The question total is then read from lblPretestCount, frmQuizzer
    ''' opens and this form is hidden.
    ''' </summary>
    Private Sub btnBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBegin.Click

        Dim thnPretest As frmQuizzer
        Dim frmLoadingFakeExam As frmLoading
        Dim myReader As IDataReader
        Dim strSQL As String

        ' Disabling btnBegin blocks a second click while the pretest is built; both return paths
        ' turn it back on.
        btnBegin.Enabled = False


        tmrHistoryChartBuild.Stop()
        tmrHistoryChartBuild.Stop()

        ' The mode is set before the history check, so it stays Pretest even when the user
        ' cancels.
        APP_CURRENT_TEST_MODE = ExamModes.Pretest

        strSQL = "SELECT CatCode FROM Pretest_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & _
              APP_PRODUCT_ID & "'"

        myReader = GetReader(APP_DALTATIA_STRING, strSQL)

        If myReader.Read Then
            ' blnAssessmentFromMain is cleared whenever earlier history exists, before the user's
            ' answer is known.
            blnAssessmentFromMain = False
            If MessageBox.Show("Retaking this Pretest will overwrite your previously generated Pretest Assessment Report" & vbCrLf & _
                                    "Are you sure you would like to continue?", "Notice", MessageBoxButtons.YesNo, _
                                    MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = _
                               Windows.Forms.DialogResult.No Then
                myReader.Close()
                btnBegin.Enabled = True
                Return
            End If
        End If
        myReader.Close()

        frmLoadingFakeExam = New frmLoading
        frmLoadingFakeExam.Show()

        FlushSimExamHTMUI()
        ' DoEvents lets the loading window paint before CreateNewPretest starts.
        Windows.Forms.Application.DoEvents()

        CreateNewPretest()

        ' lblPretestCount must hold a whole number at this point; CInt raises an exception for
        ' other text.
        intQuestTotal = CInt(lblPretestCount.Text)

        GC.Collect()

        thnPretest = New frmQuizzer

        thnPretest.Show()

        frmLoadingFakeExam.Close()

        ' Hide, not Close, keeps this form and its fields alive while frmQuizzer runs.
        Me.Hide()


        btnBegin.Enabled = True
    End Sub


    ''' <summary>
    ''' The start is refused only when advanced mode is checked and nothing advanced is chosen: both
    ''' combos on their first entry, no search text and notes unchecked. Without advanced mode the
    ''' check passes at once.
    ''' </summary>
    Private Sub btnBeginAdaptive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBeginAdaptive.Click


        If chkAdvance.Checked And cmbSorting.SelectedIndex = 0 And chkAdvance.Checked And cmbByPriority.SelectedIndex = 0 And _
                txtAdvanceWordSrc.Text.Length = 0 And chkNotes.Checked = False Then
            MessageBox.Show("You have not selected any advanced options.")
            Return
        End If

        bClosedFromSelection = True

        frmQuizzer.bCountDown = False
        tmrHistoryChartBuild.Stop()
        System.Windows.Forms.Application.DoEvents()

        btnBeginAdaptive.Enabled = False

        Dim frmLoadingFakeExam As frmLoading


        frmLoadingFakeExam = New frmLoading
        frmLoadingFakeExam.Show()
        'Gracefully close a previous quiz

        FlushSimExamHTMUI()

        ' The mode is set first, so it already reads Adaptive while BuildUserSelectionAdaptive
        ' runs.
        APP_CURRENT_TEST_MODE = ExamModes.Adaptive
        BuildUserSelectionAdaptive()


        frmLoadingFakeExam.Close()

        ' The main form closes only when CBool(bNoData) is False after the selection is built;
        ' btnBeginAdaptive is re-enabled in both cases.
        If Not CBool(bNoData) Then
            Me.Close()
        End If
        btnBeginAdaptive.Enabled = True
    End Sub


    ''' <summary>
    ''' Each navigation click goes through its Set* method, so panel visibility and button images
    ''' change together.
    ''' </summary>
    Private Sub btnHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHome.Click
        SetHome()
    End Sub

    Private Sub btnPretest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPretest.Click
        SetPretest()
    End Sub

    Private Sub btnAdaptive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdaptive.Click
        SetAdaptive()
    End Sub


    Private Sub btnSimExercises_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimExercises.Click
        SetSimExer()
    End Sub

    Private Sub btnSimExam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSimExam.Click
        SetSimExam()
    End Sub


End Class
