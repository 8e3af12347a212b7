''' <summary>
''' Runs a scripted router console lab in which each step is a row in tblCommandOutput, keyed by the
''' lab ID and a 1-based command index. The form moves through those rows as the user types the
''' expected text or presses the expected key. Load reads the lab ID, resets the rows' Completed
''' flags and shows a start banner. CommandEntered and KeyUp each compare input with the current
''' row, print its output through GetOutput and WriteOutput, then advance the index and reread the
''' next row's HasSpecialKey flag. A NextPrompt of "DONE" ends the lab, records completion for the
''' current user and shows the completion panel, and the shared flags keep the two input paths from
''' both handling one keystroke.
''' </summary>
Public Class frmRouter

    Private helpText As String
    Private bLoaded As Boolean = False
    Private bOkToClose As Boolean
    ''' <summary>
    ''' Lab ID parsed from txtLab at load and used as LID in every query on this form.
    ''' </summary>
    Private intLabCommandID As Integer
    ''' <summary>
    ''' CommandIndex of the row the user must satisfy next; it changes only after correct input or
    ''' when the form loads.
    ''' </summary>
    Private intLabCommandIndex As Integer = 1
    ''' <summary>
    ''' Becomes True once the "DONE" row is reached; after that, key presses are swallowed and typed
    ''' lines are ignored.
    ''' </summary>
    Private bDone As Boolean
    Private strPTest As String
    ''' <summary>
    ''' When True, the current row expects a key code instead of typed text, so KeyUp handles the
    ''' step and CommandEntered ignores input.
    ''' </summary>
    Private bHasSpecialKey As Boolean   'Set in form load
    ''' <summary>
    ''' Lets CommandEntered discard, once, the ENTER that KeyUp injects with SendKeys instead of
    ''' reporting it as wrong input.
    ''' </summary>
    Private bSkipEnter As Boolean       'Set in KeyUp event (SHortcut routine)

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Me.shellControl1.CommandEntered, AddressOf Me.shellControl1_CommandEntered


    End Sub

    ''' <summary>
    ''' Lines are compared with the current row's CommandInput. For example, if that row holds
    ''' "enable", typing exactly "enable" advances the lab and "en" shows the error text. A row
    ''' whose input is "@@" accepts any line, even a bare ENTER, unless an injected ENTER is
    ''' pending.
    ''' </summary>
    Private Sub shellControl1_CommandEntered(ByVal sender As Object, ByVal e As UILibrary.CommandEnteredEventArgs)
        Try
            ' After the start banner, typed lines do nothing while the current step wants a
            ' special key or after the lab has finished.
            If bLoaded = True AndAlso (bHasSpecialKey = True Or bDone = True) Then Exit Sub
            ' bLoaded is False only until the banner line written by Load is submitted, so this
            ' branch runs once per form.
            If e.Command = "Press RETURN to get started." And bLoaded = False Then
                bLoaded = True
                Me.shellControl1.Clear()
                Me.shellControl1.Prompt = "Router1>"
                Exit Sub
            End If

            Dim strEnteredInput As String
            Dim strLabInput As String

            strEnteredInput = e.Command
            strLabInput = QueryFunctionString("SELECT CommandInput FROM tblCommandOutput WHERE LID= " & intLabCommandID & " AND CommandIndex= " & intLabCommandIndex, APP_CCNA_CONNECTION_STRING, "Scalar")
            ' When no row exists for the index, as happens after the last step, the result is
            ' Nothing and the input is dropped without a message.
            If strLabInput = Nothing Then Exit Sub
            If strEnteredInput = strLabInput Or (strLabInput = "@@" And bSkipEnter = False) Then
                'Get the output and prompt and display it
                Dim strData As String() = GetOutput()

                ' "DONE" marks the final step, so it is replaced by the current prompt instead of
                ' being shown.
                If strData(1) = "DONE" Then
                    bDone = True
                    Dim strSQLs As String
                    Dim strQuery As String
                    ' Updates the user's existing tblCCNA_Selection row if one is counted,
                    ' otherwise inserts one, so repeating the lab does not create a second row.
                    strQuery = "SELECT Count(*) FROM tblCCNA_Selection WHERE LID= " & intLabCommandID & " AND User_ID= " & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
                    If QueryFunctionInt32(strQuery, APP_DALTATIA_STRING, "Scalar") > 0 Then
                        strSQLs = "UPDATE tblCCNA_Selection SET Complete=1 WHERE LID= " & intLabCommandID & " AND User_ID= " & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
                        QueryFunctionString(strSQLs, APP_DALTATIA_STRING, "NonQuery")
                    Else
                        strSQLs = "INSERT INTO tblCCNA_Selection (Complete,LID,User_ID,ProductID) VALUES(1," & intLabCommandID & "," & intCurrentUserID & ",'" & APP_PRODUCT_ID & "')"
                        QueryFunctionString(strSQLs, APP_DALTATIA_STRING, "NonQuery")
                    End If
                    strData(1) = Me.shellControl1.Prompt
                    WriteOutput(strData(0), strData(1))
                    Me.pnlLabComplete.Visible = True
                    bSkipEnter = True
                    Exit Sub
                Else
                    WriteOutput(strData(0), strData(1))
                End If
                'Increment the command index
                intLabCommandIndex += 1

                'Now check to see if the next command requires a special key
                If QueryFunctionInt32("SELECT HasSpecialKey FROM tblCommandOutput WHERE LID= " & intLabCommandID & " AND CommandIndex= " & intLabCommandIndex, APP_CCNA_CONNECTION_STRING, "Scalar") = 1 Then
                    bHasSpecialKey = True
                Else
                    bHasSpecialKey = False
                End If
            Else
                ' A mismatch while bSkipEnter is set is the synthetic ENTER from KeyUp, so it is
                ' consumed by clearing the flag instead of printing the error.
                If bSkipEnter = True Then
                    bSkipEnter = False
                    Exit Sub
                Else
                    shellControl1.WriteText(vbCrLf & ">>> Unexpected input. All simulation exercises must be entered exactly as described above. <<<" & vbCrLf & vbCrLf)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub frmRouter_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close, including the window's close box, is cancelled until an exit button sets
        ' bOkToClose.
        If bOkToClose = False Then
            e.Cancel = True
        End If
    End Sub
    Private Sub frmRouter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If bDone = True Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' For special-key steps, CommandInput holds a numeric key code that is converted and compared
    ''' with e.KeyCode. On a match, the output is written and an ENTER is queued with SendKeys so
    ''' the shell moves to a new line. bSkipEnter tells CommandEntered to drop that queued ENTER.
    ''' </summary>
    Private Sub frmRouter_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If bHasSpecialKey = True Then
                Dim dum As String = QueryFunctionString("SELECT CommandInput FROM tblCommandOutput WHERE LID= " & intLabCommandID & " AND CommandIndex= " & intLabCommandIndex, APP_CCNA_CONNECTION_STRING, "Scalar")
                If e.KeyCode = CType(dum, System.Int32) Then
                    Dim strData As String() = GetOutput()
                    ' This completion recording matches CommandEntered, but the output gets a
                    ' leading line break because the key press did not end the shell line.
                    If strData(1) = "DONE" Then
                        bDone = True
                        Dim strSQLs As String
                        Dim strQuery As String
                        strQuery = "SELECT Count(*) FROM tblCCNA_Selection WHERE LID= " & intLabCommandID & " AND User_ID= " & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
                        If QueryFunctionInt32(strQuery, APP_DALTATIA_STRING, "Scalar") > 0 Then
                            strSQLs = "UPDATE tblCCNA_Selection SET Complete=1 WHERE LID= " & intLabCommandID & " AND User_ID= " & intCurrentUserID & " AND ProductID='" & APP_PRODUCT_ID & "'"
                            QueryFunctionString(strSQLs, APP_DALTATIA_STRING, "NonQuery")
                        Else
                            strSQLs = "INSERT INTO tblCCNA_Selection (Complete,LID,User_ID,ProductID) VALUES(1," & intLabCommandID & "," & intCurrentUserID & ",'" & APP_PRODUCT_ID & "')"
                            QueryFunctionString(strSQLs, APP_DALTATIA_STRING, "NonQuery")
                        End If
                        strData(1) = Me.shellControl1.Prompt
                        WriteOutput(vbCrLf & strData(0), strData(1))
                        Me.shellControl1.Prompt = strData(1)
                        bSkipEnter = True
                        SendKeys.Send("{ENTER}")
                        Me.pnlLabComplete.Visible = True
                        bHasSpecialKey = False
                        Exit Sub
                    Else
                        WriteOutput(vbCrLf & strData(0), strData(1))
                        Me.shellControl1.Prompt = strData(1)
                        bSkipEnter = True
                        SendKeys.Send("{ENTER}")

                        'Now increment command index
                        intLabCommandIndex += 1
                        If QueryFunctionInt32("SELECT HasSpecialKey FROM tblCommandOutput WHERE LID= " & intLabCommandID & " AND CommandIndex= " & intLabCommandIndex, APP_CCNA_CONNECTION_STRING, "Scalar") = 1 Then
                            bHasSpecialKey = True
                        Else
                            bHasSpecialKey = False
                        End If
                    End If

                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub frmRouter_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SkinEngine1.SkinFile = APP_DATA_PATH & "\EngineFiles\Silver.ssk"
        Me.pnlLabComplete.Visible = False
        ' The lab ID must be parsed before the HasSpecialKey lookup and the Completed reset,
        ' because both filter on it.
        intLabCommandID = CType(Me.txtLab.Text, System.Int32)
        intLabCommandIndex = 1

        If QueryFunctionInt32("SELECT HasSpecialKey FROM tblCommandOutput WHERE LID= " & intLabCommandID & " AND CommandIndex= " & intLabCommandIndex, APP_CCNA_CONNECTION_STRING, "Scalar") = 1 Then
            bHasSpecialKey = True
        Else
            bHasSpecialKey = False
        End If
        'Reset the completion flags
        QueryFunctionString("UPDATE tblCommandOutput SET Completed=0 WHERE LID= " & intLabCommandID, APP_CCNA_CONNECTION_STRING, "NonQuery")

        ' Zero falls back to lab 1 for the objective file and for all later queries.
        If intLabCommandID = 0 Then Me.txtLab.Text = 1 : intLabCommandID = 1
        ' The objective comes from RC<labID>.rtf, so lab 5 loads the file Labs\RC5.rtf under the
        ' exam's data folder.
        Me.rtbLabObjective.LoadFile(APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Labs\" & "RC" & intLabCommandID & ".rtf")
        If bLoaded = False Then
            Me.shellControl1.Clear()
            Me.shellControl1.Prompt = ""
            ' CommandEntered recognises this last banner line as the first submitted input.
            Me.shellControl1.WriteText("Router Con0 now available" & vbCrLf & vbCrLf & "Press RETURN to get started.")
            Me.shellControl1.Focus()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Either column may hold "-" to mean none: a "-" prompt becomes an empty prompt, and a "-"
    ''' output is not written.
    ''' </summary>
    Private Sub WriteOutput(ByVal strOutput As String, ByVal strPrompt As String)
        Me.shellControl1.Prompt = strPrompt
        If strPrompt = "-" Then Me.shellControl1.Prompt = ""
        If strOutput = "-" Then
            strOutput = "-"
        Else
            Me.shellControl1.WriteText(strOutput)
        End If
    End Sub

    Private Function GetOutput() As String()
        ' Both entries start as "", so when no row matches, callers receive empty output and an
        ' empty prompt rather than Nothing.
        Dim arAnswers() As String = {"", ""}
        ' Returns CommandOutput in element 0 and NextPrompt in element 1 for the current lab and
        ' index.
        Dim strSQL As String = "SELECT CommandOutput,NextPrompt FROM tblCommandOutput WHERE LID=" & Me.intLabCommandID & " AND CommandIndex=" & Me.intLabCommandIndex
        Dim rdr As IDataReader = GetReader(APP_CCNA_CONNECTION_STRING, strSQL)
        If rdr.Read Then

            arAnswers(0) = CType(rdr("CommandOutput"), String)
            arAnswers(1) = CType(rdr("NextPrompt"), String)

        End If
        rdr.Close()
        Return arAnswers

    End Function

    Private Function GetHelpText() As String
        Return Me.helpText
    End Function

    Private Sub btnOpenTopology_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenTopology.Click
        Dim f As frmTopology = New frmTopology()
        f.Show()
    End Sub

    Private Sub btnAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbort.Click
        ' Goes back to the main form in simulation mode. bOkToClose must be set before Close, or
        ' FormClosing cancels the close.
        Dim myMainForm As New frmMain

        APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Simulations
        myMainForm.Show()
        bOkToClose = True
        Me.Close()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' Label1 switches the shell text to lime and Label2 switches it to white, each forcing an
        ' immediate repaint.
        Me.shellControl1.ShellTextForeColor = Color.Lime
        Me.shellControl1.Update()
        Me.shellControl1.Refresh()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Me.shellControl1.ShellTextForeColor = Color.White
        Me.shellControl1.Update()
        Me.shellControl1.Refresh()
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' Submit only shows this message; the user leaves through Abort or the Done button on the
        ' completion panel.
        MessageBox.Show("You have not completed this lab. If you would like to cancel please click Abort Lab")
        Exit Sub
    End Sub

    Private Sub btnDoneWithLab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoneWithLab.Click
        Dim myMainForm As New frmMain

        APP_CURRENT_TEST_MODE = DaltaTia.ExamModes.Simulations
        myMainForm.Show()
        ' Repaints and processes pending messages so the main form can draw before this form
        ' closes, then allows the close the same way Abort does.
        Me.Refresh()
        Application.DoEvents() 'Frees up any pending events allowing computer to "breath"
        bOkToClose = True
        Me.Close()
    End Sub
End Class
