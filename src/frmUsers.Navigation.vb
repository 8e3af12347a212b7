Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data


Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the eight user slots for the page number in lblUserPage. Each row is first-name
    ''' last-name dash username, and the username goes in the label's Tag. Slots past the last row
    ''' are blanked and have their buttons hidden. The page total is set first from a count of rows
    ''' divided by eight, eight being the slot count.
    ''' </summary>
    Private Sub PopulateUserList()

        Dim intCount As Int16
        Dim dr As IDataReader

        lblUserPageTotal.Text = RoundDecUp(QueryFunctionInt32("SELECT COUNT(User_FirstName) FROM User_RegData", APP_DALTATIA_STRING, "Scalar") / 8).ToString

        ' The label text is compared with zero as a number. With no users, every slot and its
        ' buttons are hidden and the method returns early, so the nav panel check at the end is
        ' not reached.
        If lblUserPageTotal.Text = 0 Then
            lblUser_1.Visible = False
            For dd As Int16 = 1 To 8
                HideUserIcons(dd)
            Next
            Exit Sub
        End If

        Dim i As Int16

        ' No ORDER BY is given, so the order of users across pages is whatever order the reader
        ' returns the rows in.
        dr = GetReader(APP_DALTATIA_STRING, "SELECT User_FirstName, User_LastName, User_Name FROM User_RegData")

        ' Each pass adds one to intCount, and the Loop Until condition reads one row. When
        ' intCount reaches the page's first row, 8*page-7, that many rows have already been read.
        ' For page 2, passes 1 to 8 consume rows 1 to 8. On pass 9 the For loop then reads rows 9
        ' to 16 into the slots.
        Do
            intCount += 1

            ' For page 1 the target is 1, so the slots fill on the first pass before any row has
            ' been skipped. For 17 users on page 3 the target is row 17, and slot 1 gets that row
            ' while slots 2 to 8 are cleared.
            If intCount = ((8 * CInt(lblUserPage.Text)) - 7) Then

                For i = 1 To 8
                    ' Once the reader runs dry partway through the page, every later Read also
                    ' returns False. This sends each remaining slot to the Else branch, which
                    ' clears it.
                    If dr.Read() = True Then

                        ShowUserIcons(i)

                        Select Case i
                            Case 1 'User_1

                                lblUser_1.Visible = True
                                lblUser_1.Text = CStr(dr("User_FirstName")) & " " & CStr(dr("User_LastName")) & " - " & CStr(dr("User_Name"))
                                lblUser_1.Tag = CStr(dr("User_Name"))

                            Case 2 'User_2

                                lblUser_2.Visible = True
                                lblUser_2.Text = CStr(dr("User_FirstName")) & " " & CStr(dr("User_LastName")) & " - " & CStr(dr("User_Name"))
                                lblUser_2.Tag = CStr(dr("User_Name"))

                            Case 3 'User_3

                                lblUser_3.Visible = True
                                lblUser_3.Text = CStr(dr("User_FirstName")) & " " & CStr(dr("User_LastName")) & " - " & CStr(dr("User_Name"))
                                lblUser_3.Tag = CStr(dr("User_Name"))

                            Case 4 'User_4

                                lblUser_4.Visible = True
                                lblUser_4.Text = CStr(dr("User_FirstName")) & " " & CStr(dr("User_LastName")) & " - " & CStr(dr("User_Name"))
                                lblUser_4.Tag = CStr(dr("User_Name"))

                            Case 5 'User_5

                                lblUser_5.Visible = True
                                lblUser_5.Text = CStr(dr("User_FirstName")) & " " & CStr(dr("User_LastName")) & " - " & CStr(dr("User_Name"))
                                lblUser_5.Tag = CStr(dr("User_Name"))

                            Case 6 'User_6

                                lblUser_6.Visible = True
                                lblUser_6.Text = CStr(dr("User_FirstName")) & " " & CStr(dr("User_LastName")) & " - " & CStr(dr("User_Name"))
                                lblUser_6.Tag = CStr(dr("User_Name"))

                            Case 7 'User_7

                                lblUser_7.Visible = True
                                lblUser_7.Text = CStr(dr("User_FirstName")) & " " & CStr(dr("User_LastName")) & " - " & CStr(dr("User_Name"))
                                lblUser_7.Tag = CStr(dr("User_Name"))

                            Case 8 'User_8

                                lblUser_8.Visible = True
                                lblUser_8.Text = CStr(dr("User_FirstName")) & " " & CStr(dr("User_LastName")) & " - " & CStr(dr("User_Name"))
                                lblUser_8.Tag = CStr(dr("User_Name"))

                        End Select

                    Else

                        HideUserIcons(i)

                        ' The Tag is cleared as well as the text, so no slot keeps the username of
                        ' a user shown on an earlier page.
                        Select Case i
                            Case 1
                                lblUser_1.Text = ""
                                lblUser_1.Tag = ""
                                lblUser_1.Visible = False
                            Case 2
                                lblUser_2.Text = ""
                                lblUser_2.Tag = ""
                                lblUser_2.Visible = False
                            Case 3
                                lblUser_3.Text = ""
                                lblUser_3.Tag = ""
                                lblUser_3.Visible = False
                            Case 4
                                lblUser_4.Text = ""
                                lblUser_4.Tag = ""
                                lblUser_4.Visible = False
                            Case 5
                                lblUser_5.Text = ""
                                lblUser_5.Tag = ""
                                lblUser_5.Visible = False
                            Case 6
                                lblUser_6.Text = ""
                                lblUser_6.Tag = ""
                                lblUser_6.Visible = False
                            Case 7
                                lblUser_7.Text = ""
                                lblUser_7.Tag = ""
                                lblUser_7.Visible = False
                            Case 8
                                lblUser_8.Text = ""
                                lblUser_8.Tag = ""
                                lblUser_8.Visible = False
                        End Select

                    End If
                Next

            End If

            ' Keeps the form responsive while the loop reads through the rows before the requested
            ' page.
            Application.DoEvents()

        Loop Until dr.Read() = False
        dr.Close()

        ' The nav panel is hidden when the table has no usernames and shown otherwise.
        If QueryFunctionString("SELECT COUNT(User_Name) FROM User_RegData", APP_DALTATIA_STRING, "Scalar") = 0 Then
            pnlUserNav.Visible = False
        Else
            pnlUserNav.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Looks up the User_ID for a username and stores it as the current user, then rebuilds the
    ''' exam panel for that user. Single quotes are doubled so a name with an apostrophe stays
    ''' inside the SQL literal.
    ''' </summary>
    Public Sub SetCurrentUser(ByVal strUserName As String)
        intCurrentUserID = QueryFunctionInt32("SELECT User_ID FROM User_RegData WHERE User_Name= '" & strUserName.Replace("'", "''") & "'", APP_DALTATIA_STRING, "Scalar")
        ExamSetUp()
    End Sub

    ''' <summary>
    ''' Returns to the user list. Setting intCurrentUserID to zero makes btnExam_Click refuse to
    ''' switch panels until a user is picked again. The button is disabled while the images and
    ''' panels change.
    ''' </summary>
    Private Sub btnUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUser.Click
        btnUser.Enabled = False
        intCurrentUserID = 0
        ChangeGraphics("users-on.png", "btnUser")
        ChangeGraphics("exams-off.png", "btnExam")
        pnlExam.Visible = False
        pnlUsers.Visible = True
        btnUser.Enabled = True
    End Sub

    ''' <summary>
    ''' The exam panel can only be opened once a user has been selected, created or saved, meaning
    ''' intCurrentUserID is not zero.
    ''' </summary>
    Private Sub btnExam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExam.Click
        If intCurrentUserID = 0 Then Exit Sub
        btnExam.Enabled = False
        ChangeGraphics("users-off.png", "btnUser")
        ChangeGraphics("exams-on.png", "btnExam")
        pnlExam.Visible = True
        pnlUsers.Visible = False
        btnExam.Enabled = True
    End Sub

    ''' <summary>
    ''' Closes the add or edit form without saving and leaves the user list showing.
    ''' </summary>
    Private Sub btnAddCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCancel.Click
        pnlAddUsers.Visible = False
        pnlUsers.Visible = True
        pnlExam.Visible = False
    End Sub

    ''' <summary>
    ''' Inputs are checked in this order: password length, password match, then the three name
    ''' fields. The first failure shows a message and stops. The button's own text selects the mode:
    ''' "Create User" inserts a new row, and "Save" updates the row for intCurrentUserID.
    ''' </summary>
    Private Sub btnCreateUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateUser.Click

        ' The limit is checked on the password box, with a message that names the username.
        If txtPassword.Text.Length > 20 Then
            MessageBox.Show("Username can only be 20 characters.")
            Exit Sub
        End If

        If txtPassword.Text <> txtConfirmPassword.Text Then
            MessageBox.Show("Passwords do not match")
            Exit Sub
        End If

        If txtUserName.Text.Length = 0 Then
            MessageBox.Show("Must enter Username")
            Exit Sub
        End If

        If txtFirstName.Text.Length = 0 Then
            MessageBox.Show("Must enter First Name")
            Exit Sub
        End If

        If txtLastName.Text.Length = 0 Then
            MessageBox.Show("Must enter Last Name")
            Exit Sub
        End If

        Dim strSQL As String

        If btnCreateUser.Text = "Create User" Then
            ' A new row is inserted only when no existing row has the same User_Name. This count
            ' is what stops duplicate usernames from being created here.
            If QueryFunctionString("SELECT COUNT(*) FROM User_RegData WHERE User_Name='" & txtUserName.Text.Replace("'", "''") & "'", APP_DALTATIA_STRING, "Scalar") = 0 Then

                If chkReqPass.Checked = True Then
                    ' With a password required, the password is stored and User_RequirePassword is
                    ' set to 1.
                    QueryFunctionString("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password,User_RequirePassword) VALUES('" & txtFirstName.Text.Replace("'", "''") & "','" & txtLastName.Text.Replace("'", "''") & "','" & txtUserName.Text.Replace("'", "''") & "','" & txtPassword.Text.Replace("'", "''") & "',1)", APP_DALTATIA_STRING, "NonQuery")
                Else
                    ' Without a password, the password is stored as an empty string, and
                    ' User_RequirePassword is left out of the column list.
                    QueryFunctionString("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password) VALUES('" & txtFirstName.Text.Replace("'", "''") & "','" & txtLastName.Text.Replace("'", "''") & "','" & txtUserName.Text.Replace("'", "''") & "','')", APP_DALTATIA_STRING, "NonQuery")
                End If

                pnlAddUsers.Visible = False
                ' The scalar query returns the first column of the first row, so ORDER BY DESC
                ' yields the highest User_ID. That is taken to be the row just inserted.
                intCurrentUserID = QueryFunctionInt32("SELECT User_ID FROM User_RegData ORDER BY User_ID DESC", APP_DALTATIA_STRING, "Scalar")
                ' Calls the exam button's handler directly. Since intCurrentUserID is now set, it
                ' passes the guard and switches to the exam panel for the new user.
                btnExam_Click(sender, e)
            Else
                MessageBox.Show("That username is already taken.")
            End If
        ElseIf btnCreateUser.Text = "Save" Then
            ' Both updates rewrite the username and names of the row for intCurrentUserID. With
            ' the box unchecked, the password is blanked and the flag set to 0, whatever text is
            ' still in the password fields.
            If chkReqPass.Checked = True Then
                strSQL = "UPDATE User_RegData SET User_Name='" & txtUserName.Text.Replace("'", "''") & "',User_FirstName='" & txtFirstName.Text.Replace("'", "''") & "',User_LastName='" & txtLastName.Text.Replace("'", "''") & "',User_Password='" & txtPassword.Text.Replace("'", "''") & "',User_RequirePassword=1" & " WHERE User_ID=" & intCurrentUserID
                QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
            Else
                strSQL = "UPDATE User_RegData SET User_Name='" & txtUserName.Text.Replace("'", "''") & "',User_FirstName='" & txtFirstName.Text.Replace("'", "''") & "',User_LastName='" & txtLastName.Text.Replace("'", "''") & "',User_Password='', User_RequirePassword=0" & " WHERE User_ID=" & intCurrentUserID
                QueryFunctionString(strSQL, APP_DALTATIA_STRING, "NonQuery")
            End If
            pnlAddUsers.Visible = False
            ' Puts the button back into create mode, so the next use of the form inserts again
            ' unless something sets it to "Save" first.
            btnCreateUser.Text = "Create User"
        End If

        ' The list is rebuilt on the current page after either mode, so new or renamed users show
        ' up. The exam panel is then rebuilt for the current user.
        PopulateUserList()
        ExamSetUp()

    End Sub

    ''' <summary>
    ''' Shows the exam panel only if the first user slot has text, meaning the current page has at
    ''' least one user. This method has no Handles clause.
    ''' </summary>
    Private Sub btnSelectExam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If lblUser_1.Text.Length > 0 Then
            pnlExam.Visible = True
            pnlAddUsers.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Checking the box clears and enables both password fields, so a new password must be typed
    ''' twice. Unchecking only disables them and leaves any typed text in place.
    ''' </summary>
    Private Sub chkReqPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReqPass.Click

        If chkReqPass.Checked = True Then
            txtPassword.Text = ""
            txtConfirmPassword.Text = ""
            txtPassword.Enabled = True
            txtConfirmPassword.Enabled = True
        Else
            txtPassword.Enabled = False
            txtConfirmPassword.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Loads a PNG embedded in the entry assembly under the name "AssemblyName.image" and sets it
    ''' as the image of the named button. If the resource is missing, the stream is Nothing and the
    ''' button keeps its image. Only the listed button names are handled.
    ''' </summary>
    Public Sub ChangeGraphics(ByVal strImage As String, ByVal strButton As String)
        Dim asmbly As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly
        Dim strFQAppName As String = asmbly.GetName.Name.ToString
        ' Resource names are prefixed with the assembly's simple name. This matches the default
        ' naming of embedded resources in a project whose root namespace equals that name.
        Dim s_bm As Stream = asmbly.GetManifestResourceStream(strFQAppName & "." & strImage)
        Dim bm As Bitmap

        Select Case strButton
            Case "btnUser"
                If Not s_bm Is Nothing Then
                    ' The bitmap is copied off the stream first, so the stream can be closed
                    ' straight after without spoiling the button image.
                    bm = LoadDetachedBitmap(s_bm)
                    btnUser.Image = bm
                    s_bm.Close()
                End If
            Case "btnExam"
                If Not s_bm Is Nothing Then
                    bm = LoadDetachedBitmap(s_bm)
                    btnExam.Image = bm
                    s_bm.Close()
                End If
            Case "btnExamUnlock1"
                If Not s_bm Is Nothing Then
                    bm = LoadDetachedBitmap(s_bm)
                    btnExamUnlock1.Image = bm
                    s_bm.Close()
                End If
            Case "btnExamUnlock2"
                If Not s_bm Is Nothing Then
                    bm = LoadDetachedBitmap(s_bm)
                    btnExamUnlock2.Image = bm
                    s_bm.Close()
                End If
            Case "btnExamUnlock3"
                If Not s_bm Is Nothing Then
                    bm = LoadDetachedBitmap(s_bm)
                    btnExamUnlock3.Image = bm
                    s_bm.Close()
                End If
            Case "btnExamUnlock4"

                If Not s_bm Is Nothing Then
                    bm = LoadDetachedBitmap(s_bm)
                    btnExamUnlock4.Image = bm
                    s_bm.Close()
                End If
            Case "btnExamUnlock5"
                If Not s_bm Is Nothing Then
                    bm = LoadDetachedBitmap(s_bm)
                    btnExamUnlock5.Image = bm
                    s_bm.Close()
                End If
            Case "btnExamUnlock6"
                If Not s_bm Is Nothing Then
                    bm = LoadDetachedBitmap(s_bm)
                    btnExamUnlock6.Image = bm
                    s_bm.Close()
                End If
            Case "btnExamUnlock7"
                If Not s_bm Is Nothing Then
                    bm = LoadDetachedBitmap(s_bm)
                    btnExamUnlock7.Image = bm
                    s_bm.Close()
                End If
            Case "btnExamUnlock8"
                If Not s_bm Is Nothing Then
                    bm = LoadDetachedBitmap(s_bm)
                    btnExamUnlock8.Image = bm
                    s_bm.Close()
                End If

        End Select

    End Sub

    ''' <summary>
    ''' A Bitmap built from a stream needs that stream to stay open for as long as the bitmap lives.
    ''' Copying it into a second Bitmap and disposing the first gives an image that no longer
    ''' depends on the stream.
    ''' </summary>
    Friend Shared Function LoadDetachedBitmap(ByVal s As Stream) As Bitmap
        Using tmp As New Bitmap(s)
            Return New Bitmap(tmp)
        End Using
    End Function

    ''' <summary>
    ''' Shows the three buttons beside user slot 1 to 8. Any other position does nothing.
    ''' </summary>
    Public Sub ShowUserIcons(ByVal intPos As Integer)
        Select Case intPos
            Case 1 'User_1
                btnUserNext1.Visible = True
                btnUserEdit1.Visible = True
                btnUserDel1.Visible = True
            Case 2 'User_2
                btnUserNext2.Visible = True
                btnUserEdit2.Visible = True
                btnUserDel2.Visible = True
            Case 3 'User_3
                btnUserNext3.Visible = True
                btnUserEdit3.Visible = True
                btnUserDel3.Visible = True
            Case 4 'User_4
                btnUserNext4.Visible = True
                btnUserEdit4.Visible = True
                btnUserDel4.Visible = True
            Case 5 'User_5
                btnUserNext5.Visible = True
                btnUserEdit5.Visible = True
                btnUserDel5.Visible = True
            Case 6 'User_6
                btnUserNext6.Visible = True
                btnUserEdit6.Visible = True
                btnUserDel6.Visible = True
            Case 7 'User_7
                btnUserNext7.Visible = True
                btnUserEdit7.Visible = True
                btnUserDel7.Visible = True
            Case 8 'User_8
                btnUserNext8.Visible = True
                btnUserEdit8.Visible = True
                btnUserDel8.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Hides the three buttons beside user slot 1 to 8. PopulateUserList calls it for empty slots;
    ''' any other position does nothing.
    ''' </summary>
    Public Sub HideUserIcons(ByVal intPos As Integer)
        Select Case intPos
            Case 1
                btnUserNext1.Visible = False
                btnUserEdit1.Visible = False
                btnUserDel1.Visible = False
            Case 2
                btnUserNext2.Visible = False
                btnUserEdit2.Visible = False
                btnUserDel2.Visible = False
            Case 3
                btnUserNext3.Visible = False
                btnUserEdit3.Visible = False
                btnUserDel3.Visible = False
            Case 4
                btnUserNext4.Visible = False
                btnUserEdit4.Visible = False
                btnUserDel4.Visible = False
            Case 5
                btnUserNext5.Visible = False
                btnUserEdit5.Visible = False
                btnUserDel5.Visible = False
            Case 6
                btnUserNext6.Visible = False
                btnUserEdit6.Visible = False
                btnUserDel6.Visible = False
            Case 7
                btnUserNext7.Visible = False
                btnUserEdit7.Visible = False
                btnUserDel7.Visible = False
            Case 8
                btnUserNext8.Visible = False
                btnUserEdit8.Visible = False
                btnUserDel8.Visible = False
        End Select
    End Sub

#Region "Show Exam Icons"

    ''' <summary>
    ''' Shows the three buttons beside exam slot 1 to 8. Any other position does nothing.
    ''' </summary>
    Public Sub ShowExamIcons(ByVal intPos As Integer)
        Select Case intPos
            Case 1
                btnExamLaunch1.Visible = True
                btnExamUnlock1.Visible = True
                btnExamUninstall1.Visible = True
            Case 2
                btnExamLaunch2.Visible = True
                btnExamUnlock2.Visible = True
                btnExamUninstall2.Visible = True
            Case 3
                btnExamLaunch3.Visible = True
                btnExamUnlock3.Visible = True
                btnExamUninstall3.Visible = True
            Case 4
                btnExamLaunch4.Visible = True
                btnExamUnlock4.Visible = True
                btnExamUninstall4.Visible = True
            Case 5
                btnExamLaunch5.Visible = True
                btnExamUnlock5.Visible = True
                btnExamUninstall5.Visible = True
            Case 6
                btnExamLaunch6.Visible = True
                btnExamUnlock6.Visible = True
                btnExamUninstall6.Visible = True
            Case 7
                btnExamLaunch7.Visible = True
                btnExamUnlock7.Visible = True
                btnExamUninstall7.Visible = True
            Case 8
                btnExamLaunch8.Visible = True
                btnExamUnlock8.Visible = True
                btnExamUninstall8.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Hides the three buttons beside exam slot 1 to 8. Any other position does nothing.
    ''' </summary>
    Public Sub HideExamIcons(ByVal intPos As Integer)
        Select Case intPos
            Case 1
                btnExamLaunch1.Visible = False
                btnExamUnlock1.Visible = False
                btnExamUninstall1.Visible = False
            Case 2
                btnExamLaunch2.Visible = False
                btnExamUnlock2.Visible = False
                btnExamUninstall2.Visible = False
            Case 3
                btnExamLaunch3.Visible = False
                btnExamUnlock3.Visible = False
                btnExamUninstall3.Visible = False
            Case 4
                btnExamLaunch4.Visible = False
                btnExamUnlock4.Visible = False
                btnExamUninstall4.Visible = False
            Case 5
                btnExamLaunch5.Visible = False
                btnExamUnlock5.Visible = False
                btnExamUninstall5.Visible = False
            Case 6
                btnExamLaunch6.Visible = False
                btnExamUnlock6.Visible = False
                btnExamUninstall6.Visible = False
            Case 7
                btnExamLaunch7.Visible = False
                btnExamUnlock7.Visible = False
                btnExamUninstall7.Visible = False
            Case 8
                btnExamLaunch8.Visible = False
                btnExamUnlock8.Visible = False
                btnExamUninstall8.Visible = False
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Each paging handler disables its button while the page reloads, so a repeated click is not
    ''' handled partway through a reload. The page only advances while it is below the total, so it
    ''' stays within 1 to the total.
    ''' </summary>
    Private Sub btnNextUserPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextUserPage.Click

        btnNextUserPage.Enabled = False
        If CInt(lblUserPage.Text) < CInt(lblUserPageTotal.Text) Then
            lblUserPage.Text = CInt(lblUserPage.Text) + 1

            PopulateUserList()
        End If
        btnNextUserPage.Enabled = True
    End Sub

    ''' <summary>
    ''' Goes back one page, but never below page 1.
    ''' </summary>
    Private Sub btnPrevUserPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevUserPage.Click

        btnPrevUserPage.Enabled = False
        If CInt(lblUserPage.Text) > 1 Then
            lblUserPage.Text = CInt(lblUserPage.Text) - 1
            PopulateUserList()
        End If
        btnPrevUserPage.Enabled = True
    End Sub

    ''' <summary>
    ''' Exam paging keeps its page number in lblExamPage, and ExamSetUp redraws the exam slots for
    ''' the new page.
    ''' </summary>
    Private Sub btnPrevExamPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevExamPage.Click

        btnPrevExamPage.Enabled = False
        If CInt(lblExamPage.Text) > 1 Then
            lblExamPage.Text = CInt(lblExamPage.Text) - 1
            ExamSetUp()
        End If
        btnPrevExamPage.Enabled = True
    End Sub

    ''' <summary>
    ''' Advances the exam page only while it is below lblExamPageTotal.
    ''' </summary>
    Private Sub btnNextExamPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextExamPage.Click
        btnNextExamPage.Enabled = False
        If CInt(lblExamPage.Text) < CInt(lblExamPageTotal.Text) Then
            lblExamPage.Text = CInt(lblExamPage.Text) + 1
            ExamSetUp()
        End If
        btnNextExamPage.Enabled = True


    End Sub

    ''' <summary>
    ''' Jumps straight to the last page. No bounds check is needed, since the page is set to the
    ''' total itself.
    ''' </summary>
    Private Sub btnLastUserPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLastUserPage.Click

        btnLastUserPage.Enabled = False
        lblUserPage.Text = lblUserPageTotal.Text

        PopulateUserList()
        btnLastUserPage.Enabled = True
    End Sub

    ''' <summary>
    ''' Page 1 always exists once any user does. When there are none, PopulateUserList hides every
    ''' slot.
    ''' </summary>
    Private Sub btnFirstUserPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirstUserPage.Click

        btnFirstUserPage.Enabled = False
        lblUserPage.Text = "1"

        PopulateUserList()
        btnFirstUserPage.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets the exam page to the stored total and redraws the exam slots.
    ''' </summary>
    Private Sub btnLastExamPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLastExamPage.Click

        btnLastExamPage.Enabled = False
        lblExamPage.Text = lblExamPageTotal.Text

        ExamSetUp()
        btnLastExamPage.Enabled = True
    End Sub

    ''' <summary>
    ''' Resets exam paging to the first page and redraws the exam slots.
    ''' </summary>
    Private Sub btnFirstExamPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirstExamPage.Click

        btnFirstExamPage.Enabled = False
        lblExamPage.Text = "1"

        ExamSetUp()
        btnFirstExamPage.Enabled = True
    End Sub

    ''' <summary>
    ''' Asks an update service whether a newer engine exists. It opens the update form and returns
    ''' True when the reply contains the "updates are available" phrase. With bManualMode False it
    ''' stays silent on failure or when nothing is found, so it can run unattended. With True, the
    ''' user is told the outcome.
    ''' </summary>
    Friend Function CheckForEngineUpdate(ByVal bManualMode As Boolean) As Boolean

        Dim strURL As String

        ' The query string carries the engine type, the running engine version and a fixed product
        ' id and version for the server to compare against.
        strURL = "http://update.mellevio.com/checkversionv10.php?enginetype=" & APP_ENGINE_TYPE.Trim & "&engineversion=" & dAppVersion & "&productid=" & "03-999_10&productversion=1.0"

        Try
            Dim myRequest As System.Net.HttpWebRequest = DirectCast(System.Net.HttpWebRequest.Create(strURL), System.Net.HttpWebRequest)
            Dim myResponse As System.Net.HttpWebResponse = DirectCast(myRequest.GetResponse, System.Net.HttpWebResponse)
            Dim responseStream As New StreamReader(myResponse.GetResponseStream())
            ' The whole reply body is kept in the shared Page variable, which the text check below
            ' reads.
            Page = responseStream.ReadToEnd()
            responseStream.Close()

        Catch ex As Exception        'unable to connect
            If bManualMode Then
                MessageBox.Show("Unable to check for updates: " & ex.Message, "MelleVio DaltaTia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            ' Leaving here returns the function's default value, False, so a network failure is
            ' reported the same way as no update.
            Exit Function
        End Try

        ' In VB, comparing a String with Nothing treats it as empty, so this test only lets a
        ' non-empty reply through. An empty reply skips both branches and returns False by
        ' default.
        If Page <> "" AndAlso Page <> Nothing Then

            ' Only the presence of the phrase is checked. The list of updates that follows it is
            ' left for frmEngineUpdate.
            If Page.IndexOf("The following updates are available:") <> -1 Then
                Dim frm As New frmEngineUpdate
                frm.Show()
                Return True
            Else
                If bManualMode Then
                    MessageBox.Show("There are currently no updates avaiable.", "MelleVio DaltaTia", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Return False
            End If

        End If

    End Function

End Class
