''' <summary>
''' Builds a historical-analysis report for the current user and product. On load, per-pass
''' correctness rates from the pass history table are put into a stacked chart. An HTML template is
''' then filled with the user's names and the date and rendered in an HTMLUI control. At prerender
''' time, a placeholder tag in that page is bound to the chart. Hovering a bar queries the history
''' table again for that pass and shows counts and percentages in a tooltip, while the print button
''' previews the rendered document. GetCatChartHTML and AddCatChartIMG together export one PNG per
''' category and return an ordered list of image tags.
''' </summary>
Public Class frmHistAnalysis
	''' <summary>
	''' Both charts are shown and made visible before any binding, so the chart embedded in the page
	''' is not hidden.
	''' </summary>
	Private Sub HtmluiControl1_PreRenderDocument(ByVal sender As System.Object, ByVal e As Syncfusion.Windows.Forms.HTMLUI.PreRenderDocumentArgs) Handles HtmluiControl1.PreRenderDocument
		Me.chartHistByPass.Show()
		Me.chartHistByChapter.Show()
		Dim objCustControl As Syncfusion.Windows.Forms.HTMLUI.CustomControlBase
		Dim hashTable As New Hashtable
		Me.chartHistByPass.Visible = True
		Me.chartHistByChapter.Visible = True

		hashTable = e.Document.ElementsByUserID
		' A document with user-ID elements is the filled template; with none, the template is
		' loaded again through LoadHtmlui_HTML.
		If hashTable.Count > 0 Then
			Dim Element As Syncfusion.Windows.Forms.HTMLUI.BaseElement

			' The key must match the id written into the [ChartSummary] replacement in
			' LoadHtmlui_HTML, or the lookup finds no element.
			Element = hashTable("chartHistByPass")
			' Constructing the custom control ties the chart to the placeholder element; the
			' returned object itself is not kept.
			objCustControl = New Syncfusion.Windows.Forms.HTMLUI.CustomControlBase(Element, Me.chartHistByPass)
		Else
			LoadHtmlui_HTML()
		End If
	End Sub

	''' <summary>
	''' Reads the user's name fields, reads the template file into one string, replaces each
	''' bracketed token, and hands the result to the HTMLUI control.
	''' </summary>
	Sub LoadHtmlui_HTML()
		Dim htmlSummary As New System.Text.StringBuilder
		Dim currentTime As Date = Now
		Dim reader As IDataReader
		Dim sSql As String = "SELECT User_Name,User_FirstName,User_LastName FROM User_RegData WHERE User_ID=" & intCurrentUserID
		reader = GetReader(APP_DALTATIA_STRING, sSql)
		' Only the first row returned for intCurrentUserID is used.
		reader.Read()

		Dim sr As New System.IO.StreamReader(APP_DATA_PATH & "\EngineFiles\HTML\historical_analysis_template.html")
		Dim str As String = sr.ReadToEnd()
		str = str.Replace("[FName]", CStr(reader("User_FirstName")))
		str = str.Replace("[LName]", CStr(reader("User_LastName")))
		str = str.Replace("[Username]", CStr(reader("User_Name")))
		' The name fields are read before the reader is closed; the remaining tokens come from
		' application values.
		reader.Close()
		str = str.Replace("[ProductName]", APP_EXAM_DESCRIPTION)
		str = str.Replace("[Date]", currentTime.ToShortDateString)
		' The custom tag replacing [ChartSummary] is what PreRenderDocument later finds by its id
		' and swaps for the live chart.
		str = str.Replace("[ChartSummary]", "<chartHistByPass id=""chartHistByPass""></chartHistByPass>")
		sr.Close()

		Me.HtmluiControl1.LoadFromString(str)
		' A print document exists as soon as the page loads; btnPrint_Click builds a fresh one for
		' each preview.
		PD = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument(Me.HtmluiControl1.Document)
	End Sub

	''' <summary>
	''' Each history row is one pass. Series 0–2 hold pass 3, series 3–5 pass 2, and series 6–8 pass
	''' 1, each triple being correct, incorrect and unanswered. Each series is cleared before its
	''' point is added, so with several rows for one pass the last row read wins. Rows whose
	''' CurrentPass is not 1, 2 or 3 are ignored.
	''' </summary>
	Sub BuildSummaryChart()
		Dim correct As Integer
		Dim incorrect As Integer
		Dim notanswered As Integer
		Dim sSql As String
		sSql = "SELECT * FROM Adaptive_Pass_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
		Dim reader As IDataReader = GetReader(APP_DALTATIA_STRING, sSql)

		Do While reader.Read
			If CInt(reader("TotalAdaptive")) > 0 Then
				' For example, Pass_Correct 7 of TotalAdaptive 9 gives 77.78, which CInt rounds to
				' 78; wrong 2 gives 22. Because each share is rounded on its own, three thirds
				' give 33+33+33=99, so the sum need not be exactly 100.
				correct = CInt(CInt(reader("Pass_Correct")) / CInt(reader("TotalAdaptive")) * 100)	' calculate the rate of correctness
				incorrect = CInt(CInt(reader("Pass_Wrong")) / CInt(reader("TotalAdaptive")) * 100)	' calculate the rate of incorrectness
				notanswered = CInt(CInt(reader("Pass_NoAnswer")) / CInt(reader("TotalAdaptive")) * 100)	' calculate the rate of unanswered
			Else
				correct = 0
				incorrect = 0
				notanswered = 0
			End If


			' A zero total sets the unanswered share to 100. With a zero
			' total this gives the full-stacked bar a nonzero sum, so it draws as all unanswered.
			If notanswered = 0 AndAlso CInt(reader("TotalAdaptive")) = 0 Then
				notanswered = 100
			End If

			' The history row's pass number picks which triple of series receives this row's
			' points.
			Select Case CInt(reader("CurrentPass"))
				Case 3
					Me.chartHistByPass.Series.Item(0).Points.Clear()
					Me.chartHistByPass.Series.Item(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 3", New Double() {correct}))
					' The label is set on the series, so its single point shows the rounded
					' percentage followed by "%".
					Me.chartHistByPass.Series.Item(0).Label.Text = correct & "%"
					Me.chartHistByPass.Series.Item(1).Points.Clear()
					Me.chartHistByPass.Series.Item(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 3", New Double() {incorrect}))
					Me.chartHistByPass.Series.Item(1).Label.Text = incorrect & "%"
					Me.chartHistByPass.Series.Item(2).Points.Clear()
					Me.chartHistByPass.Series.Item(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 3", New Double() {notanswered}))
					Me.chartHistByPass.Series.Item(2).Label.Text = notanswered & "%"
				Case 2
					Me.chartHistByPass.Series.Item(3).Points.Clear()
					Me.chartHistByPass.Series.Item(3).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 2", New Double() {correct}))
					Me.chartHistByPass.Series.Item(3).Label.Text = correct & "%"
					Me.chartHistByPass.Series.Item(4).Points.Clear()
					Me.chartHistByPass.Series.Item(4).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 2", New Double() {incorrect}))
					Me.chartHistByPass.Series.Item(4).Label.Text = incorrect & "%"
					Me.chartHistByPass.Series.Item(5).Points.Clear()
					Me.chartHistByPass.Series.Item(5).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 2", New Double() {notanswered}))
					Me.chartHistByPass.Series.Item(5).Label.Text = notanswered & "%"
				Case 1
					Me.chartHistByPass.Series.Item(6).Points.Clear()
					Me.chartHistByPass.Series.Item(6).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Double() {correct}))
					Me.chartHistByPass.Series.Item(6).Label.Text = correct & "%"
					Me.chartHistByPass.Series.Item(7).Points.Clear()
					Me.chartHistByPass.Series.Item(7).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Double() {incorrect}))
					Me.chartHistByPass.Series.Item(7).Label.Text = incorrect & "%"
					Me.chartHistByPass.Series.Item(8).Points.Clear()
					Me.chartHistByPass.Series.Item(8).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Double() {notanswered}))
					Me.chartHistByPass.Series.Item(8).Label.Text = notanswered & "%"
					Dim chartTitle1 As New DevExpress.XtraCharts.ChartTitle
					chartTitle1.Text = "hewllo"
					chartTitle1.Visible = False
					Me.chartHistByPass.Titles.Add(chartTitle1)
			End Select

		Loop
		reader.Close()
	End Sub


	''' <summary>
	''' For each distinct CatCode in the user's priority rows, priority 3 counts as correct, 2 as
	''' wrong and 1 as unanswered. Each is divided by the category's total row count to give a
	''' percentage. A chart image is exported for the category and an &lt;li&gt; with its
	''' description and image is appended.
	''' </summary>
	Function GetCatChartHTML() As String
		Dim strText As String = ""
		Dim counter As Int16 = 1
		Dim catCode As Int16
		Dim correct As Int16
		Dim wrong As Int16
		Dim notanswered As Int16
		Dim catDesc As String
		Dim catChartSumText As String
		Dim sSql As String

		Dim catReader As IDataReader
		sSql = "SELECT CatCode FROM Adaptive_Priority WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' GROUP BY CatCode"
		catReader = GetReader(APP_DALTATIA_STRING, sSql)
		Do While catReader.Read
			catCode = CInt(catReader("CatCode"))

			' The description comes from the category table on APP_CONNECTION_STRING, while the
			' counts come from APP_DALTATIA_STRING.
			catDesc = QueryFunctionString("SELECT Qc_Cat_Desc FROM Qe_Category WHERE Qc_CatCode=" & catCode, APP_CONNECTION_STRING, "Scalar")

			Dim numOfQuestions As Int16 = QueryFunctionInt32("SELECT Count(Priority) FROM Adaptive_Priority WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND CatCode=" & CInt(catReader("CatCode")), APP_DALTATIA_STRING, "Scalar")
			' For example, 3 rows with Priority 3 out of 8 gives 37.5, which CInt rounds to even
			' as 38 before it is stored in an Int16.
			correct = CInt((QueryFunctionInt32("SELECT Count(Priority) FROM Adaptive_Priority WHERE Priority=3 AND CatCode=" & catCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", APP_DALTATIA_STRING, "Scalar") / numOfQuestions) * 100)
			wrong = CInt((QueryFunctionInt32("SELECT Count(Priority) FROM Adaptive_Priority WHERE Priority=2 AND CatCode=" & catCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", APP_DALTATIA_STRING, "Scalar") / numOfQuestions) * 100)
			notanswered = CInt((QueryFunctionInt32("SELECT Count(Priority) FROM Adaptive_Priority WHERE Priority=1 AND CatCode=" & catCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", APP_DALTATIA_STRING, "Scalar") / numOfQuestions) * 100)

			' The alt text carries raw counts rather than percentages, and only correct and wrong
			' are included.
			catChartSumText = "Correct: " & QueryFunctionInt32("SELECT Count(Priority) FROM Adaptive_Priority WHERE Priority=3 AND CatCode=" & catCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", APP_DALTATIA_STRING, "Scalar")
			catChartSumText = catChartSumText & " Wrong: " & QueryFunctionInt32("SELECT Count(Priority) FROM Adaptive_Priority WHERE Priority=2 AND CatCode=" & catCode & " AND User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'", APP_DALTATIA_STRING, "Scalar")

			' The PNG must be written before the tag that points to it is used. The counter
			' numbers the files 1, 2, 3…, so each call overwrites files with the same numbers from
			' an earlier call.
			AddCatChartIMG(counter, correct, wrong, notanswered)
			Dim imgPath As String = APP_DATA_PATH & "\EngineFiles\HTML\CatChart\" & counter & ".png"
			strText = strText & "<li>" & catDesc & "<img src='" & imgPath & "' alt='" & catChartSumText & "' border=0> </li>"
			counter = counter + 1
		Loop
		catReader.Close()
		' With no categories, the caller gets the text NO DATA instead of an empty list.
		If strText.Length = 0 Then
			Return "NO DATA"
		Else
			Return "<OL>" & strText & "</OL>"
		End If
	End Function

	''' <summary>
	''' The single chartHistByChapter control is reused for every category. Its first three series
	''' are refilled and the chart is exported at once, so each image captures this call's values
	''' before the next call replaces them.
	''' </summary>
	Sub AddCatChartIMG(ByVal intChartNumber As Int16, ByVal intCorrect As Int16, ByVal intWrong As Int16, ByVal intNotAnswered As Int16)
		Dim thisChart As DevExpress.XtraCharts.ChartControl
		thisChart = Me.chartHistByChapter
		thisChart.Series.Item(0).Points.Clear()
		thisChart.Series.Item(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Double() {intCorrect}))
		thisChart.Series.Item(1).Points.Clear()
		thisChart.Series.Item(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Double() {intWrong}))
		thisChart.Series.Item(2).Points.Clear()
		thisChart.Series.Item(2).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass 1", New Double() {intNotAnswered}))
		thisChart.ExportToImage(APP_DATA_PATH & "\EngineFiles\HTML\CatChart\" & intChartNumber & ".png", System.Drawing.Imaging.ImageFormat.Png)
	End Sub

	''' <summary>
	''' Puts back the arrow cursor that ObjectHotTracked switches to a hand.
	''' </summary>
	Private Sub ChartControl1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
		Me.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.ToolTipController1.HideHint()
		Application.DoEvents()
	End Sub

	''' <summary>
	''' Hiding the hint and turning the controller off keep a delayed hint from appearing after
	''' focus leaves; ObjectHotTracked turns it back on.
	''' </summary>
	Private Sub chartHistByPass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles chartHistByPass.LostFocus
		Me.ToolTipController1.HideHint()
		Me.ToolTipController1.Active = False
		Application.DoEvents()
	End Sub

	''' <summary>
	''' Same reset as on focus loss, so a hint queued by hot tracking does not pop up after the
	''' mouse has left the chart.
	''' </summary>
	Private Sub chartHistByPass_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chartHistByPass.MouseLeave
		Me.ToolTipController1.HideHint()
		Me.ToolTipController1.Active = False
		Application.DoEvents()
	End Sub

	''' <summary>
	''' Fires as the mouse tracks chart objects. A series point under the mouse gets a tooltip built
	''' from a fresh query for its pass, and anything else hides the tooltip.
	''' </summary>
	Private Sub chartHistByPass_ObjectHotTracked(ByVal sender As Object, ByVal e As DevExpress.XtraCharts.HotTrackEventArgs) Handles chartHistByPass.ObjectHotTracked
		Dim point As DevExpress.XtraCharts.SeriesPoint = e.HitInfo.SeriesPoint
		If Not point Is Nothing Then
			Me.Cursor = System.Windows.Forms.Cursors.Hand
			Dim args As New DevExpress.Utils.ToolTipControllerShowEventArgs
			Dim strContent() As String
			Dim superTip As New DevExpress.Utils.SuperToolTip
			Dim superTipTitleItem1 As New DevExpress.Utils.ToolTipTitleItem

			superTipTitleItem1.Text = e.HitInfo.SeriesPoint.Argument & " Summary"

			' Arguments are "Pass 1" to "Pass 3" as set in BuildSummaryChart; Substring(5) drops
			' the five characters "Pass ", so "Pass 3" gives "3".
			strContent = ShowPassSummary(e.HitInfo.SeriesPoint.Argument.Substring(5))		' parse out the pass number

			superTip.Items.Add(superTipTitleItem1)
			' Indices 0–3 are raw counts and 4–6 are percentages, matching the order
			' ShowPassSummary fills.
			superTip.Items.Add("Number Correct: " & strContent(0))
			superTip.Items.Add("Number Incorrect: " & strContent(1))
			superTip.Items.Add("Number Unanswered: " & strContent(2))
			superTip.Items.Add("Total Number: " & strContent(3))
			superTip.Items.Add("Percent Correct: " & strContent(4) & "%")
			superTip.Items.Add("Percent Incorrect: " & strContent(5) & "%")
			superTip.Items.Add("Percent Unanswered: " & strContent(6) & "%")
			' Specify the tooltip's contents.
			args.SuperTip = superTip
			' Specify the tooltip type.
			args.ToolTipType = DevExpress.Utils.ToolTipType.SuperTip

			' Specify an initial pause before the tooltip is shown.
			Me.ToolTipController1.InitialDelay = 5000
			' Specify the time period required to reshow the tooltip if the user switches to another tooltip receiver.
			Me.ToolTipController1.ReshowDelay = 1000
			' The leave and focus handlers set Active to False, so it has to be switched back on
			' before the hint can show.
			Me.ToolTipController1.Active = True

			' Show the tooltip in the required position.
			Me.ToolTipController1.ShowHint(args, System.Windows.Forms.Control.MousePosition)
		Else
			Me.ToolTipController1.HideHint()
			Me.ToolTipController1.Active = False
			Application.DoEvents()
		End If
	End Sub


	''' <summary>
	''' Returns seven strings for the first matching history row of the pass. A TotalAdaptive of 0
	''' skips the division and gives percentages of 0.
	''' </summary>
	Public Function ShowPassSummary(ByVal intPass As String) As String()
		Application.DoEvents()
		Dim drSummary As IDataReader
		Dim strSumQuery As String
		Dim intCorrect As Integer, intNotAnswered As Integer, intWrong As Integer
		Dim strSummary() As String
		' CInt converts the pass text to a number before it is placed in the query.
		strSumQuery = "SELECT * FROM Adaptive_Pass_History WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "' AND CurrentPass=" & CInt(intPass)

		drSummary = GetReader(APP_DALTATIA_STRING, strSumQuery)

		If drSummary.Read() Then
			If CInt(drSummary("TotalAdaptive")) > 0 Then
				intCorrect = CInt(CInt(drSummary("Pass_Correct")) / CInt(drSummary("TotalAdaptive")) * 100)	' calculate the rate of correctness
				intWrong = CInt(CInt(drSummary("Pass_Wrong")) / CInt(drSummary("TotalAdaptive")) * 100)	' calculate the rate of incorrectness
				intNotAnswered = CInt(CInt(drSummary("Pass_NoAnswer")) / CInt(drSummary("TotalAdaptive")) * 100)	' calculate the rate of unanswered
			End If

			' ReDim with 6 gives seven elements, indices 0 to 6.
			ReDim strSummary(6)
			strSummary(0) = CStr(drSummary("Pass_Correct"))
			strSummary(1) = CStr(drSummary("Pass_Wrong"))
			strSummary(2) = CStr(drSummary("Pass_NoAnswer"))
			strSummary(3) = CStr(drSummary("TotalAdaptive"))
			strSummary(4) = CStr(intCorrect)
			strSummary(5) = CStr(intWrong)
			strSummary(6) = CStr(intNotAnswered)

			drSummary.Close()
			Return strSummary
		Else
			' With no matching row, every element is "0", so callers can index all seven without
			' checking.
			ReDim strSummary(6)
			strSummary(0) = "0"
			strSummary(1) = "0"
			strSummary(2) = "0"
			strSummary(3) = "0"
			strSummary(4) = "0"
			strSummary(5) = "0"
			strSummary(6) = "0"
			drSummary.Close()
			Return strSummary
		End If
	End Function


	''' <summary>
	''' Shared by LoadHtmlui_HTML and btnPrint_Click, each of which replaces it with a print
	''' document over the control's current document.
	''' </summary>
	Dim PD As Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument
	Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
		' Rebuilding on each click makes the preview reflect what the control shows now.
		PD = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument(Me.HtmluiControl1.Document)
		' All four margins are zero, so the page prints from edge to edge.
		PD.DefaultPageSettings.Margins.Left = 0
		PD.DefaultPageSettings.Margins.Right = 0
		PD.DefaultPageSettings.Margins.Top = 0
		PD.DefaultPageSettings.Margins.Bottom = 0
		Dim printPreview As New PrintPreviewDialog
		printPreview.Document = PD
		printPreview.WindowState = FormWindowState.Maximized
		printPreview.UseAntiAlias = True	'  slows print preview but makes it look much better
		' Show opens the preview modeless, so the report form stays usable while the preview is
		' open.
		printPreview.Show()

	End Sub

	Private Sub frmHistAnalysis_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' The chart points are filled before the HTML loads, so when prerender embeds the chart it
		' already holds data.
		BuildSummaryChart()	' builds chart from Pass_History
		LoadHtmlui_HTML()
	End Sub
End Class
