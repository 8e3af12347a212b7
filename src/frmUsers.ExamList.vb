Option Strict Off
Option Explicit On
Imports System.IO

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

#Region "Form Events"

    ''' <summary>
    ''' Runs once when the form loads, and its order matters. The version fields are set first. The
    ''' exam database file is swapped into place before the connection string points at it. The
    ''' schema and stored product IDs are adjusted before any licensing query runs. Only then are
    ''' the user and exam panels built. A loading form stays on screen the whole time and is closed
    ''' at the end.
    ''' </summary>
    Private Sub frmUsers_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        DaltaTia.dAppVersion = 10.8 'update each time we want to force an update here
        DaltaTia.APP_ENGINE_TYPE = "CM10A" 'used for updating
        DaltaTia.strFormTitle = "MelleVio DaltaTia"

        'code to handle problem where non-CA supporting machines switched to CA
        Dim origScaleSize As Single = 96

        ' Reads the screen DPI through a Graphics object for this form. At the standard 96 in both
        ' directions the DPI link stays hidden, and any other value, such as 120, shows it.
        Dim dpiX, dpiY As Single
        Dim objG As Graphics = Me.CreateGraphics

        dpiX = objG.DpiX
        dpiY = objG.DpiY

        If (dpiX <> origScaleSize) Or (dpiY <> origScaleSize) Then
            Me.lnkDPI.Visible = True
        Else
            Me.lnkDPI.Visible = False
        End If

        ' Show plus Update paints the loading form at once, since the rest of this handler runs on
        ' the UI thread without yielding.
        Dim frmLoad As New frmLoading
        frmLoad.Show()
        frmLoad.Update()

        ' Only a version of exactly 10.2 copies the .qzr database over the .svt file and then
        ' pauses three seconds; with the version set to 10.8 above, this branch is skipped.
        If DaltaTia.dAppVersion = 10.2 Then
            File.Copy(DaltaTia.APP_DATA_PATH & "\EngineFiles\DaltaTia.qzr", DaltaTia.APP_DATA_PATH & "\EngineFiles\DaltaTia.svt", True)
            Application.DoEvents()
            System.Threading.Thread.Sleep(3000)
        End If

        ' For versions above 10.2, a waiting .svt file replaces the .qzr database. The old .qzr is
        ' deleted first because File.Move throws when the target already exists. When there is no
        ' .svt, the current .qzr is left as it is.
        If DaltaTia.dAppVersion > 10.2 Then
            If File.Exists(DaltaTia.APP_DATA_PATH & "\EngineFiles\DaltaTia.svt") Then
                If File.Exists(DaltaTia.APP_DATA_PATH & "\EngineFiles\DaltaTia.qzr") Then
                    File.Delete(DaltaTia.APP_DATA_PATH & "\EngineFiles\DaltaTia.qzr")
                End If
                File.Move(DaltaTia.APP_DATA_PATH & "\EngineFiles\DaltaTia.svt", DaltaTia.APP_DATA_PATH & "\EngineFiles\DaltaTia.qzr")
            End If
        End If

        ' Jet OLE DB connection string for the .qzr database under EngineFiles. Every later query
        ' on the user, licensing and exam list tables uses it, so it has to be built after the
        ' file swap above.
        DaltaTia.APP_DALTATIA_STRING = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DaltaTia.APP_DATA_PATH & "\EngineFiles\DaltaTia.qzr;User ID =Admin;Jet OLEDB:Database Password=<DB_PASSWORD>;"

        ' Runs before any query keyed on ProductID, so the stored licence rows already carry
        ' trimmed IDs when they are compared.
        FixProductID()

        Dim dr As IDataReader
        ' FieldCount comes from the result's columns, so the check works even when the table has
        ' no rows. Fewer than four columns means the ProductID column is missing, and it is added.
        ' The reader is closed in both branches, and before the ALTER in the first.
        dr = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, "SELECT * FROM tblCCNA_Selection")
        dr.Read()
        If dr.FieldCount < 4 Then
            'need to alter the table now
            dr.Close()
            DaltaTia.QueryFunctionString("ALTER TABLE tblCCNA_Selection ADD ProductID VARCHAR(50)", DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        Else
            dr.Close()
        End If

        ' Needs the network. See CheckEngineVersion for how a found update leads to the whole
        ' application ending when this form closes.
        CheckEngineVersion()

        SkinEngine1.SkinFile = DaltaTia.APP_DATA_PATH & "\EngineFiles\Silver.ssk"
        Me.Text = DaltaTia.strFormTitle

        pnlUsedKey.Visible = False

        'set up user tables, retrieve system data
        UsersBuild()
        ' UsersBuild fills the user slots that CheckForUser then inspects, so these calls must
        ' keep this order.
        GetSystemData()
        CheckForUser()

        frmLoad.Close()

    End Sub

    'Do this so that we DONT have to resize all of our forms.
    'if anyone changes their screen to 125/120 we simply say, not compatible.
    Private Sub lnkDPI_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDPI.LinkClicked
        System.Diagnostics.Process.Start("http://www.mellevio.example/customer/supportdpi.php")
        Application.Exit()
    End Sub

#End Region

#Region "Path Declarations and My Functions"

    ''' <summary>
    ''' Removes the last character from each stored ProductID that does not end in a digit, so
    ''' "ABC12X" becomes "ABC12" while "ABC123" is untouched. Each UPDATE targets every row holding
    ''' the old value, so duplicate IDs are changed together.
    ''' </summary>
    Public Sub FixProductID()

        'loop through all the records to see if ProductID ends with a number
        Dim dr As IDataReader
        dr = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, "SELECT ProductID FROM User_Licensing")
        While dr.Read()

            Dim strProductID As String
            strProductID = CType(dr("ProductID"), String)
            Dim strLast As String
            ' Only the last character is tested, through this class's own IsNumeric below.
            strLast = Microsoft.VisualBasic.Right(strProductID, 1)
            If IsNumeric(strLast) Then
                'ignore this one
            Else
                Dim strNewProductID As String
                strNewProductID = Mid(strProductID, 1, strProductID.Length - 1)
                DaltaTia.QueryFunctionString("UPDATE User_Licensing SET ProductID= '" & strNewProductID.Replace("'", "''") & "' WHERE ProductID = '" & strProductID.Replace("'", "''") & "'", DaltaTia.APP_DALTATIA_STRING, "NonQuery")
            End If

        End While
        dr.Close()

    End Sub

    ''' <summary>
    ''' Looks for an engine update only when the update server answers. When CheckForEngineUpdate
    ''' reports one, bClosedFromSelection is cleared, so closing this form ends the application
    ''' through frmUsers_FormClosing.
    ''' </summary>
    Public Sub CheckEngineVersion()
        If IsConnectionAvailable() Then
            If CheckForEngineUpdate(False) = True Then
                'force this form to close after update is finished
                bClosedFromSelection = False
            End If
        End If
    End Sub

    'new function to check whether the user has closed the application
    'from the selection screen or the X button in the top corner of the window.
    'Application.Exit closes this form again, so a close that Exit itself makes does not call it anew.
    Private Sub frmUsers_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' When bClosedFromSelection is True, as OpenExam sets it before showing the main form,
        ' closing this form leaves the application running; otherwise the whole application exits.
        If bClosedFromSelection = False AndAlso e.CloseReason <> CloseReason.ApplicationExitCall Then
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Reports whether the update server answers a plain web request. Any response counts as True.
    ''' Any exception returns False, including a timeout, a name lookup failure, or an error status
    ''' that GetResponse throws as a WebException. Each call is a blocking round trip on the UI
    ''' thread, and OpenExam and btnActivate call it several times.
    ''' </summary>
    Public Function IsConnectionAvailable() As Boolean

        Dim objUrl As New System.Uri("http://update.mellevio.example/")

        ' Lets pending paint messages run before the request blocks.
        Application.DoEvents()

        Dim objWebReq As System.Net.WebRequest = System.Net.WebRequest.Create(objUrl)
        Dim objResp As System.Net.WebResponse

        Try
            objResp = objWebReq.GetResponse
            objResp.Close()
            objWebReq = Nothing
            Return True

        Catch ex As Exception
            objWebReq = Nothing
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the first six characters of APP_PRODUCT_ID, or the first five when it is shorter
    ''' than six: "ABC1234" gives "ABC123" and "ABCDE" stays "ABCDE". With no As clause it returns
    ''' Object, so callers wrap it in CStr. ExamSetUp trims ExamList product IDs the same way, so
    ''' licence rows and exam rows compare on the same prefix.
    ''' </summary>
    Public Function ProductIDFix()
        If DaltaTia.APP_PRODUCT_ID.Length < 6 Then
            Return DaltaTia.APP_PRODUCT_ID.Substring(0, 5)
        Else
            Return DaltaTia.APP_PRODUCT_ID.Substring(0, 6)
        End If
    End Function

#End Region

#Region "Populate UI"

    ''' <summary>
    ''' Opens the exam whose database file is strPath. It clears the user's saved selections and
    ''' derives the exam name and folders from the path into the shared DaltaTia fields. It then
    ''' reads the exam metadata and rechecks an offline activation. It may hand off to an update;
    ''' otherwise it shows the main form and closes this one.
    ''' </summary>
    Private Sub OpenExam(ByVal strPath As String)

        Dim frmLoad As New frmLoading
        frmLoad.Show()
        frmLoad.Update()

        ' Delete all data for the current user except History table data
        DaltaTia.QueryFunctionString("DELETE * FROM User_Selection_Pretest WHERE User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        DaltaTia.QueryFunctionString("DELETE * FROM User_Selection_Adaptive WHERE User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")
        DaltaTia.QueryFunctionString("DELETE * FROM User_Selection_Simulated WHERE User_ID=" & DaltaTia.intCurrentUserID, DaltaTia.APP_DALTATIA_STRING, "NonQuery")

        Application.DoEvents()

        Dim strTempPath, strPointer As String

        ' The exam name is the folder right after "\Data\". For "C:\App\Data\EXAM1\exam.qzr",
        ' InStr finds "\Data\" at 7, so Mid starts at 13 and yields "EXAM1\exam.qzr". The length
        ' argument only has to be long enough. The text before the next backslash then gives
        ' "EXAM1".
        strTempPath = Mid(strPath, InStr(strPath, "\Data\") + 6, InStrRev(strPath, "\"))
        strPointer = Mid(strTempPath, 1, InStr(strTempPath, "\") - 1)
        DaltaTia.APP_EXAM_NAME = strPointer
        DaltaTia.APP_EXAM_PATH = strPath

        ' Three exam names get an extra Jet connection string for a labs database inside their own
        ' folder. Every other exam gets an empty string.
        If UCase(DaltaTia.APP_EXAM_NAME) = "CCNA802" Or UCase(DaltaTia.APP_EXAM_NAME) = "CCNA816" Or UCase(DaltaTia.APP_EXAM_NAME) = "CCNA822" Then
            DaltaTia.APP_CCNA_CONNECTION_STRING = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DaltaTia.APP_DATA_PATH & "\Data\" & DaltaTia.APP_EXAM_NAME & "\ccna_802_labs.qcs;User ID =Admin;Jet OLEDB:Database Password=<DB_PASSWORD>;"
        Else
            DaltaTia.APP_CCNA_CONNECTION_STRING = ""
        End If


        ' Length - (Length - LastIndexOf("\")) is simply the index of the last backslash, so this
        ' keeps the folder of the exam file. For example, "C:\App\Data\EXAM1\exam.qzr" gives
        ' "C:\App\Data\EXAM1\Images\", and the Scenario path is built the same way.
        DaltaTia.APP_EXAM_IMAGE_PATH = DaltaTia.APP_EXAM_PATH.Substring(0, DaltaTia.APP_EXAM_PATH.Length - (DaltaTia.APP_EXAM_PATH.Length - DaltaTia.APP_EXAM_PATH.LastIndexOf("\"))) & "\Images\"
        DaltaTia.APP_EXAM_SCENARIO_PATH = DaltaTia.APP_EXAM_PATH.Substring(0, DaltaTia.APP_EXAM_PATH.Length - (DaltaTia.APP_EXAM_PATH.Length - DaltaTia.APP_EXAM_PATH.LastIndexOf("\"))) & "\Scenario\"

        ' The resource connection string gets its data source by inserting the exam path right
        ' after "Data Source=".
        DaltaTia.APP_CONNECTION_STRING = clsresources.GetStringResource("AldaLin.StringsVariablesAndMessageBoxes", "APP_CONNECTION_STRING").Replace("Data Source=", "Data Source=" & DaltaTia.APP_EXAM_PATH).Trim()

        DaltaTia.APP_EXAM_DESCRIPTION = DaltaTia.QueryFunctionString("SELECT Qe_Exam_Desc FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar")
        ' APP_PRODUCT_ID is overwritten here from the exam database, replacing the value a launch
        ' handler took from the label tag; the licence queries below trim it through ProductIDFix.
        DaltaTia.APP_PRODUCT_ID = DaltaTia.QueryFunctionString("SELECT Qe_ProductId FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar")
        DaltaTia.APP_PRODUCT_VERSION = DaltaTia.QueryFunctionString("SELECT Qe_Version_no FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar")

        ' A match on the first user slot's tag skips the licence recheck below.
        If lblUser_1.Tag = "<DB_PASSWORD>" Then
            'bypass licenses if a supermasternote user
        Else
            ' Status 2 is what btnActivate stores when a key is entered while offline. Once
            ' online, the stored key is checked again. A pass raises the row to status 1 and
            ' rebuilds the exam list. A failure ends the open, and shows the used-key panel when
            ' CheckLicense has set bUsedKey.
            If IsConnectionAvailable() And DaltaTia.QueryFunctionInt32("SELECT Status FROM User_Licensing WHERE User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & CStr(ProductIDFix()).Replace("'", "''") & "'", DaltaTia.APP_DALTATIA_STRING, "Scalar") = 2 Then
                'used to be 3 for 3 day lock-out
                'now i need this to reset to 1
                'make it 2, some freeloaders set the Status = 2 from the .csv file. change 2 to days instead of 3, means they have already provided their licensing info.
                Dim vLic As String = DaltaTia.QueryFunctionString("SELECT LicenseKey FROM User_Licensing WHERE User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & CStr(ProductIDFix()).Replace("'", "''") & "'", DaltaTia.APP_DALTATIA_STRING, "Scalar")
                If CheckLicense(vLic) Then
                    pnlActivation.Visible = False
                    DaltaTia.QueryFunctionString("UPDATE User_Licensing SET Status = 1 WHERE User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & CStr(ProductIDFix()).Replace("'", "''") & "'", DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    ExamSetUp()
                Else
                    If DaltaTia.bUsedKey = True Then
                        frmLoad.Close()
                        pnlActivation.Visible = True
                        pnlUsedKey.Visible = True
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' And binds tighter than Or, so this reads as (online and status 1) or a product ID
        ' starting with "S"; only when that holds is CheckForUpdate tried. VB's And and Or do not
        ' short-circuit, so the licensing query runs even when offline. When an update is found,
        ' this form closes with bClosedFromSelection True and no exam opens.
        If ((IsConnectionAvailable() And DaltaTia.QueryFunctionInt32("SELECT Status FROM User_Licensing WHERE User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & CStr(ProductIDFix()).Replace("'", "''") & "'", DaltaTia.APP_DALTATIA_STRING, "Scalar") = 1) Or DaltaTia.QueryFunctionString("SELECT Qe_ProductId FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar").ToString.Substring(0, 1) = "S") AndAlso CheckForUpdate(False) = True Then ' Demo version don't have Qe_Version_no field in Qe_Exam table so it will blank and not equal to version of app in exe file hence it will go for dowenload

            bClosedFromSelection = True
            frmLoad.Close()
            Me.Close()
            Exit Sub
        End If

        'return this to false after leaving an exam to reset the test environment
        DaltaTia.bGradePretest = False

        ' Product IDs beginning with "S" also get frmSE shown on top of the main form.
        Dim frmMain As New frmMain
        frmMain.Show()

        If DaltaTia.QueryFunctionString("SELECT Qe_ProductId FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar").ToString.Substring(0, 1) = "S" Then
            Dim frmSE As New frmSE
            frmSE.Show()
            frmSE.BringToFront()
        End If

        ' Set before Me.Close, so frmUsers_FormClosing leaves the application running for the
        ' forms just shown.
        bClosedFromSelection = True
        frmLoad.Close()
        Me.Close()

    End Sub

    Private Sub CheckForUser()
        ' An empty first user label means no users are listed. All eight user slots are hidden and
        ' the balloon timer starts. Its tick stops the timer and points at the Add User button for
        ' ten seconds.
        If Me.lblUser_1.Text.Length = 0 Then
            ' FORCE USERS
            HideUserIcons(1)
            HideUserIcons(2)
            HideUserIcons(3)
            HideUserIcons(4)
            HideUserIcons(5)
            HideUserIcons(6)
            HideUserIcons(7)
            HideUserIcons(8)
            tmrBalloonUser.Start()
        End If
    End Sub

    Public Sub GetSystemData()
        clsDetectOS.DetectOS()
        clsDetectResolution.DetectResolution()
        clsDetectMDAC.DetectMDAC()
    End Sub

    ''' <summary>
    ''' Resets both page counters to 1, sizes the form, and stacks the users and exam panels at the
    ''' same spot. It then fills both lists, the exam list table before the user list, and leaves
    ''' the users panel as the visible one.
    ''' </summary>
    Friend Sub UsersBuild()

        ' this is a VERY simple approach; trust me, I'm an engineer. ;)
        Dim intWidth As Integer = 692
        Dim intHeight As Integer = 332

        Me.lblUserPage.Text = "1"
        Me.lblExamPage.Text = "1"

        Me.Width = intWidth
        Me.Height = intHeight
        Me.pnlUsers.Top = 14
        Me.pnlUsers.Left = 159

        'add exam list table build
        Me.pnlExam.Top = 14
        Me.pnlExam.Left = 159

        PopulateExamListTable()

        PopulateUserList()

        Me.pnlExam.Visible = False
        Me.pnlAddUsers.Visible = False

        Me.pnlUsers.Visible = True

    End Sub

    ''' <summary>
    ''' Rebuilds the ExamList table from disk. The table is emptied first. Each subfolder of Data
    ''' that holds a .qzr file then adds one row: the folder name, the description and product ID
    ''' read from that file's Qe_Exam table, and the file path. ExamSetUp later reads this table to
    ''' fill the exam slots.
    ''' </summary>
    Public Sub PopulateExamListTable()

        Dim blnQZRDetected As Boolean
        Dim intRootCount As Short
        Dim strRootDir, strExamProductId As String
        Dim oRootDirectory As DirectoryInfo
        Dim drExam As IDataReader
        Dim osubDirectoryList As DirectoryInfo
        Dim strExamDesc As String

        strRootDir = ""
        strExamDesc = ""
        strExamProductId = ""

        blnQZRDetected = False

        'this query statement is needed to destroy the examlist table.
        DaltaTia.QueryFunctionString("DELETE * FROM ExamList", DaltaTia.APP_DALTATIA_STRING, "NonQuery")

        If Directory.Exists(DaltaTia.APP_DATA_PATH & "\Data\") Then
            oRootDirectory = New DirectoryInfo(DaltaTia.APP_DATA_PATH & "\Data\")
            intRootCount = oRootDirectory.GetDirectories.Length

            ' Show number of pages to navigate through
            Me.lblExamPageTotal.Text = DaltaTia.RoundDecUp(intRootCount / 8)

            For Each osubDirectoryList In oRootDirectory.GetDirectories
                Application.DoEvents()
                blnQZRDetected = False
                ' Only the first .qzr file in a folder is used. After Exit For, strFiles still
                ' refers to that file, which the path assignment below relies on.
                For Each strFiles In osubDirectoryList.GetFiles()
                    If strFiles.Extension.ToUpper = ".QZR" Then
                        blnQZRDetected = True
                        Exit For
                    End If
                Next

                If blnQZRDetected = True Then
                    strRootDir = strFiles.FullName.Replace("/", "\")

                    ' This overwrites the shared APP_CONNECTION_STRING once per folder; OpenExam
                    ' sets it again for the chosen exam.
                    DaltaTia.APP_CONNECTION_STRING = clsresources.GetStringResource("AldaLin.StringsVariablesAndMessageBoxes", "APP_CONNECTION_STRING").Replace("Data Source=", "Data Source=" & strRootDir)
                    drExam = DaltaTia.GetReader(DaltaTia.APP_CONNECTION_STRING, "SELECT Qe_Exam_Desc, Qe_ProductId FROM Qe_Exam")
                    If drExam.Read Then
                        strExamDesc = CType(drExam("Qe_Exam_Desc"), String)
                        strExamProductId = CType(drExam("Qe_ProductId"), String)
                    End If
                    drExam.Close()

                    ' A folder named RECYCLER is read like the others but gets no row.
                    If Not osubDirectoryList.Name = "RECYCLER" Then
                        DaltaTia.QueryFunctionString("INSERT INTO ExamList (ExamName,ExamDesc, ProductId, ExamPath) VALUES('" & osubDirectoryList.Name.Replace("'", "''") & "','" & strExamDesc.Replace("'", "''") & "','" & strExamProductId.Replace("'", "''") & "','" & strRootDir.Replace("'", "''") & "')", DaltaTia.APP_DALTATIA_STRING, "NonQuery")
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Accepts a key in the form XXXX-XXXX-XXXX-XXXX only when three things hold: four local check
    ''' characters match, the digit positions pass CheckNumeric, and the licence server's reply is
    ''' anything but "0". A "0" reply, or a failed local check, shows the used-key panel and sets
    ''' bUsedKey. Any exception returns False without setting bUsedKey; examples are a key under 19
    ''' characters, or a non-digit where Convert.ToInt16 expects a digit.
    ''' </summary>
    Private Function CheckLicense(ByVal strKy As String) As Boolean

        Dim checkboolean As Boolean = False
        Dim intCorrectString As Short = 0

        Try
            ' Each rule compares a letter's character code with 64 plus two digits from the same
            ' group; digits 1 and 2 give 67, so the letter must be "C" in either case, since UCase
            ' is applied. The fourth group checks its first character against the two after it,
            ' unlike the other three.
            If Asc(UCase(strKy.Substring(0, 1))) = 64 + System.Convert.ToInt16(strKy.Substring(1, 1)) + System.Convert.ToInt16(strKy.Substring(2, 1)) Then
                intCorrectString += 1
            End If

            If Asc(UCase(strKy.Substring(8, 1))) = 64 + System.Convert.ToInt16(strKy.Substring(5, 1)) + System.Convert.ToInt16(strKy.Substring(6, 1)) Then
                intCorrectString += 1
            End If

            If Asc(UCase(strKy.Substring(13, 1))) = 64 + System.Convert.ToInt16(strKy.Substring(10, 1)) + System.Convert.ToInt16(strKy.Substring(11, 1)) Then
                intCorrectString += 1
            End If

            If Asc(UCase(strKy.Substring(15, 1))) = 64 + System.Convert.ToInt16(strKy.Substring(16, 1)) + System.Convert.ToInt16(strKy.Substring(17, 1)) Then
                intCorrectString += 1
            End If

            ' A failed digit check voids all four matches, so the server is not asked.
            If CheckNumeric(strKy) = False Then
                intCorrectString = 0
            End If

            Dim strCheck As String

            If intCorrectString = 4 Then
                ' The key goes into the query string through HTTPGet.Send as it stands, without
                ' encoding; the reply text is compared with "0" below.
                strCheck = CType(HTTPGet.Send("http://update.mellevio.example/cm_license.php?key=" & strKy & "&product=CM", "", HTTPGet.HTTPMethod.HTTP_GET, ""), String)

            Else
                strCheck = "0" 'no license found in csv file
            End If

            ' Also reached when the local checks fail, since strCheck is then "0".
            If strCheck = "0" Then ' No license found. Key wasn't entered, doesn't match or has already been used
                pnlUsedKey.Visible = True
                DaltaTia.bUsedKey = True
                Return False
            Else
                If intCorrectString = 4 Then
                    checkboolean = True
                Else
                    checkboolean = False
                End If
            End If
            Return checkboolean

        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Requires a digit at twelve positions of a 19-character key: the eight used as addends in
    ''' CheckLicense, plus the last character of each group (3, 7, 12 and 18). A shorter key makes
    ''' Substring throw, which CheckLicense catches.
    ''' </summary>
    Public Function CheckNumeric(ByVal strKy As String) As Boolean
        If Not IsNumeric(strKy.Substring(3, 1)) Or _
        Not IsNumeric(strKy.Substring(7, 1)) Or _
        Not IsNumeric(strKy.Substring(12, 1)) Or _
        Not IsNumeric(strKy.Substring(18, 1)) Or _
        Not IsNumeric(strKy.Substring(1, 1)) Or _
        Not IsNumeric(strKy.Substring(2, 1)) Or _
        Not IsNumeric(strKy.Substring(5, 1)) Or _
        Not IsNumeric(strKy.Substring(6, 1)) Or _
        Not IsNumeric(strKy.Substring(10, 1)) Or _
        Not IsNumeric(strKy.Substring(11, 1)) Or _
        Not IsNumeric(strKy.Substring(16, 1)) Or _
        Not IsNumeric(strKy.Substring(17, 1)) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Shadows VB's IsNumeric inside this class. The loop returns on the first character, so the
    ''' result depends on that character alone; every caller here passes a single character. An
    ''' empty string gives False.
    ''' </summary>
    Private Shared Function IsNumeric(ByVal value As String) As Boolean
        If value = String.Empty Then Return False
        Dim c As Char
        For Each c In value
            If Not Integer.TryParse(c, Nothing) Then
                Return False
            Else
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Fills the eight exam slots for the page in lblExamPage from ExamList, sorted by description.
    ''' Each filled label's Tag holds "path|Unlocked|productID" or "path|Locked|productID". The
    ''' launch handlers split that tag on "|" to either open the exam or show the activation panel.
    ''' Slots past the last row are cleared and hidden.
    ''' </summary>
    Public Sub ExamSetUp()

        Dim blnLicensed As Boolean
        Dim intIconCount, intLoopIcon As Integer
        Dim drExam, drExamLicense As IDataReader
        Dim strExamPath, strSQL, strExamDesc As String, strProductID As String
        strExamPath = ""
        strExamDesc = ""
        strProductID = ""
        intIconCount = 0

        drExam = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, "SELECT ProductID,ExamDesc,ExamPath FROM ExamList ORDER BY ExamDesc")

        Do
            Application.DoEvents()
            intIconCount = intIconCount + 1 ' To next Icon

            ' Paging works by skipping rows, because the outer Loop Until reads one row per pass.
            ' On page 2, passes 1 to 8 consume rows 1 to 8, and pass 9 (8*2-7) fills the slots
            ' from row 9 on. On page 1 the match comes on pass 1, before any read, so rows 1 to 8
            ' fill the slots.
            If intIconCount = ((8 * CInt(lblExamPage.Text)) - 7) Then

                intLoopIcon = 1 ' Loop 8 times
                Do
                    If drExam.Read Then ' Reads record
                        blnLicensed = False ' Set default to not licensed
                        strProductID = CType(drExam("ProductID"), String) ' Populate informations
                        ' Same trimming as ProductIDFix, so "ABC1234" is looked up as "ABC123".
                        If strProductID.Length < 6 Then
                            strProductID = strProductID.Substring(0, 5)
                        Else
                            strProductID = strProductID.Substring(0, 6)
                        End If
                        strExamDesc = CType(drExam("ExamDesc"), String)
                        strExamPath = CType(drExam("ExamPath"), String)

                        strSQL = "SELECT LicenseKey FROM User_Licensing WHERE User_ID=" & DaltaTia.intCurrentUserID & " AND ProductID='" & strProductID.Replace("'", "''") & "'"
                        drExamLicense = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, strSQL)
                        ' An exam counts as licensed when the current user has a licence row for
                        ' the trimmed product ID whose key is 19 characters long; the Status
                        ' column is not consulted here.
                        If drExamLicense.Read AndAlso drExamLicense("LicenseKey").Length = 19 Then ' If exam is licensed add value to list
                            blnLicensed = True
                        End If

                        ' Product IDs starting with "S" are shown unlocked whatever the licence
                        ' lookup found.
                        If UCase(strProductID.Substring(0, 1)) = "S" Then
                            blnLicensed = True
                        End If

                        ShowExamIcons(intLoopIcon)
                        Select Case intLoopIcon ' Populate icon list
                            Case 1
                                ' blnQZRFound is set only here, when a page's first slot is
                                ' filled, and it decides below whether the install prompt replaces
                                ' the list.
                                blnQZRFound = True
                                Me.lblExam_1.Visible = True
                                Me.lblExam_1.Text = strExamDesc
                                If blnLicensed = True Then ' If licensed show exam unlocked
                                    Me.lblExam_1.Tag = strExamPath & "|Unlocked|" & strProductID
                                    ChangeGraphics("button-unlock.png", "btnExamUnlock1")
                                Else
                                    Me.lblExam_1.Tag = strExamPath & "|Locked|" & strProductID
                                    ChangeGraphics("button-lock.png", "btnExamUnlock1")
                                End If
                            Case 2
                                Me.lblExam_2.Visible = True
                                Me.lblExam_2.Text = strExamDesc
                                If blnLicensed = True Then ' If licensed show exam unlocked
                                    Me.lblExam_2.Tag = strExamPath & "|Unlocked|" & strProductID
                                    ChangeGraphics("button-unlock.png", "btnExamUnlock2")
                                Else
                                    Me.lblExam_2.Tag = strExamPath & "|Locked|" & strProductID
                                    ChangeGraphics("button-lock.png", "btnExamUnlock2")
                                End If
                            Case 3
                                Me.lblExam_3.Visible = True
                                Me.lblExam_3.Text = strExamDesc
                                If blnLicensed = True Then ' If licensed show exam unlocked
                                    Me.lblExam_3.Tag = strExamPath & "|Unlocked|" & strProductID
                                    ChangeGraphics("button-unlock.png", "btnExamUnlock3")
                                Else
                                    Me.lblExam_3.Tag = strExamPath & "|Locked|" & strProductID
                                    ChangeGraphics("button-lock.png", "btnExamUnlock3")
                                End If
                            Case 4
                                Me.lblExam_4.Visible = True
                                Me.lblExam_4.Text = strExamDesc
                                If blnLicensed = True Then ' If licensed show exam unlocked
                                    Me.lblExam_4.Tag = strExamPath & "|Unlocked|" & strProductID
                                    ChangeGraphics("button-unlock.png", "btnExamUnlock4")
                                Else
                                    Me.lblExam_4.Tag = strExamPath & "|Locked|" & strProductID
                                    ChangeGraphics("button-lock.png", "btnExamUnlock4")
                                End If
                            Case 5
                                Me.lblExam_5.Visible = True
                                Me.lblExam_5.Text = strExamDesc
                                If blnLicensed = True Then ' If licensed show exam unlocked
                                    Me.lblExam_5.Tag = strExamPath & "|Unlocked|" & strProductID
                                    ChangeGraphics("button-unlock.png", "btnExamUnlock5")
                                Else
                                    Me.lblExam_5.Tag = strExamPath & "|Locked|" & strProductID
                                    ChangeGraphics("button-lock.png", "btnExamUnlock5")
                                End If
                            Case 6
                                Me.lblExam_6.Visible = True
                                Me.lblExam_6.Text = strExamDesc
                                If blnLicensed = True Then ' If licensed show exam unlocked
                                    Me.lblExam_6.Tag = strExamPath & "|Unlocked|" & strProductID
                                    ChangeGraphics("button-unlock.png", "btnExamUnlock6")
                                Else
                                    Me.lblExam_6.Tag = strExamPath & "|Locked|" & strProductID
                                    ChangeGraphics("button-lock.png", "btnExamUnlock6")
                                End If
                            Case 7
                                Me.lblExam_7.Visible = True
                                Me.lblExam_7.Text = strExamDesc
                                If blnLicensed = True Then ' If licensed show exam unlocked
                                    Me.lblExam_7.Tag = strExamPath & "|Unlocked|" & strProductID
                                    ChangeGraphics("button-unlock.png", "btnExamUnlock7")
                                Else
                                    Me.lblExam_7.Tag = strExamPath & "|Locked|" & strProductID
                                    ChangeGraphics("button-lock.png", "btnExamUnlock7")
                                End If
                            Case 8
                                Me.lblExam_8.Visible = True
                                Me.lblExam_8.Text = strExamDesc
                                If blnLicensed = True Then ' If licensed show exam unlocked
                                    Me.lblExam_8.Tag = strExamPath & "|Unlocked|" & strProductID
                                    ChangeGraphics("button-unlock.png", "btnExamUnlock8")
                                Else
                                    Me.lblExam_8.Tag = strExamPath & "|Locked|" & strProductID
                                    ChangeGraphics("button-lock.png", "btnExamUnlock8")
                                End If
                        End Select

                    Else ' No more available so hide
                        ' Once the reader runs out, each remaining slot loses its text and tag, so
                        ' no path from an earlier page stays in a hidden slot.
                        HideExamIcons(intLoopIcon)
                        Select Case intLoopIcon
                            Case 1
                                lblExam_1.Text = ""
                                lblExam_1.Tag = ""
                                lblExam_1.Visible = False
                            Case 2
                                lblExam_2.Text = ""
                                lblExam_2.Tag = ""
                                lblExam_2.Visible = False
                            Case 3
                                lblExam_3.Text = ""
                                lblExam_3.Tag = ""
                                lblExam_3.Visible = False
                            Case 4
                                lblExam_4.Text = ""
                                lblExam_4.Tag = ""
                                lblExam_4.Visible = False
                            Case 5
                                lblExam_5.Text = ""
                                lblExam_5.Tag = ""
                                lblExam_5.Visible = False
                            Case 6
                                lblExam_6.Text = ""
                                lblExam_6.Tag = ""
                                lblExam_6.Visible = False
                            Case 7
                                lblExam_7.Text = ""
                                lblExam_7.Tag = ""
                                lblExam_7.Visible = False
                            Case 8
                                lblExam_8.Text = ""
                                lblExam_8.Tag = ""
                                lblExam_8.Visible = False
                        End Select

                    End If
                    intLoopIcon = intLoopIcon + 1 ' go to next icon
                Loop Until intLoopIcon = 9 ' Only loop 8 times
            End If

            Application.DoEvents()

        Loop Until Not drExam.Read ' Go through data reader
        drExam.Close()

        ' While blnQZRFound is False, the first slot shows a disabled install prompt, and the
        ' navigation and all eight icon sets are hidden.
        If blnQZRFound = False Then
            lblExam_1.Text = "Please Install a DaltaTia Database."
            lblExam_1.Visible = True
            lblExam_1.Enabled = False
            pnlExamNav.Visible = False
            HideExamIcons(1)
            HideExamIcons(2)
            HideExamIcons(3)
            HideExamIcons(4)
            HideExamIcons(5)
            HideExamIcons(6)
            HideExamIcons(7)
            HideExamIcons(8)
        Else
            lblExam_1.Visible = True
            lblExam_1.Enabled = True
            pnlExamNav.Visible = True
        End If

    End Sub

#End Region

End Class
