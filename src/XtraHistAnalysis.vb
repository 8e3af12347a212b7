''' <summary>
''' Fills the history report's labels and chart just before it prints. It loads the current user's
''' name and the date, and counts that user's Adaptive_Priority rows for the product at priorities
''' 3, 2 and 1 and in total. It turns those counts into percentages. It then plots each stored pass
''' score as a pair of chart series and fills the chapter results table. Any exception is shown in a
''' message box, and the shared reader is closed in the Finally block.
''' </summary>
Public Class XtraHistAnalysis

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub XtraHistAnalysis_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Starts at 0 and goes up by two for each history row, because each pass uses two
        ' neighbouring series.
        Dim chartcounter As Short
        Dim objRdr As IDataReader = Nothing
        Try
            Dim strQuery As String
            Dim intPassResults As Short

            Dim currenttime As Date = Date.Now

            ' The first (newest) history row is labelled "Pass 3", the next "Pass 2", and so on.
            ' These labels come from this counter, not from the stored pass number.
            intPassResults = 3

            DaltaTia.GradeByChapter("Adaptive")

            strQuery = "SELECT User_FirstName,User_LastName FROM User_RegData WHERE User_ID=" & DaltaTia.intCurrentUserID
            objRdr = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, strQuery)

            ' If no user row exists, the Item reads throw and the Catch block shows the message.
            objRdr.Read()
            lblTitle.Text = DaltaTia.APP_EXAM_DESCRIPTION
            lblName.Text = "User Name: " & CStr(objRdr.Item("User_FirstName")) & " " & CStr(objRdr.Item("User_LastName"))
            lblDate.Text = "Date: " & CStr(currenttime)
            objRdr.Close()


            lblCurrentPass.Text = " " & CStr(DaltaTia.intCurrentPass)

            ' Rows at priority 3, 2 and 1 fill the correct, incorrect and unanswered labels. The
            ' total counts every priority.
            lblNumberCorrect.Text = " " & CStr(DaltaTia.QueryFunctionInt32("SELECT Count(*) FROM Adaptive_Priority WHERE Priority=3 AND User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "'", DaltaTia.APP_DALTATIA_STRING, "Scalar"))
            lblNumberIncorrect.Text = " " & CStr(DaltaTia.QueryFunctionInt32("SELECT Count(*) FROM Adaptive_Priority WHERE Priority=2 AND User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "'", DaltaTia.APP_DALTATIA_STRING, "Scalar"))
            lblNumberUnanswered.Text = " " & CStr(DaltaTia.QueryFunctionInt32("SELECT Count(*) FROM Adaptive_Priority WHERE Priority=1 AND User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "'", DaltaTia.APP_DALTATIA_STRING, "Scalar"))
            lblTotalNumber.Text = " " & CStr(DaltaTia.QueryFunctionInt32("SELECT Count(*) FROM Adaptive_Priority WHERE User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "'", DaltaTia.APP_DALTATIA_STRING, "Scalar"))

            ' Rounded to a whole percent, e.g. 7 of 20 gives 35. The counts are read back from the
            ' label text, which parses despite the leading space. A total of zero shows every
            ' percentage as 0.
            If CInt(lblTotalNumber.Text) = 0 Then
                lblPercentCorrect.Text = " 0%"
                lblPercentIncorrect.Text = " 0%"
                lblPercentUnanswered.Text = " 0%"
            Else
                lblPercentCorrect.Text = " " & CStr(CInt((CInt(lblNumberCorrect.Text) / CInt(lblTotalNumber.Text)) * 100)) & "%"
                lblPercentIncorrect.Text = " " & CStr(CInt((CInt(lblNumberIncorrect.Text) / CInt(lblTotalNumber.Text)) * 100)) & "%"
                ' This is 100 minus the other two rounded percentages, so the three always add to
                ' 100. For example, 1 of 3 in each group gives 33, 33 and 34.
                lblPercentUnanswered.Text = " " & CStr(100 - CInt(CDbl(lblPercentCorrect.Text.Replace("%", "")) + CInt(lblPercentIncorrect.Text.Replace("%", "")))) & "%"
            End If


            ' Newest pass first, so the descending labels line up with it.
            strQuery = "SELECT Pass_Score FROM Adaptive_Pass_History WHERE User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & DaltaTia.APP_PRODUCT_ID & "' ORDER BY CurrentPass DESC"
            objRdr = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, strQuery)

            Do While (objRdr.Read())
                chartPasses.Series(chartcounter).Points.Clear()
                ' For a score of 80, this series gets 80 and the next series gets 20.
                chartPasses.Series(chartcounter).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass " & intPassResults & "", New Double() {CDbl(objRdr.Item("Pass_Score"))}))
                chartPasses.Series(chartcounter).Label.Text = CDbl(objRdr.Item("Pass_Score")) & "%"

                chartcounter += 1

                chartPasses.Series(chartcounter).Points.Clear()
                chartPasses.Series(chartcounter).Points.Add(New DevExpress.XtraCharts.SeriesPoint("Pass " & intPassResults & "", New Double() {100 - CDbl(objRdr.Item("Pass_Score"))}))
                chartPasses.Series(chartcounter).Label.Text = 100 - CDbl(objRdr.Item("Pass_Score")) & "%"

                chartcounter += 1

                intPassResults -= 1
            Loop

            objRdr.Close()

            Simulated_Results_By_ChapterTableAdapter.Fill(DaltaTiaDataSet_HistAnal1.Simulated_Results_By_Chapter)
        Catch ex As Exception
            ' Labels already set before the failure stay on the report.
            MessageBox.Show(ex.Message)
        Finally
            ' Closes a reader left open when an exception skipped the explicit Close calls.
            If objRdr IsNot Nothing AndAlso Not objRdr.IsClosed Then objRdr.Close()
        End Try

    End Sub
End Class
