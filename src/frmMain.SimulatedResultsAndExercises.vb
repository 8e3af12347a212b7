' Builds two pages of the main form: a history of simulated exam results and a browser for
' simulated exercises described in SimulationSet.xml. For the history, each stored attempt fills
' one copy of an HTML template block, and a chart image for it is drawn and named after the shared
' counter intCounter. LoadSimExamHTMLUI_Form resets that counter to 1 and then calls
' BuildSimChartFormHTML once per row, which advances it, so the image files follow reader order.
' For exercises, SimExerBuilder fills cmbSims and the combo's change handler shows the selected
' simulation's summary. The three mode buttons route to SimRunner, which marks that mode's Status
' as C, opens frmSimulationRun and hides this form. F12 sets every Status back to I, and two
' helpers encode filter options and pick a random checked category.
Imports System.Xml
Imports RibbonStyle

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Variables and Objects "

#Region " Form Objects "

    ''' <summary>
    ''' Created again on each print from the page control's current document, and held here while
    ''' the preview dialog is open.
    ''' </summary>
    Private PD_Sim As Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument

    ''' <summary>
    ''' Read by SetOptionFlag to build the option string.
    ''' </summary>
    Friend WithEvents chkNotes As System.Windows.Forms.CheckBox
    Friend WithEvents cmbByPriority As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSorting As System.Windows.Forms.ComboBox
    Friend WithEvents txtAdvanceWordSrc As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shows the exercise pages: the how-to page loaded by LoadSimExerIntro and the per-simulation
    ''' summary built in the combo handler.
    ''' </summary>
    Friend WithEvents www As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    ''' <summary>
    ''' Entry 0 is the placeholder, so entry n corresponds to the nth Simulation element in the
    ''' XPath position tests below.
    ''' </summary>
    Friend WithEvents cmbSims As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The three mode buttons are shown while an entry above 0 is selected and hidden on the
    ''' placeholder.
    ''' </summary>
    Private WithEvents btnTryMe As RibbonMenuButton
    Private WithEvents btnHelpMe As RibbonMenuButton
    Private WithEvents btnShowMe As RibbonMenuButton

    ' Simulated Exam
    Private intCounter As Int16

#End Region

#Region " Variables "

    Private sNum As String
    Private SimTitle As String
    ''' <summary>
    ''' Link text and Status value of each mode of the selected simulation, refreshed every time the
    ''' combo selection changes to a real entry.
    ''' </summary>
    Private SMLink, HMLink, TMLink As String
    Private SMStatus, HMStatus, TMStatus As String
    Private blnFirstTitle As Boolean
    ''' <summary>
    ''' Welcome message read from the XML, with the CDATA markers removed by SimExerBuilder.
    ''' </summary>
    Private wwwMessage As String
    ''' <summary>
    ''' Accumulates the summary HTML; the div opened with the Name heading is closed only when the
    ''' page is wrapped at the end of the handler.
    ''' </summary>
    Private wwwString As String

#End Region

#End Region

#Region " Methods "

    ''' <summary>
    ''' Cuts the block between the &lt;!--Start--&gt; and &lt;!--End--&gt; markers out of the
    ''' template and fills one copy per history row of the current user and product. It then puts
    ''' the joined copies back where the block was. With no rows, the block is replaced by an empty
    ''' string and the page keeps only the surrounding template.
    ''' </summary>
    Public Sub LoadSimExamHTMLUI_Form()
        ' Build the page
        Dim strHTML As String
        Dim strFormHTML As String
        Dim strSimExamNodes As String = ""
        Dim strTemp As String
        Dim SQLstring As String
        Dim drSimRecords As IDataReader

        htmlui_SimulatedResults.LoadFromString("<html>Loading. . .</html>")

        ' Refresh paints the loading text now, because the rest of the method runs before control
        ' returns to the message loop.
        htmlui_SimulatedResults.Refresh()  ' Show loading message on screen

        Dim srInfo As New IO.StreamReader(APP_DATA_PATH & "\EngineFiles\HTML\simulated_exam_form_template.html")

        Try
            strHTML = srInfo.ReadToEnd()
        Finally
            srInfo.Close()
        End Try

        ' Create folder for this user's charts if one doesn't exist already
        ' If user's previous charts folder exists, delete it
        If Not IO.Directory.Exists(APP_DATA_PATH & "\EngineFiles\HTML\SimChart\" & intCurrentUserID) Then
            IO.Directory.CreateDirectory(APP_DATA_PATH & "\EngineFiles\HTML\SimChart\" & intCurrentUserID)
        Else
            ' Deleting and recreating the folder removes charts from an earlier visit, so the
            ' 1.png, 2.png files written during this run land in an empty folder.
            IO.Directory.Delete(APP_DATA_PATH & "\EngineFiles\HTML\SimChart\" & intCurrentUserID, True)
            IO.Directory.CreateDirectory(APP_DATA_PATH & "\EngineFiles\HTML\SimChart\" & intCurrentUserID)
        End If

        ' The offset 12 is the length of "<!--Start-->", so the slice starts right after that
        ' marker and stops just before <!--End-->, and both markers stay in the page. strFormHTML
        ' keeps this untouched block so it can be found and replaced at the end.
        strFormHTML = strHTML.Substring(strHTML.IndexOf("<!--Start-->") + 12, strHTML.IndexOf("<!--End-->") - (strHTML.IndexOf("<!--Start-->") + 12))
        strTemp = strHTML.Substring(strHTML.IndexOf("<!--Start-->") + 12, strHTML.IndexOf("<!--End-->") - (strHTML.IndexOf("<!--Start-->") + 12))

        ' The user and product filters limit the list to the current user's attempts for this
        ' product.
        SQLstring = "SELECT ID,ExamNumber,Correct,TotalSimQuestions,CatScore,TestDate " & _
                    "FROM Simulated_Pass_History " & _
                    "WHERE User_ID=" & intCurrentUserID & " " & _
                    "AND ProductID='" & APP_PRODUCT_ID & "'"

        drSimRecords = GetReader(APP_DALTATIA_STRING, SQLstring)
        Try

        ' The counter must be reset before the loop because BuildSimChartFormHTML names each chart
        ' after it: the first row's chart becomes 1.png, the second 2.png.
        intCounter = 1

        ' Each pass takes a fresh copy of the block, because the placeholders in the previous copy
        ' have already been replaced.
        While drSimRecords.Read()
            ' Replace data (per record) on HTML form template
            strTemp = strHTML.Substring(strHTML.IndexOf("<!--Start-->") + 12, strHTML.IndexOf("<!--End-->") - (strHTML.IndexOf("<!--Start-->") + 12))

            ' The reader's field values are converted to strings implicitly when they are passed
            ' to Replace.
            strTemp = strTemp.Replace("[ExamNumber]", drSimRecords("ExamNumber"))
            strTemp = strTemp.Replace("[ExamDate]", drSimRecords("TestDate"))
            strTemp = strTemp.Replace("[ExamScore]", drSimRecords("CatScore"))
            strTemp = strTemp.Replace("[NumberCorrect]", drSimRecords("Correct"))
            strTemp = strTemp.Replace("[NumberTotal]", drSimRecords("TotalSimQuestions"))

            ' Pass this ID to tap into the data on the history table to build a chart
            strTemp = strTemp.Replace("[Chart]", BuildSimChartFormHTML(CInt(drSimRecords("ID"))))

            strSimExamNodes &= strTemp
        End While

        ' Swaps the single template block for the concatenated per-row copies, leaving the markers
        ' around it.
        strHTML = strHTML.Replace(strFormHTML, strSimExamNodes)

        Finally
            ' The Finally closes the reader even when a row fails to convert or a chart fails to
            ' build.
            drSimRecords.Close()
        End Try

        ' Send HTML string to UI
        htmlui_SimulatedResults.LoadFromString(strHTML)

    End Sub

    ''' <summary>
    ''' Builds the image snippet for one history row, found by its ID together with the current user
    ''' and product. When no row matches, it returns an empty string and neither draws a chart nor
    ''' advances intCounter.
    ''' </summary>
    Public Function BuildSimChartFormHTML(ByVal intID As Int16) As String
        Dim intCatCode As Int16
        Dim intRelativeCorrect As Int16
        Dim intRelativeNoAnswer As Int16
        Dim intRelativeWrong As Int16
        Dim intExamNumber As Int16
        Dim strFullChartPath, strTipMessage As String
        Dim drSimScore As IDataReader
        Dim strReturnHTML As String = ""
        Dim strSQL As String

        strSQL = "SELECT CatCode,ExamNumber,CatScore,Correct,Wrong,NoAnswer " & _
                 "FROM Simulated_Pass_History " & _
                 "WHERE User_ID=" & intCurrentUserID & " " & _
                 "AND ProductID='" & APP_PRODUCT_ID & "' " & _
                 "AND ID=" & intID

        drSimScore = GetReader(APP_DALTATIA_STRING, strSQL)

        If drSimScore.Read Then
            intCatCode = CInt(drSimScore("CatCode"))
            intExamNumber = CInt(drSimScore("ExamNumber"))

            Dim TotalQuestionsAnswered As Int16

            strSQL = "SELECT TotalSimQuestions " & _
                     "FROM Simulated_Pass_History " & _
                     "WHERE User_ID=" & intCurrentUserID & " " & _
                     "AND ProductID='" & APP_PRODUCT_ID & "' " & _
                     "AND ID=" & intID

            ' TotalSimQuestions of the same row is read as a scalar and used as the denominator
            ' for all three percentages.
            TotalQuestionsAnswered = QueryFunctionInt32(strSQL, APP_DALTATIA_STRING, "Scalar")

            ' A share is computed only when both its count and the total are positive, which also
            ' keeps a zero total out of the division. "/" yields a Double that is rounded when
            ' stored in Int16: 7 of 20 gives 35, and 1 of 3 gives 33.33, stored as 33.
            If CInt(drSimScore("Correct")) > 0 And TotalQuestionsAnswered > 0 Then
                intRelativeCorrect = CInt(drSimScore("Correct")) / TotalQuestionsAnswered * 100
            Else
                intRelativeCorrect = 0
            End If

            If CInt(drSimScore("Wrong")) > 0 And TotalQuestionsAnswered > 0 Then
                intRelativeWrong = CInt(drSimScore("Wrong")) / TotalQuestionsAnswered * 100
            Else
                intRelativeWrong = 0
            End If

            If CInt(drSimScore("NoAnswer")) > 0 And TotalQuestionsAnswered > 0 Then
                intRelativeNoAnswer = CInt(drSimScore("NoAnswer")) / TotalQuestionsAnswered * 100
            Else
                intRelativeNoAnswer = 0
            End If

            ' The alt text reads, for example, "Correct: 7 Wrong: 3"; NoAnswer goes into the chart
            ' but not into this text.
            strTipMessage = "Correct: " & CStr(drSimScore("Correct"))
            strTipMessage &= " Wrong: " & CStr(drSimScore("Wrong"))

            AddChart_Sim(intCounter, intRelativeCorrect, intRelativeWrong, intRelativeNoAnswer)
            ' The path uses the same counter value that was just passed to AddChart_Sim, so the
            ' third matched row points at 3.png in the user's chart folder.
            strFullChartPath = APP_DATA_PATH & "\EngineFiles\HTML\SimChart\" & intCurrentUserID & "\" & intCounter & ".png"

            strReturnHTML = "<font color=""#FFFFFF"">.....</font>" & _
                            "<img src='" & strFullChartPath & "' alt='" & strTipMessage & "' border=0>" & _
                            "<br>"

            ' Advanced only after a chart is drawn, so counter values stay consecutive across the
            ' rows that matched.
            intCounter += 1
        End If

        drSimScore.Close()

        Return Trim(strReturnHTML)

    End Function

    ''' <summary>
    ''' Prints the results page. The incoming HTML gets its header block uncommented and its user
    ''' and product placeholders filled, and is loaded into the page control for the print preview.
    ''' The original HTML is loaded back once the preview closes.
    ''' </summary>
    Public Sub BuildSimChartPrintHTML(ByVal strSimExamChartPrint As String)
        Dim DR_User As IDataReader
        Dim strReturnSimExamPrint As String = strSimExamChartPrint
        Dim PPV As System.Windows.Forms.PrintPreviewDialog
        Dim strUserSQL As String

        strUserSQL = "SELECT User_FirstName,User_LastName,User_Name " & _
                     "FROM User_RegData " & _
                     "WHERE User_ID=" & intCurrentUserID

        ' Get user's info
        DR_User = GetReader(APP_DALTATIA_STRING, strUserSQL)

        ' Only the first returned row is read, and its values fill the placeholders.
        DR_User.Read()

        ' Replace the header of the chart only
        strSimExamChartPrint = strSimExamChartPrint.Replace("<!-- Start Header", "")
        ' Removing both comment markers turns the header, hidden inside an HTML comment on screen,
        ' into visible content in the printed copy only.
        strSimExamChartPrint = strSimExamChartPrint.Replace("End Header -->", "")
        strSimExamChartPrint = strSimExamChartPrint.Replace("[FName]", DR_User("User_FirstName"))
        strSimExamChartPrint = strSimExamChartPrint.Replace("[LName]", DR_User("User_LastName"))
        strSimExamChartPrint = strSimExamChartPrint.Replace("[Username]", DR_User("User_Name"))
        strSimExamChartPrint = strSimExamChartPrint.Replace("[ProductName]", APP_EXAM_NAME)

        DR_User.Close()

        ' Loading must come before the print document is created, because that document wraps
        ' whatever document the control holds at that moment.
        htmlui_SimulatedResults.LoadFromString(strSimExamChartPrint)

        ' Having problems printing through the HTML UI control, trying
        ' to print through its HTMLUIPrintDocument 
        PD_Sim = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIPrintDocument(htmlui_SimulatedResults.Document)

        ' Set the print parameters here.
        PPV = New System.Windows.Forms.PrintPreviewDialog()
        PPV.Document = PD_Sim
        PPV.WindowState = FormWindowState.Maximized

        ' Show the printdialog box.
        PPV.ShowDialog()
        ' ShowDialog blocks until the preview closes, so the dialog is disposed and the page
        ' restored only after the user is done with it.
        PPV.Dispose()

        ' strReturnSimExamPrint still holds the HTML as passed in, with the header hidden and the
        ' placeholders unfilled, which restores the on-screen page.
        htmlui_SimulatedResults.LoadFromString(strReturnSimExamPrint)

    End Sub

#End Region

#Region " Simulated Exercises "

    ''' <summary>
    ''' Refills cmbSims from SimulationSet.xml: the placeholder first, then one title for each
    ''' Description element in document order, then the intro page. That order is what lets a combo
    ''' index serve directly as an XPath position elsewhere in this class.
    ''' </summary>
    Friend Sub SimExerBuilder()
        ' Clear the combo first
        cmbSims.Items.Clear()
        cmbSims.Items.Add("<- Select Exercise ->")

        wwwMessage = GetXMLNodeValue(APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Simulations\SimulationSet.xml", "WelcomeMsg")

        ' Strips the CDATA opening and closing markers so the welcome text keeps only its content.
        If wwwMessage.IndexOf("<![CDATA[") <> -1 Then
            wwwMessage = wwwMessage.Replace("<![CDATA[", "")
        End If

        If wwwMessage.IndexOf("]]") <> -1 Then
            wwwMessage = wwwMessage.Replace("]]>", "")
        End If

        wwwMessage = wwwMessage.Trim

        Dim intEvenOdd As Integer
        Dim intSimCount As Integer = 0
        intEvenOdd = 0
        Dim SimNameFile As String = (APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Simulations\SimulationSet.xml")

        Dim myReader As New XmlTextReader(SimNameFile)
        ' With no resolver, the reader does not fetch external resources referenced by the file.
        myReader.XmlResolver = Nothing

        Try
            While (myReader.Read())

                Select Case myReader.NodeType
                    Case XmlNodeType.Element
                        Select Case myReader.Name
                            Case "Simulation"
                                ' Counts Simulation elements so each label name carries the
                                ' running simulation number.
                                intSimCount = intSimCount + 1

                            Case "Title"
                                ' Read moves onto the text node inside Title, whose Value is kept
                                ' in SimTitle until the matching Description arrives.
                                myReader.Read()

                                SimTitle = myReader.Value

                            Case "Name"
                                myReader.Read()

                            Case "Description"
                                ' The title is added when Description is reached, so each combo
                                ' entry corresponds to one Description element.
                                myReader.Read()

                                Dim lBL As New Label
                                lBL.TextAlign = ContentAlignment.MiddleLeft
                                lBL.BackColor = Color.Transparent
                                lBL.Name = "L" & intSimCount
                                lBL.Text = SimTitle

                                ' Write Title Value to combo box
                                cmbSims.Items.Add(SimTitle)

                                blnFirstTitle = False
                        End Select
                End Select

            End While

            myReader.Close()

        Catch exErr As Exception
            ' On a read error only the stack trace is shown, and the combo keeps the entries added
            ' before the error.
            MessageBox.Show(exErr.StackTrace)

        Finally
            myReader.Close()
        End Try

        ' LoadSimExerIntro also selects index 0, which hides the mode buttons through the combo's
        ' change handler.
        LoadSimExerIntro()

    End Sub

    ''' <summary>
    ''' Looks up an embedded resource named with the entry assembly's name, a dot and strImage, and
    ''' reads it into a Bitmap when it exists. All three button names take the same path.
    ''' </summary>
    Public Sub ChangeGraphicsSimExer(ByVal strImage As String, ByVal strButton As String)
        Dim objbitmap As Bitmap
        Dim assem As Reflection.Assembly
        Dim strAssemblyName As String

        ' Obtain the .NET assembly for this program, which is used to find compiled resources
        assem = Reflection.Assembly.GetEntryAssembly()

        strAssemblyName = assem.GetName.Name.ToString()

        ' Get the resource stream for the image
        Dim resourcestream As System.IO.Stream = assem.GetManifestResourceStream(strAssemblyName & "." & strImage)

        ' GetManifestResourceStream returns Nothing when no resource has that name, hence the
        ' check in each branch; any other strButton value leaves the stream unread.
        Select Case strButton
            Case "btnShowMe"
                If resourcestream IsNot Nothing Then
                    objbitmap = New Bitmap(resourcestream)

                    ' Finished loading icon from resources, so close the resource stream
                    resourcestream.Close()
                End If
            Case "btnHelpMe"
                If resourcestream IsNot Nothing Then
                    objbitmap = New Bitmap(resourcestream)

                    ' Finished loading icon from resources, so close the resource stream
                    resourcestream.Close()
                End If
            Case "btnTryMe"
                If resourcestream IsNot Nothing Then
                    objbitmap = New Bitmap(resourcestream)

                    ' Finished loading icon from resources, so close the resource stream
                    resourcestream.Close()
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Shows the how-to page in www and puts the combo back on the placeholder. Setting index 0
    ''' raises the change handler, which hides the three mode buttons.
    ''' </summary>
    Private Sub LoadSimExerIntro()
        ' Build the page
        Dim srInfo As New IO.StreamReader(APP_DATA_PATH & "\EngineFiles\HTML\simulation_exer_howto.html")
        Dim strHTML As String

        strHTML = srInfo.ReadToEnd()

        srInfo.Close()

        www.LoadFromString(strHTML)

        ' Reset combobox selection to the introduction page
        cmbSims.SelectedIndex = 0

    End Sub

#Region "  Reset Status "

    ''' <summary>
    ''' Handles F12 for the whole form, but only when the message code is 256 or 260. After
    ''' confirmation, it sets every Status in SimulationSet.xml to I, which the combo handler shows
    ''' as Not Yet Taken. Every key, F12 included, is still passed to the base implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Reset the status of the simulations
        If ((msg.Msg = 256) Or (msg.Msg = 260)) Then
            Select Case keyData
                Case Keys.F12
                    If MessageBox.Show("Are you sure you want to clear the Status for all Simulations?", "Reset Status", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.OK Then
                        Dim xDoc As XmlDocument = New XmlDocument
                        Dim xPath As String = APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Simulations\SimulationSet.xml"
                        xDoc.XmlResolver = Nothing
                        xDoc.Load(xPath)

                        ' "//Status" matches Status elements at any depth, so all modes of all
                        ' simulations are reset together.
                        Dim xNodeList As XmlNodeList = xDoc.SelectNodes("//Status")

                        If xNodeList.Count > 0 Then
                            Dim xNode As XmlNode
                            Dim xEl As XmlElement
                            For Each xNode In xNodeList
                                xEl = xNode
                                xEl.InnerText = "I"
                            Next
                        Else
                            MessageBox.Show("No nodes to clear.")
                        End If

                        ' Save runs whether or not any node was changed.
                        xDoc.Save(xPath)
                    End If
            End Select
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

#End Region

#Region " SimExercise Runner "

    Private Sub btnTryMe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTryMe.Click
        SimRunner("TryMe")
    End Sub

    Private Sub btnHelpMe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelpMe.Click
        SimRunner("HelpMe")
    End Sub

    Private Sub btnShowMe_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShowMe.Click
        SimRunner("ShowMe")
    End Sub

    ''' <summary>
    ''' Runs the selected simulation in strMode, which is "ShowMe", "HelpMe" or "TryMe". It writes C
    ''' into that mode's Status, opens frmSimulationRun without waiting for it, and returns the
    ''' exercise page to its intro. Then it flushes the exam page, switches the app to simulation
    ''' mode and hides this form.
    ''' </summary>
    Private Sub SimRunner(ByVal strMode As String)

        Dim xDoc As XmlDocument = New XmlDocument
        Dim xPath As String = APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Simulations\SimulationSet.xml"
        xDoc.XmlResolver = Nothing
        xDoc.Load(xPath)

        ' Entry 0 is the placeholder. Moving to 1 raises the change handler, which sets
        ' strCurrentSimExerID and the AppToLaunch values for the first simulation before the run
        ' form is opened.
        If cmbSims.SelectedIndex = 0 Then
            cmbSims.SelectedIndex = 1
        End If

        ' The index becomes text implicitly, so 2 turns into "2" for the XPath position test.
        Dim sNum As String = cmbSims.SelectedIndex

        ' Identify current selected sim exer, for example we're using cmbsims
        ' to determine what link to wave around with the Try Me Button
        ' We'll acitvate the right sim exer from XML file later on 
        ' Sim Runner will determine which key to activate based on 
        ' runner mode
        strCurrentSimExerID = sNum

        ' Change the Engine's mode based on what button was clicked
        Select Case strMode
            Case "ShowMe"

                ' Set that this is a show me mode
                blnShowMe = True

                ' position() = n selects the nth Simulation under its parent, and the combo index
                ' equals that position because entry 0 is the placeholder.
                Dim xNodeList As XmlNodeList = xDoc.SelectNodes("//Simulation[position() =" & sNum & "]/Modes/ShowMe/Status")

                If xNodeList.Count > 0 Then
                    Dim xNode As XmlNode
                    Dim xEl As XmlElement

                    For Each xNode In xNodeList
                        xEl = xNode
                        xEl.InnerText = "C"
                    Next

                Else
                    MessageBox.Show("Update failed")
                End If

                xDoc.Save(xPath)

                ' The flag is set before construction and cleared right after Show. Show returns
                ' as soon as the run form is displayed, so the flag is True while that form is
                ' created and loaded.
                blnfromSM = True

                Dim Sim As New frmSimulationRun

                Sim.Show()

                blnfromSM = False

                ' Resetting the combo hides the buttons, but strCurrentSimExerID keeps the value
                ' set above, because the handler changes it only for indexes above 0.
                LoadSimExerIntro()

            Case "HelpMe"

                Dim xNodeList As XmlNodeList = xDoc.SelectNodes("//Simulation[position() =" & sNum & "]/Modes/HelpMe/Status")

                If xNodeList.Count > 0 Then
                    Dim xNode As XmlNode
                    Dim xEl As XmlElement

                    For Each xNode In xNodeList
                        xEl = xNode
                        xEl.InnerText = "C"
                    Next

                Else
                    MessageBox.Show("Update failed")
                End If

                xDoc.Save(xPath)

                blnfromHM = True

                Dim Sim2 As New frmSimulationRun
                Sim2.Show()

                blnfromHM = False

                LoadSimExerIntro()

            Case "TryMe"

                Dim xNodeList As XmlNodeList = xDoc.SelectNodes("//Simulation[position() =" & sNum & "]/Modes/TryMe/Status")

                If xNodeList.Count > 0 Then
                    Dim xNode As XmlNode
                    Dim xEl As XmlElement

                    For Each xNode In xNodeList
                        xEl = xNode
                        xEl.InnerText = "C"
                    Next

                Else
                    MessageBox.Show("Update failed")
                End If

                xDoc.Save(xPath)

                ' Goes "INTO" TryMe Exam
                Dim Sim3 As New frmSimulationRun
                ' TryMe sets no from-flag before opening the run form, unlike the other two modes.
                Sim3.Show()

                LoadSimExerIntro()

        End Select

        ' Release Simulated Exam HTMUI here
        FlushSimExamHTMUI()

        ' All three modes end here; the form is hidden rather than closed, so its controls and
        ' cached fields remain for when it is shown again.
        APP_CURRENT_TEST_MODE = ExamModes.Simulations

        ' Hides the Form
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Shows the selected simulation's summary in www and stores values read elsewhere:
    ''' strCurrentSimExerID, strInstructions and the AppToLaunch file names for the three modes. On
    ''' index 0 it only hides the buttons and leaves www and those values as they were.
    ''' </summary>
    Private Sub cmbSims_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSims.SelectedIndexChanged
        Dim sNum As String

        If cmbSims.SelectedIndex = 0 Then
            btnShowMe.Visible = False
            btnHelpMe.Visible = False
            btnTryMe.Visible = False

        Else
            btnShowMe.Visible = True
            btnHelpMe.Visible = True
            btnTryMe.Visible = True

            Dim xDoc As XmlDocument = New XmlDocument
            Dim xPath As String = APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Simulations\SimulationSet.xml"
            xDoc.XmlResolver = Nothing
            xDoc.Load(xPath)

            wwwString = ""

            ' Grabs the selectedindex from the combobox
            sNum = cmbSims.SelectedIndex

            ' Identify current selected sim exer, for example we're using cmbsims
            ' to determine what link to wave around with the Try Me Button
            ' We'll acitvate the right sim exer from XML file later on 
            ' Sim Runner will determine which key to activate based on 
            ' runner mode
            strCurrentSimExerID = sNum

            If sNum <> "0" And sNum <> "" Then
                Dim xNodeList2 As XmlNodeList = xDoc.SelectNodes("//Simulation[position() =" & sNum & "]/Name")

                If xNodeList2.Count > 0 Then
                    Dim xNode As XmlNode
                    Dim xEl As XmlElement
                    For Each xNode In xNodeList2
                        xEl = xNode
                        ' The div opened here is closed only when the page is wrapped, after all
                        ' mode lines are appended.
                        wwwString &= "<div style=""font-size: 14px; font-family: Verdana, Geneva, Arial, Helvetica, sans-serif;""><b><u>" & xEl.InnerText & "</u></b><br><br>"
                    Next
                Else
                    MessageBox.Show("There is no Name that matches label " & sNum)
                End If

                Dim xNodeList As XmlNodeList = xDoc.SelectNodes("//Simulation[position() =" & sNum & "]/Description")
                If xNodeList.Count > 0 Then
                    Dim xNode As XmlNode
                    Dim xEl As XmlElement
                    For Each xNode In xNodeList
                        xEl = xNode
                        wwwString &= "<b>" & xEl.InnerText & "</b><br><br>"
                    Next
                Else
                    MessageBox.Show("There is no Description that matches label " & sNum)
                End If

                ' strInstructions takes only the Name and Description part, because the mode
                ' status lines are appended after this point.
                strInstructions = wwwString

                Dim xNodeList3 As XmlNodeList = xDoc.SelectNodes("//Simulation[position() =" & sNum & "]/Modes/ShowMe")

                If xNodeList3.Count > 0 Then
                    Dim xNode As XmlNode
                    Dim xEl As XmlElement
                    For Each xNode In xNodeList3
                        xEl = xNode
                        ' Item(0) takes the first FileName, Link and Status under the mode
                        ' element; empty values are reported but still stored.
                        AppToLaunchSM = xEl.GetElementsByTagName("FileName").Item(0).InnerText
                        SMLink = xEl.GetElementsByTagName("Link").Item(0).InnerText
                        SMStatus = xEl.GetElementsByTagName("Status").Item(0).InnerText

                        If SMStatus = "I" Then
                            wwwString &= SMLink & ": <font color=""Red""><b>Not Yet Taken</b></font><br>"
                        Else
                            wwwString &= SMLink & ": <font color=""Green""><b>Taken</b></font><br>"
                        End If

                        If AppToLaunchSM = "" Or SMLink = "" Or SMStatus = "" Then
                            MessageBox.Show("Empty data in XML file")
                        End If
                    Next
                Else
                    MessageBox.Show("There is Scenario to launch that matches label " & sNum)
                End If

                Dim xNodeList4 As XmlNodeList = xDoc.SelectNodes("//Simulation[position() =" & sNum & "]/Modes/HelpMe")

                If xNodeList4.Count > 0 Then
                    Dim xNode As XmlNode
                    Dim xEl As XmlElement
                    For Each xNode In xNodeList4
                        xEl = xNode
                        AppToLaunchHM = xEl.GetElementsByTagName("FileName").Item(0).InnerText

                        HMLink = xEl.GetElementsByTagName("Link").Item(0).InnerText
                        HMStatus = xEl.GetElementsByTagName("Status").Item(0).InnerText

                        If HMStatus = "I" Then
                            wwwString &= HMLink & ": <font color=""Red""><b>Not Yet Taken</b></font><br>"
                        Else
                            wwwString &= HMLink & ": <font color=""Green""><b>Taken</b></font><br>"
                        End If

                        If AppToLaunchHM = "" Or HMLink = "" Or HMStatus = "" Then
                            MessageBox.Show("Empty data in XML file")
                        End If
                    Next
                Else
                    MessageBox.Show("There is no Description that matches label " & sNum)
                End If

                Dim xNodeList5 As XmlNodeList = xDoc.SelectNodes("//Simulation[position() =" & sNum & "]/Modes/TryMe")

                If xNodeList5.Count > 0 Then
                    Dim xNode As XmlNode
                    Dim xEl As XmlElement
                    For Each xNode In xNodeList5
                        xEl = xNode
                        AppToLaunchTM = xEl.GetElementsByTagName("FileName").Item(0).InnerText
                        TMLink = xEl.GetElementsByTagName("Link").Item(0).InnerText
                        TMStatus = xEl.GetElementsByTagName("Status").Item(0).InnerText

                        If TMStatus = "I" Then
                            wwwString &= TMLink & ": <font color=""Red""><b>Not Yet Taken</b></font><br>"
                        Else
                            wwwString &= TMLink & ": <font color=""Green""><b>Taken</b></font><br>"
                        End If

                        If AppToLaunchTM = "" Or TMLink = "" Or TMStatus = "" Then
                            MessageBox.Show("Empty data in XML file")
                        End If
                    Next
                Else
                    MessageBox.Show("There is no Description that matches label " & sNum)
                End If
            Else
                MessageBox.Show("Invalid number reference on label")
            End If

            Me.Refresh()

            ' For index 2, the finished page holds the second simulation's underlined name, its
            ' description and one status line per mode.
            wwwString = "<html><body>" & wwwString & "</div></body></html>"
            www.LoadFromString(wwwString)

        End If

    End Sub

#End Region

#End Region

#Region " Options "

    ''' <summary>
    ''' Encodes the filter controls into one string with no separators. Notes on, sort index 2,
    ''' priority 0 and no search text give "Notes=1SortBy=2Priority=0WordSearch=0". When notes are
    ''' off, both combos are at 0 and the search box is empty, the result is "NoOptions".
    ''' </summary>
    Public Function SetOptionFlag() As String
        Dim strText As String

        ' Get notes checked flag
        If chkNotes.Checked = True Then
            strText = "Notes=1"
        Else
            strText = "Notes=0"
        End If

        ' Get sort by combo
        strText &= "SortBy=" & cmbSorting.SelectedIndex.ToString()

        ' Get priority combo
        strText &= "Priority=" & cmbByPriority.SelectedIndex.ToString()

        ' Only whether search text exists is encoded, not the text itself.
        If txtAdvanceWordSrc.Text.Length > 0 Then
            strText &= "WordSearch=1"
        Else
            strText &= "WordSearch=0"
        End If

        ' If nothing is checked, everything is reset to 0
        If txtAdvanceWordSrc.Text.Length = 0 And cmbByPriority.SelectedIndex = 0 And cmbSorting.SelectedIndex = 0 And chkNotes.Checked = False Then
            strText = "NoOptions"
        End If

        Return strText
    End Function

#End Region

#Region " Random Pick Non-Empty "

    ''' <summary>
    ''' Draws numbers from RandomNumber(1, 50) until one names a node under the first root of
    ''' exTree_Adaptive that exists and is checked, and returns that number. The call returns only
    ''' once such a node is drawn.
    ''' </summary>
    Public Function MakeRandomCat() As Integer
        Dim exNode As AltaVim.WinForms.ExtendedTreeNode = Nothing
        Dim intCatCode As Int16


RETRY_RANDOM:

        ' Randomly pick a certain category to pick questions from
        intCatCode = RandomNumber(1, 50)

        ' Check that the Category Exists in the current taskpane system
        If IsNothing(exTree_Adaptive.Nodes(0).Nodes(intCatCode)) Then

            ' Try again randomly
            GoTo RETRY_RANDOM
        End If

        ' A checked node counts as a non-empty category; an unchecked one sends the draw back to
        ' RETRY_RANDOM.
        exNode = exTree_Adaptive.Nodes(0).Nodes(intCatCode)

        ' Check if category is empty

        If exNode.Checked = True Then
            ' The Category is NOT empty!
        Else
            ' Try again randomly

            GoTo RETRY_RANDOM
        End If

        Return intCatCode

    End Function

#End Region

End Class
