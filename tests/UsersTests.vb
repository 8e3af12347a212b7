Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading

''' <summary>
''' The users and exams screen as the program opens it: users are added, logged in, edited,
''' deleted and paged, and exams are launched, activated and checked for updates, through the
''' form's own controls. The update and licence servers are answered by a local stand-in on
''' 127.0.0.1 that the web requests reach through the proxy setting, as http_proxy does.
''' </summary>
Public Class UsersTests
    Implements IDisposable

    ''' <summary>
    ''' The version-check replies the tests build: this text for no update, and the next constant
    ''' followed by a name for an update the program acts on.
    ''' </summary>
    Private Const NoUpdates As String = "There are no updates available at this time."
    Private Const UpdatesAvailable As String = "The following updates are available:"

    ''' <summary>
    ''' Read when the instance is built, before OpenUsers replaces the proxy. Dispose puts it back
    ''' so later requests do not go to a stopped listener.
    ''' </summary>
    Private ReadOnly oldProxy As IWebProxy = WebRequest.DefaultWebProxy
    Private server As UpdateServer
    Private users As frmUsers
    Private dataFolder As String
    ' What reaches the UI thread's exception handler, which the program's Main attaches.
    Private ReadOnly uiErrors As New List(Of Exception)
    ''' <summary>
    ''' Kept in a field because RemoveHandler must be given this same delegate instance; a fresh
    ''' lambda would not match.
    ''' </summary>
    Private ReadOnly onUiError As Threading.ThreadExceptionEventHandler = Sub(s, e) uiErrors.Add(e.Exception)

    ''' <summary>
    ''' xunit builds a new instance for each test, so each test gets a fresh data folder. The shared
    ''' flags are reset here because earlier tests may have left them set.
    ''' </summary>
    Public Sub New()
        dataFolder = NewDataFolder()
        DaltaTia.bUsedKey = False
        DaltaTia.bClosedFromSelection = False
        AddHandler Application.ThreadException, onUiError
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Set before the forms close, as StartTests does before closing frmUsers.
        DaltaTia.bClosedFromSelection = True
        ' Copied to a list first, because closing a form removes it from OpenForms and would
        ' change the collection mid-loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
        ' Nothing when the test never called OpenUsers.
        If server IsNot Nothing Then server.Dispose()
        WebRequest.DefaultWebProxy = oldProxy
        RemoveHandler Application.ThreadException, onUiError
    End Sub

    ''' <summary>
    ''' Starts the server stand-in (answering every version check with the given reply unless
    ''' a reply function is given) and opens frmUsers as frmBase does.
    ''' </summary>
    Private Sub OpenUsers(Optional ByVal reply As Func(Of String, String) = Nothing)
        ' The server must exist before the form shows, because showing it runs the version checks.
        ' Without a reply function, every check is answered with NoUpdates.
        server = New UpdateServer(If(reply, Function(url) NoUpdates))
        users = New frmUsers
        ' Showing the form must raise no message box.
        Assert.Empty(Dialogs.Answer(Sub() users.Show()))
    End Sub

    Private Sub AddUser(ByVal userName As String, Optional ByVal password As String = Nothing)
        ' The add button sits inside pnlUsers, so the users tab is opened first when it is hidden;
        ' Find searches nested controls.
        If Not users.pnlUsers.Visible Then Click(users.btnUser)
        CType(users.pnlUsers.Controls.Find("btnAddUser", True)(0), Button).PerformClick()
        users.txtUserName.Text = userName
        users.txtFirstName.Text = "Ann"
        users.txtLastName.Text = "Lee"
        ' With no password the require-password box is left as it is. Clicking toggles it, so this
        ' assumes it starts unchecked.
        If password IsNot Nothing Then
            Click(users.chkReqPass)
            users.txtPassword.Text = password
            users.txtConfirmPassword.Text = password
        End If
        users.btnCreateUser.PerformClick()
    End Sub

    ''' <summary>
    ''' Raises a control's Click as a mouse click does (labels and check boxes have no PerformClick).
    ''' </summary>
    Private Shared Sub Click(ByVal c As Control)
        ' OnClick is protected, so it is called through reflection; it runs the Click handlers
        ' just as the form's own mouse click does.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs the action, typing the password into the program's password prompt and answering
    ''' message boxes with OK; returns the message boxes' texts.
    ''' </summary>
    Private Shared Function TypingPassword(ByVal password As String, ByVal action As Action) As List(Of String)
        ' Message boxes get "OK". The prompt's first text box gets the password and its first
        ' button is clicked, so the function itself returns Nothing.
        Return Dialogs.Answer(action, "OK",
            Function(prompt)
                prompt.Controls.OfType(Of TextBox).First().Text = password
                prompt.Controls.OfType(Of Button).First().PerformClick()
                Return Nothing
            End Function)
    End Function

    Private Function ExamLabel(ByVal slot As Integer) As Label
        ' Rows are named lblExam_1 to lblExam_8 and may sit in nested containers, hence the
        ' recursive Find.
        Return CType(users.pnlExam.Controls.Find("lblExam_" & slot, True)(0), Label)
    End Function

    ''' <summary>
    ''' Each exam row shown: its description and lock state.
    ''' </summary>
    Private Function ExamsShown() As List(Of String)
        Dim shown As New List(Of String)
        For i As Integer = 1 To 8
            ' Hidden or blank labels are empty rows on the page. The Tag's second "|" field is the
            ' lock state, giving entries such as "Locked Exam|Locked".
            If ExamLabel(i).Visible AndAlso ExamLabel(i).Text <> "" Then shown.Add(ExamLabel(i).Text & "|" & ExamLabel(i).Tag.ToString.Split("|"c)(1))
        Next
        Return shown
    End Function

    ''' <summary>
    ''' The row (1 to 8) that shows the exam installed in Data\examName.
    ''' </summary>
    Private Function ExamSlot(ByVal examName As String) As Integer
        For i As Integer = 1 To 8
            ' The backslashes on both sides of the name stop "SAMPLE101" from matching a folder
            ' whose name only begins with it.
            If ExamLabel(i).Tag IsNot Nothing AndAlso ExamLabel(i).Tag.ToString.Contains("\Data\" & examName & "\") Then Return i
        Next
        Return 0
    End Function

    ''' <summary>
    ''' A copy of the sample exam under its own name with a product ID that is no sample edition,
    ''' so the code keeps it locked.
    ''' </summary>
    Private Sub AddLockedExam()
        Dim src As String = Path.Combine(dataFolder, "Data", "SAMPLE101")
        Dim dest As String = Path.Combine(dataFolder, "Data", "LOCK101")
        Directory.CreateDirectory(dest)
        File.Copy(Path.Combine(src, "SAMPLE101.qzr"), Path.Combine(dest, "LOCK101.qzr"))
        ' The connection string's Data Source points at the copy, so only LOCK101.qzr gets the new
        ' product ID and description; the sample keeps "S9-101".
        DaltaTia.QueryFunctionString("UPDATE Qe_Exam SET Qe_ProductId='L9-101', Qe_Exam_Desc='Locked Exam'", clsresources.GetStringResource("AldaLin.StringsVariablesAndMessageBoxes", "APP_CONNECTION_STRING").Replace("Data Source=", "Data Source=" & dest & "\LOCK101.qzr"), "NonQuery")
    End Sub

    <Fact>
    Public Sub AddUser_WithAndWithoutPassword_StoresThemAndOpensTheExamList()
        OpenUsers()
        ' With no users yet, the first user row is hidden.
        Assert.False(users.lblUser_1.Visible)
        ' Creating the first user, with no password, logs them in and shows the exam list without
        ' any message box.
        Assert.Empty(Dialogs.Answer(Sub() AddUser("ann")))
        Assert.True(users.pnlExam.Visible)
        Assert.Empty(Dialogs.Answer(Sub() AddUser("bob", "pw1")))
        ' Rows joins values with "|", so ann's empty password gives "ann||0", while bob's checked
        ' box is stored as 1.
        Assert.Equal(New List(Of String) From {"ann||0", "bob|pw1|1"}, Rows("SELECT User_Name, User_Password, User_RequirePassword FROM User_RegData ORDER BY User_ID"))
        ' Rows read "First Last - username"; bob, the second user, is on row 2.
        Assert.Equal("Ann Lee - bob", users.lblUser_2.Text)
    End Sub

    <Fact>
    Public Sub AddUser_EmptyFieldOrTakenNameOrUnmatchedPassword_IsRefused()
        OpenUsers()
        Dialogs.Answer(Sub() AddUser("ann"))
        ' Each refusal shows exactly one message box and stores nothing.
        Assert.Equal(New List(Of String) From {"Must enter Username"}, Dialogs.Answer(Sub() AddUser("")))
        Assert.Equal(New List(Of String) From {"That username is already taken."}, Dialogs.Answer(Sub() AddUser("ann")))
        ' The refused add leaves the password box empty, so a confirmation of "pw2" no longer
        ' matches it.
        users.txtConfirmPassword.Text = "pw2"
        Assert.Equal(New List(Of String) From {"Passwords do not match"}, Dialogs.Answer(Sub() users.btnCreateUser.PerformClick()))
        ' Only the first, accepted user was stored.
        Assert.Equal("1", Sql("SELECT COUNT(*) FROM User_RegData"))
    End Sub

    <Fact>
    Public Sub LogIn_AsksAndChecksThePassword_ThenListsEachExamWithItsLock()
        ' Added before the form opens, so the exam list it reads includes LOCK101.
        AddLockedExam()
        Sql("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password,User_RequirePassword) VALUES('Bob','Ray','bob','pw1',1)")
        OpenUsers()
        ' A wrong password gives one message and leaves the exam list closed.
        Assert.Equal(New List(Of String) From {"Incorrect password"}, TypingPassword("nope", Sub() Click(users.lblUser_1)))
        Assert.False(users.pnlExam.Visible)
        ' With no user chosen the exam tab does nothing and stays usable.
        Click(users.btnUser)
        Click(users.btnExam)
        Assert.False(users.pnlExam.Visible)
        Assert.True(users.btnExam.Enabled)
        ' The row's next button goes through the same password prompt; the right password logs in
        ' user 1.
        Assert.Empty(TypingPassword("pw1", Sub() users.btnUserNext1.PerformClick()))
        Assert.True(users.pnlExam.Visible)
        Assert.Equal(1, DaltaTia.intCurrentUserID)
        Dim exams As List(Of String) = ExamsShown()
        ' The two installed exams plus LOCK101; both installed ones show as unlocked.
        Assert.Equal(3, exams.Count)
        Assert.Contains("Locked Exam|Locked", exams)
        Assert.Equal(2, exams.Where(Function(x) x.EndsWith("|Unlocked")).Count)
    End Sub

    <Fact>
    Public Sub EditUser_SavesTheChangedFields()
        Sql("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password) VALUES('Ann','Lee','ann','')")
        OpenUsers()
        ' The row's edit button fills the add-user panel with that user's stored fields.
        Dialogs.Answer(Sub() users.btnUserEdit1.PerformClick())
        Assert.True(users.pnlAddUsers.Visible)
        Assert.Equal("ann", users.txtUserName.Text)
        users.txtLastName.Text = "Moss"
        ' ann was stored without a required password, so one click checks the box.
        Click(users.chkReqPass)
        users.txtPassword.Text = "pw2"
        users.txtConfirmPassword.Text = "pw2"
        Assert.Empty(Dialogs.Answer(Sub() users.btnCreateUser.PerformClick()))
        ' The save updates ann's row in place; there is still one row, now with the new last name,
        ' password and flag.
        Assert.Equal(New List(Of String) From {"ann|Ann|Moss|pw2|1"}, Rows("SELECT User_Name, User_FirstName, User_LastName, User_Password, User_RequirePassword FROM User_RegData"))
        Assert.Equal("Ann Moss - ann", users.lblUser_1.Text)
    End Sub

    <Fact>
    Public Sub DeleteUser_WhenConfirmed_RemovesTheUserAndTheirRows()
        Sql("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password) VALUES('Ann','Lee','ann','')")
        Sql("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password) VALUES('Bob','Ray','bob','')")
        ' A history row for user 1, so the test can show that deleting the user also removes it.
        Sql("INSERT INTO Pretest_History(User_ID,ProductID,CatCode,CatScore,TotalScore) VALUES(1,'S9-101',1,50,50)")
        OpenUsers()
        ' Answering "No" to the confirmation leaves both users in place.
        Assert.Equal(New List(Of String) From {"Are you sure you want to delete this user? All prior history will be removed."}, Dialogs.Answer(Sub() users.btnUserDel1.PerformClick(), "No"))
        Assert.Equal("2", Sql("SELECT COUNT(*) FROM User_RegData"))
        Dialogs.Answer(Sub() users.btnUserDel1.PerformClick(), "Yes")
        Assert.Equal(New List(Of String) From {"bob"}, Rows("SELECT User_Name FROM User_RegData"))
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM Pretest_History"))
        ' The list reloads after deletion, so bob moves up to row 1 and row 2 empties.
        Assert.Equal("Bob Ray - bob", users.lblUser_1.Text)
        Assert.False(users.lblUser_2.Visible)
    End Sub

    <Fact>
    Public Sub Paging_MovesThroughUsersAndExams()
        ' Ten users at eight rows a page gives 2 pages; page 2 shows u9 and u10 in rows 1 and 2,
        ' and row 3 is hidden.
        For i As Integer = 1 To 10
            Sql("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password) VALUES('U','" & i & "','u" & i & "','')")
        Next
        ' Eight copies plus the two installed exams make 10 exams: 8 on page 1 and 2 on page 2.
        For i As Integer = 1 To 8
            Dim dest As String = Path.Combine(dataFolder, "Data", "COPY" & i)
            Directory.CreateDirectory(dest)
            File.Copy(Path.Combine(dataFolder, "Data", "SAMPLE101", "SAMPLE101.qzr"), Path.Combine(dest, "COPY" & i & ".qzr"))
        Next
        OpenUsers()
        Assert.Equal("2", users.lblUserPageTotal.Text)
        Assert.Equal("U 8 - u8", users.lblUser_8.Text)
        users.btnNextUserPage.PerformClick()
        Assert.Equal("2", users.lblUserPage.Text)
        Assert.Equal("U 9 - u9", users.lblUser_1.Text)
        Assert.False(users.lblUser_3.Visible)
        users.btnPrevUserPage.PerformClick()
        Assert.Equal("U 1 - u1", users.lblUser_1.Text)
        users.btnLastUserPage.PerformClick()
        Assert.Equal("U 10 - u10", users.lblUser_2.Text)
        users.btnFirstUserPage.PerformClick()
        Assert.Equal("1", users.lblUserPage.Text)

        ' u1 has no password, so one click logs in and shows the exam list.
        Click(users.lblUser_1)
        Assert.Equal("2", users.lblExamPageTotal.Text)
        Assert.Equal(8, ExamsShown().Count)
        users.btnNextExamPage.PerformClick()
        Assert.Equal(2, ExamsShown().Count)
        users.btnPrevExamPage.PerformClick()
        Assert.Equal(8, ExamsShown().Count)
        users.btnLastExamPage.PerformClick()
        Assert.Equal(2, ExamsShown().Count)
        users.btnFirstExamPage.PerformClick()
        Assert.Equal(8, ExamsShown().Count)
    End Sub

    <Fact>
    Public Sub LaunchUnlockedExam_OpensFrmMainWithTheExamsGlobalsAndTheSampleNotice()
        Sql("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password) VALUES('Ann','Lee','ann','')")
        OpenUsers()
        Click(users.lblUser_1)
        ' The launch button is looked up through ExamSlot, because the test does not rely on the
        ' order of the exam rows.
        Dim launch As Button = CType(users.pnlExam.Controls.Find("btnExamLaunch" & ExamSlot("SAMPLE101"), True)(0), Button)
        Dialogs.Answer(Sub() launch.PerformClick())
        Assert.Equal("SAMPLE101", DaltaTia.APP_EXAM_NAME)
        ' The program joins paths with backslashes, so the expected path turns the temp folder's
        ' forward slashes into backslashes too.
        Assert.Equal(dataFolder.Replace("/", "\") & "\Data\SAMPLE101\SAMPLE101.qzr", DaltaTia.APP_EXAM_PATH)
        Assert.Contains("Data Source=" & DaltaTia.APP_EXAM_PATH, DaltaTia.APP_CONNECTION_STRING)
        ' The product ID is read from the exam's own Qe_Exam table.
        Assert.Equal("S9-101", DaltaTia.APP_PRODUCT_ID)
        Assert.Equal("", DaltaTia.APP_CCNA_CONNECTION_STRING)
        ' Launching an exam disposes frmUsers.
        Assert.True(users.IsDisposed)
        ' frmMain loads without an error and stays, with the sample-edition notice over it.
        Assert.Empty(uiErrors)
        Dim open As List(Of String) = Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name).ToList()
        Assert.Contains("frmMain", open)
        Assert.Contains("frmSE", open)
    End Sub

    <Fact>
    Public Sub ActivateLockedExam_KeyIsRefusedAndTheExamStaysLocked()
        AddLockedExam()
        Sql("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password) VALUES('Ann','Lee','ann','')")
        OpenUsers()
        Click(users.lblUser_1)
        ' Clicking a locked exam opens the activation panel instead of launching the exam.
        Click(ExamLabel(ExamSlot("LOCK101")))
        Assert.True(users.pnlActivation.Visible)
        users.txtLic1.Text = "AB12"
        ' A key too short for a single box is refused with a message.
        Assert.Equal(New List(Of String) From {"You have entered an invalid key."}, Dialogs.Answer(Sub() users.btnActivate.PerformClick()))
        ' A whole key pasted into the first box fills the four boxes; this one fails the code's own
        ' format check, as a key the licence server refuses does, and is refused the same way.
        users.txtLic1.Text = "1111-2222-3333-4444"
        Assert.Equal({"1111", "2222", "3333", "4444"}, {users.txtLic1.Text, users.txtLic2.Text, users.txtLic3.Text, users.txtLic4.Text})
        ' This refusal shows the used-key panel instead of a message box, clears the boxes, writes
        ' no licence row and opens no frmMain.
        Assert.Empty(Dialogs.Answer(Sub() users.btnActivate.PerformClick()))
        Assert.True(users.pnlUsedKey.Visible)
        Assert.Equal("", users.txtLic1.Text)
        Assert.Equal("0", Sql("SELECT COUNT(*) FROM User_Licensing"))
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.GetType().Name = "frmMain")
        ' Cancel closes the activation panel, and the exam still lists as locked.
        users.btnCancel.PerformClick()
        Assert.False(users.pnlActivation.Visible)
        Assert.Contains("Locked Exam|Locked", ExamsShown())
    End Sub

    <Fact>
    Public Sub NewerEngineOnTheServer_OpensFrmEngineUpdate()
        ' The reply depends on the product ID in the URL, so only the engine's check announces an
        ' update.
        OpenUsers(Function(url) If(url.Contains("productid=03-999_10"), UpdatesAvailable & " engine 10.9", NoUpdates))
        Assert.Contains("frmEngineUpdate", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name))
        ' The recorded URL shows the engine type and version the program sent with its check.
        Assert.Contains(server.Requests, Function(r) r.Contains("checkversionv10.php?enginetype=CM10A&engineversion=10.8"))
    End Sub

    <Fact>
    Public Sub NewerExamOnTheServer_OpensFrmUpdatesInsteadOfTheExam()
        Sql("INSERT INTO User_RegData(User_FirstName,User_LastName,User_Name,User_Password) VALUES('Ann','Lee','ann','')")
        ' Only the exam's check announces an update, so the engine counts as current and
        ' frmEngineUpdate stays closed.
        OpenUsers(Function(url) If(url.Contains("productid=S9-101_10"), UpdatesAvailable & " S9-101", NoUpdates))
        Assert.DoesNotContain("frmEngineUpdate", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name))
        Click(users.lblUser_1)
        ' With an update waiting, clicking the exam opens frmUpdates instead of frmMain.
        Dialogs.Answer(Sub() Click(ExamLabel(ExamSlot("SAMPLE101"))))
        Dim open As List(Of String) = Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name).ToList()
        Assert.Contains("frmUpdates", open)
        Assert.DoesNotContain("frmMain", open)
    End Sub
End Class
