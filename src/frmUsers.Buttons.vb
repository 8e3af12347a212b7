Imports Syncfusion.Windows.Forms
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports RibbonStyle

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    Private Sub btnExamLaunch6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamLaunch6.Click
        lblExam_6.Enabled = False

        Dim arrayLicence() As String = Nothing
        Dim tempArray As String = lblExam_6.Tag.ToString

        'Reads the "Lock" tag and stores it in a temporary array.  The array should be in this format: Path(element 0),Status(element 1),ProductID(element 2)
        arrayLicence = tempArray.Split("|")
        'Take the ProductID in the array and place it in APP_PRODUCT_ID for use when checking the license key
        APP_PRODUCT_ID = arrayLicence(2)

        'If the status element of the array is "Unlocked", just open the exam. If the user is Belromex just open the exam. 
        'If the status element of the array is anything but unlocked, and the user is not Belromex, prompt for a key.
        If arrayLicence(1).ToString = "Unlocked" Or lblUser_1.Tag = "BELROMEX" Then
            OpenExam(arrayLicence(0).ToString)
        Else
            APP_EXAM_PATH = arrayLicence(0)
            pnlActivation.Visible = True
        End If

        lblExam_6.Enabled = True
    End Sub

    Private Sub btnExamLaunch7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamLaunch7.Click
        lblExam_7.Enabled = False

        Dim arrayLicence() As String = Nothing
        Dim tempArray As String = lblExam_7.Tag.ToString

        'Reads the "Lock" tag and stores it in a temporary array.  The array should be in this format: Path(element 0),Status(element 1),ProductID(element 2)
        arrayLicence = tempArray.Split("|")
        'Take the ProductID in the array and place it in APP_PRODUCT_ID for use when checking the license key
        APP_PRODUCT_ID = arrayLicence(2)

        'If the status element of the array is "Unlocked", just open the exam. If the user is Belromex just open the exam. 
        'If the status element of the array is anything but unlocked, and the user is not Belromex, prompt for a key.
        If arrayLicence(1).ToString = "Unlocked" Or lblUser_1.Tag = "BELROMEX" Then
            OpenExam(arrayLicence(0).ToString)
        Else
            APP_EXAM_PATH = arrayLicence(0)
            pnlActivation.Visible = True
        End If

        lblExam_7.Enabled = True
    End Sub

    Private Sub btnExamLaunch8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamLaunch8.Click
        lblExam_8.Enabled = False

        Dim arrayLicence() As String = Nothing
        Dim tempArray As String = lblExam_8.Tag.ToString

        'Reads the "Lock" tag and stores it in a temporary array.  The array should be in this format: Path(element 0),Status(element 1),ProductID(element 2)
        arrayLicence = tempArray.Split("|")
        'Take the ProductID in the array and place it in APP_PRODUCT_ID for use when checking the license key
        APP_PRODUCT_ID = arrayLicence(2)

        'If the status element of the array is "Unlocked", just open the exam. If the user is Belromex just open the exam. 
        'If the status element of the array is anything but unlocked, and the user is not Belromex, prompt for a key.
        If arrayLicence(1).ToString = "Unlocked" Or lblUser_1.Tag = "BELROMEX" Then
            OpenExam(arrayLicence(0).ToString)
        Else
            APP_EXAM_PATH = arrayLicence(0)
            pnlActivation.Visible = True
        End If

        lblExam_8.Enabled = True
    End Sub

    Friend Sub EditUser()
        Dim rsEdit As IDataReader
        rsEdit = GetReader(APP_DALTATIA_STRING, "SELECT * FROM User_RegData WHERE User_ID=" & intCurrentUserID)

        'Populate the textboxes with the current user's data stored in the User_RegData table. Check to see if password required and display accordingly.
        Try
        If rsEdit.Read Then
            txtUserName.Text = rsEdit("User_Name")
            txtFirstName.Text = rsEdit("User_FirstName")
            txtLastName.Text = rsEdit("User_LastName")
            txtPassword.Text = rsEdit("User_Password")
            txtConfirmPassword.Text = rsEdit("User_Password")

            If CInt(rsEdit("User_RequirePassword")) = 1 Then
                txtPassword.Enabled = True
                txtConfirmPassword.Enabled = True
                chkReqPass.Checked = True
            Else
                chkReqPass.Checked = False
            End If
        End If
        Finally
            rsEdit.Close()
        End Try

        'Displays the Add/Edit control
        pnlAddUsers.Visible = True
        pnlAddUsers.BringToFront()
        txtUserName.Focus()
        btnCreateUser.Text = "Save"
    End Sub

    Sub DeleteUser()
        If MessageBox.Show("Are you sure you want to delete this user? All prior history will be removed.", "Warning", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
            'Delete user and all data associated with it from User_RegData and all other tables with a reference to intCurrentUserID
            QueryFunctionString("DELETE * FROM User_RegData WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")
            QueryFunctionString("DELETE * FROM Pretest_History WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")
            QueryFunctionString("DELETE * FROM Adaptive_Pass_History WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")
            QueryFunctionString("DELETE * FROM Adaptive_Priority WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")
            QueryFunctionString("DELETE * FROM Simulated_Pass_History WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")
            QueryFunctionString("DELETE * FROM User_Selection_Pretest WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")
            QueryFunctionString("DELETE * FROM User_Selection_Adaptive WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")
            QueryFunctionString("DELETE * FROM User_Selection_Simulated WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")
            QueryFunctionString("DELETE * FROM Simulated_Results_By_Chapter WHERE User_ID=" & intCurrentUserID, APP_DALTATIA_STRING, "NonQuery")

            'Refresh the form.
            PopulateUserList()
        End If
    End Sub

    Private Sub btnUserEdit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEdit1.Click
        If ValidateUser(lblUser_1.Tag.ToString) = True Then
            SetCurrentUser(lblUser_1.Tag.ToString)
            EditUser()
        End If
    End Sub

    Private Sub btnUserEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEdit2.Click
        If ValidateUser(lblUser_2.Tag.ToString) = True Then
            SetCurrentUser(lblUser_2.Tag.ToString)
            EditUser()
        End If
    End Sub

    Private Sub btnUserEdit3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEdit3.Click
        If ValidateUser(lblUser_3.Tag.ToString) = True Then
            SetCurrentUser(lblUser_3.Tag.ToString)
            EditUser()
        End If
    End Sub

    Private Sub btnUserEdit4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEdit4.Click
        If ValidateUser(lblUser_4.Tag.ToString) = True Then
            SetCurrentUser(lblUser_4.Tag.ToString)
            EditUser()
        End If
    End Sub

    Private Sub btnUserEdit5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEdit5.Click
        If ValidateUser(lblUser_5.Tag.ToString) = True Then
            SetCurrentUser(lblUser_5.Tag.ToString)
            EditUser()
        End If
    End Sub

    Private Sub btnUserEdit6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEdit6.Click
        If ValidateUser(lblUser_6.Tag.ToString) = True Then
            SetCurrentUser(lblUser_6.Tag.ToString)
            EditUser()
        End If
    End Sub

    Private Sub btnUserEdit7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEdit7.Click
        If ValidateUser(lblUser_7.Tag.ToString) = True Then
            SetCurrentUser(lblUser_7.Tag.ToString)
            EditUser()
        End If
    End Sub

    Private Sub btnUserEdit8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEdit8.Click
        If ValidateUser(lblUser_8.Tag.ToString) = True Then
            SetCurrentUser(lblUser_8.Tag.ToString)
            EditUser()
        End If
    End Sub

    Private Sub btnUserDel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDel1.Click
        btnUserDel1.Enabled = False
        SetCurrentUser(lblUser_1.Tag.ToString)
        DeleteUser()
        btnUserDel1.Enabled = True
    End Sub

    Private Sub btnUserDel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDel2.Click
        btnUserDel2.Enabled = False
        SetCurrentUser(lblUser_2.Tag.ToString)
        DeleteUser()
        btnUserDel2.Enabled = True
    End Sub

    Private Sub btnUserDel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDel3.Click
        btnUserDel3.Enabled = False
        SetCurrentUser(lblUser_3.Tag.ToString)
        DeleteUser()
        btnUserDel3.Enabled = True
    End Sub

    Private Sub btnUserDel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDel4.Click
        btnUserDel4.Enabled = False
        SetCurrentUser(lblUser_4.Tag.ToString)
        DeleteUser()
        btnUserDel4.Enabled = True
    End Sub

    Private Sub btnUserDel5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDel5.Click
        btnUserDel5.Enabled = False
        SetCurrentUser(lblUser_5.Tag.ToString)
        DeleteUser()
        btnUserDel5.Enabled = True
    End Sub

    Private Sub btnUserDel6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDel6.Click
        btnUserDel6.Enabled = False
        SetCurrentUser(lblUser_6.Tag.ToString)
        DeleteUser()
        btnUserDel6.Enabled = True
    End Sub

    Private Sub btnUserDel7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDel7.Click
        btnUserDel7.Enabled = False
        SetCurrentUser(lblUser_7.Tag.ToString)
        DeleteUser()
        btnUserDel7.Enabled = True
    End Sub
    Private Sub btnUserDel8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDel8.Click
        btnUserDel8.Enabled = False
        SetCurrentUser(lblUser_8.Tag.ToString)
        DeleteUser()
        btnUserDel8.Enabled = True
    End Sub

    Private Sub LaunchAddRemove()
        Shell("control.exe appwiz.cpl", AppWinStyle.MinimizedFocus)
        System.Windows.Forms.Application.DoEvents()
        Threading.Thread.Sleep(1500)
        Application.Exit()
    End Sub
    Private Sub btnExamUninstall1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUninstall1.Click
        LaunchAddRemove()
    End Sub

    Private Sub btnExamUninstall2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUninstall2.Click
        LaunchAddRemove()
    End Sub

    Private Sub btnExamUninstall3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUninstall3.Click
        LaunchAddRemove()
    End Sub

    Private Sub btnExamUninstall4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUninstall4.Click
        LaunchAddRemove()
    End Sub

    Private Sub btnExamUninstall5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUninstall5.Click
        LaunchAddRemove()
    End Sub

    Private Sub btnExamUninstall6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUninstall6.Click
        LaunchAddRemove()
    End Sub

    Private Sub btnExamUninstall7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUninstall7.Click
        LaunchAddRemove()
    End Sub

    Private Sub btnExamUninstall8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUninstall8.Click
        LaunchAddRemove()
    End Sub

    Private Function GetFolderGUID(ByVal strName As String) As String
        Dim ret As String
        ret = GetHKLMRegValue("Software\MelleVio\DaltaTia", strName)
        Return ret
    End Function
    Private Sub UninstallDB(ByVal strName As String)
        Dim di As DirectoryInfo
        Dim fi As FileInfo
        Dim uninstallGUID As String
        uninstallGUID = GetFolderGUID(strName)
        di = New System.IO.DirectoryInfo(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & uninstallGUID)


        For Each fi In di.GetFiles()
            If Path.GetExtension(fi.FullName).ToUpper = ".EXE" Then
                Process.Start(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) & "\" & uninstallGUID & "\" & fi.Name)
                Application.Exit()
                Exit Sub
            End If
        Next

    End Sub
    Private Sub txtLic1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLic1.TextChanged
        'If a key is pasted into the 1st textbox of the activation section, it will fill the other fields.
        If txtLic1.Text.Length = 19 Then
            FillFromPaste(txtLic1.Text)
        End If
    End Sub

    Private Sub FillFromPaste(ByVal strPasted As String)
        'If a key is pasted into the first textbox of the activation key section, the other textboxes will automatically fill.
        If txtLic1.Text.Length < 19 Then
            txtLic1.Text = ""
            txtLic2.Text = ""
            txtLic3.Text = ""
            txtLic4.Text = ""
            Exit Sub
        End If

        txtLic1.Text = strPasted.Substring(0, 4)
        txtLic2.Text = strPasted.Substring(5, 4)
        txtLic3.Text = strPasted.Substring(10, 4)
        txtLic4.Text = strPasted.Substring(15, 4)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Hides the Activation key panel 
        pnlActivation.Visible = False
        txtLic1.Text = ""
        txtLic2.Text = ""
        txtLic3.Text = ""
        txtLic4.Text = ""
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        'Check the key. If valid, insert into the database. If not valid, clear all the key textboxes.

        Dim strKey As String = txtLic1.Text & "-" & txtLic2.Text & "-" & txtLic3.Text & "-" & txtLic4.Text
        Dim strKeySql As String = Replace(strKey, "'", "''")

        If txtLic1.Text = "" Or txtLic2.Text = "" Or txtLic3.Text = "" Or txtLic4.Text = "" Or strKey.Length <> 19 Then
            MessageBox.Show("You have entered an invalid key.")
            txtLic1.Text = ""
            txtLic2.Text = ""
            txtLic3.Text = ""
            txtLic4.Text = ""
            Exit Sub
        End If

        If IsConnectionAvailable() = False Then
            If QueryFunctionInt32("SELECT Status FROM User_Licensing WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & ProductIDFix() & "'", APP_DALTATIA_STRING, "Scalar") <> 1 Then
                QueryFunctionString("INSERT INTO User_Licensing (LicenseKey,User_ID,ProductID,Status) VALUES('" & strKeySql & "'," & intCurrentUserID & ",'" & ProductIDFix() & "',2)", APP_DALTATIA_STRING, "NonQuery")
            End If
            ExamSetUp()
            OpenExam(APP_EXAM_PATH)
            Exit Sub
        End If
        If CheckLicense(strKey) = True Then
            pnlActivation.Visible = False
            QueryFunctionString("INSERT INTO User_Licensing (LicenseKey,User_ID,ProductID,Status) VALUES('" & strKeySql & "'," & intCurrentUserID & ",'" & ProductIDFix() & "',1)", APP_DALTATIA_STRING, "NonQuery")
            ExamSetUp()
            OpenExam(APP_EXAM_PATH)
        Else
            txtLic1.Text = ""
            txtLic2.Text = ""
            txtLic3.Text = ""
            txtLic4.Text = ""
            If bUsedKey = True Then
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnExamUnlock1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUnlock1.Click

    End Sub

    Private Sub btnExamUnlock2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUnlock2.Click

    End Sub

    Private Sub btnExamUnlock3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUnlock3.Click

    End Sub

    Private Sub btnExamUnlock4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUnlock4.Click

    End Sub

    Private Sub btnExamUnlock5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUnlock5.Click

    End Sub

    Private Sub btnExamUnlock6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUnlock6.Click

    End Sub

    Private Sub btnExamUnlock7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUnlock7.Click

    End Sub

    Private Sub btnExamUnlock8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamUnlock8.Click

    End Sub

    Private Sub tmrBalloonUser_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrBalloonUser.Tick
        tmrBalloonUser.Stop()
        balAddUser.Show("Click Here to Add a New User.", btnAddUser, 10000)
    End Sub

    Private Sub linkEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkEmail.LinkClicked
        Dim currentKey As String = QueryFunctionString("SELECT LicenseKey FROM User_Licensing WHERE User_ID=" & intCurrentUserID & " AND ProductID='" & Replace(APP_PRODUCT_ID, "'", "''") & "'", APP_DALTATIA_STRING, "Scalar")
        Process.Start("mailto:support@mellevio.com?subject=DO_NOT_EDIT_THIS_SUBJECT->DaltaTia_Key#" & currentKey)
        pnlUsedKey.Visible = False
        pnlActivation.Visible = False
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start(APP_DATA_PATH & "\EngineFiles\MelleVioDaltaTia.chm")
    End Sub

    Private Sub picHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHelp.Click
        Process.Start(APP_DATA_PATH & "\EngineFiles\MelleVioDaltaTia.chm")
    End Sub
End Class
