Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Data.OleDb
Imports System.Security.Cryptography.MD5


Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks for a newer release and lets the user pick a profile or an exam from fixed rows of
    ''' labels and their matching buttons. CheckForUpdate reads the product id and version from the
    ''' exam database, queries a remote version service and opens the updates form when the reply
    ''' lists updates. Each exam label's Tag holds "path|status|productId". The click handlers write
    ''' the product id, and for locked exams the path, into shared DaltaTia fields before opening
    ''' the exam or showing the activation panel. User rows call ValidateUser before SetCurrentUser
    ''' and the switch from the users panel to the exams panel, and every hover handler toggles
    ''' between myFontOver and myFontReg.
    ''' </summary>
    Friend Function CheckForUpdate(ByVal bManualMode As Boolean) As Boolean
        Dim sUpdateStr As String


        ' Both values are read as single scalars from Qe_Exam and stored in shared DaltaTia
        ' fields. The exam click handlers below overwrite APP_PRODUCT_ID, so whatever ran last
        ' determines what is sent here.
        DaltaTia.APP_PRODUCT_ID = DaltaTia.QueryFunctionString("SELECT Qe_ProductId FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar")
        DaltaTia.APP_PRODUCT_VERSION = DaltaTia.QueryFunctionString("SELECT Qe_Version_no FROM Qe_Exam", DaltaTia.APP_CONNECTION_STRING, "Scalar")

        ' The product id gets a literal "_10" suffix and the engine type is trimmed. For example,
        ' engine type " X " and product id "123" become enginetype=X and productid=123_10. No
        ' value is URL-encoded.
        sUpdateStr = "http://update.mellevio.example/checkversionv10.php?enginetype=" & DaltaTia.APP_ENGINE_TYPE.Trim & "&engineversion=" & DaltaTia.dAppVersion & "&productid=" & DaltaTia.APP_PRODUCT_ID & "_10&productversion=" & DaltaTia.APP_PRODUCT_VERSION
        Try
            ' HttpWebRequest.Create returns a WebRequest, and the implicit narrowing to
            ' HttpWebRequest compiles only because Option Strict is Off.
            Dim request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(sUpdateStr)
            ' The nested Using blocks dispose the reader and the response even when ReadToEnd
            ' throws, and the Catch below still runs.
            Using response As System.Net.HttpWebResponse = request.GetResponse
                Using sr As StreamReader = New StreamReader(response.GetResponseStream())
                    ' The whole reply body goes into the shared DaltaTia.Page field, not a local,
                    ' so it outlives this call.
                    DaltaTia.Page = sr.ReadToEnd
                End Using
            End Using
        Catch ex As Exception
            ' Any failure, whether DNS, timeout or an HTTP error status, is silent in automatic
            ' mode and reported only when the user asked for the check.
            If bManualMode = True Then
                MessageBox.Show("Unable to check for updates: " & ex.Message, "MelleVio DaltaTia", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            ' Exit Function inside a Function returns the default value, so a failed request
            ' yields False.
            Exit Function
        End Try


        ' In VB string comparison Nothing equals "", so both tests are the same check. An empty
        ' reply skips both branches, reaches End Function and returns False without any message,
        ' even in manual mode.
        If DaltaTia.Page <> "" AndAlso DaltaTia.Page <> vbNullString Then
            ' The marker phrase must appear verbatim. IndexOf(String) is case-sensitive and
            ' culture-sensitive, so any wording change on the server side means no updates are
            ' detected.
            If DaltaTia.Page.IndexOf("The following updates are available:") <> -1 Then
                ' Show is non-modal, so True is returned at once while the updates form stays
                ' open.
                Dim ufrm As New frmUpdates
                ufrm.Show()
                Return True
            Else
                If bManualMode = True Then
                    MessageBox.Show("There are currently no updates avaiable.", "MelleVio DaltaTia", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Hover highlight for the first exam row: the sender is cast to Label, then turned red and
    ''' given the shared hover font.
    ''' </summary>
    Private Sub lblExam_1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_1.MouseEnter
        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' Restores black text and the regular font. Together with MouseEnter this keeps the label's
    ''' look paired with the pointer being over it.
    ''' </summary>
    Private Sub lblExam_1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_1.MouseLeave
        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' The Tag must hold at least three "|" separated fields: path, lock status and product id. For
    ''' example, "exams\a.dat|Locked|42" stores product id 42, stores path exams\a.dat and shows the
    ''' activation panel.
    ''' </summary>
    Private Sub lblExam_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_1.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_1.Enabled = False
        ' Split on the single "|" character. A Tag with fewer than three parts makes
        ' strExamFields(2) throw IndexOutOfRangeException, and a Nothing Tag throws on ToString.
        strExamFields = lblExam_1.Tag.ToString.Split("|")
        ' The product id is stored before the branch, so it is set for both unlocked and locked
        ' exams.
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        ' Only the exact, case-sensitive text "Unlocked" opens the exam directly. Any other
        ' status, including "unlocked" or an empty field, is treated as locked.
        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            ' A locked exam is not opened here. Its path is parked in DaltaTia.APP_EXAM_PATH and
            ' the activation panel is shown instead.
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_1.Enabled = True
    End Sub


    ''' <summary>
    ''' Same hover highlight as the first exam row, applied to the second.
    ''' </summary>
    Private Sub lblExam_2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_2.MouseEnter
        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' Undoes the second row's hover styling.
    ''' </summary>
    Private Sub lblExam_2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_2.MouseLeave
        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' Second exam row. It uses the same Tag layout and lock rule as the first: product id always
    ''' stored, then open if "Unlocked", otherwise record the path and show activation.
    ''' </summary>
    Private Sub lblExam_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_2.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_2.Enabled = False
        strExamFields = lblExam_2.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_2.Enabled = True
    End Sub

    ''' <summary>
    ''' Third row's leave handler, declared before its enter handler. The order has no effect
    ''' because each one is bound through its own Handles clause.
    ''' </summary>
    Private Sub lblExam_3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_3.MouseLeave
        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' Hover styling for the third exam label.
    ''' </summary>
    Private Sub lblExam_3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_3.MouseEnter
        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' Third exam row, dispatching on its Tag exactly like the first row.
    ''' </summary>
    Private Sub lblExam_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_3.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_3.Enabled = False
        strExamFields = lblExam_3.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_3.Enabled = True
    End Sub

    ''' <summary>
    ''' Hover styling for the fourth exam label.
    ''' </summary>
    Private Sub lblExam_4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_4.MouseEnter
        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' Restores the fourth label's normal look.
    ''' </summary>
    Private Sub lblExam_4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_4.MouseLeave
        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' Fourth exam row. A Tag with fewer than three fields throws here as in every other row.
    ''' </summary>
    Private Sub lblExam_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_4.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_4.Enabled = False
        strExamFields = lblExam_4.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_4.Enabled = True
    End Sub

    ''' <summary>
    ''' Hover styling for the fifth exam label.
    ''' </summary>
    Private Sub lblExam_5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_5.MouseEnter
        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' Restores the fifth label's normal look.
    ''' </summary>
    Private Sub lblExam_5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_5.MouseLeave
        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' Fifth exam row, with the same Tag split and lock check.
    ''' </summary>
    Private Sub lblExam_5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_5.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_5.Enabled = False
        strExamFields = lblExam_5.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_5.Enabled = True
    End Sub

    ''' <summary>
    ''' Hover styling for the sixth exam label.
    ''' </summary>
    Private Sub lblExam_6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_6.MouseEnter
        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' Restores the sixth label's normal look.
    ''' </summary>
    Private Sub lblExam_6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_6.MouseLeave
        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' Sixth exam row, with the same Tag split and lock check.
    ''' </summary>
    Private Sub lblExam_6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_6.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_6.Enabled = False
        strExamFields = lblExam_6.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_6.Enabled = True
    End Sub

    ''' <summary>
    ''' Hover styling for the seventh exam label.
    ''' </summary>
    Private Sub lblExam_7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_7.MouseEnter
        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' Restores the seventh label's normal look.
    ''' </summary>
    Private Sub lblExam_7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_7.MouseLeave
        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' Seventh exam row, with the same Tag split and lock check.
    ''' </summary>
    Private Sub lblExam_7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_7.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_7.Enabled = False
        strExamFields = lblExam_7.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_7.Enabled = True
    End Sub

    ''' <summary>
    ''' Hover styling for the eighth exam label, the last row handled here.
    ''' </summary>
    Private Sub lblExam_8_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_8.MouseEnter
        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' Restores the eighth label's normal look.
    ''' </summary>
    Private Sub lblExam_8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_8.MouseLeave
        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' Eighth exam row. Its Tag must follow the same path|status|productId layout.
    ''' </summary>
    Private Sub lblExam_8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExam_8.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_8.Enabled = False
        strExamFields = lblExam_8.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_8.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns True when the named user may be selected. The name "9999" is refused, a user with an
    ''' empty stored password passes without a prompt, and anyone else must type a password that
    ''' matches the stored one.
    ''' </summary>
    Public Function ValidateUser(ByVal strUserName As String) As Boolean
        Dim strConfirm As String = ""
        Dim lCount As Integer = 0

        ' The literal name "9999" is rejected before any database access, so it can never be
        ' selected.
        If strUserName = "9999" Then Return False

        'Check if the password has something stored
        strConfirm = DaltaTia.QueryFunctionString("SELECT User_Password FROM User_RegData WHERE User_Name='" & Replace(strUserName, "'", "''") & "'", DaltaTia.APP_DALTATIA_STRING, "Scalar")

        'Authenticate
        If strConfirm.Length = 0 Then Return True

        ' Single quotes are doubled in both the name and the typed password, so "O'Neil" becomes
        ' 'O''Neil' inside the SQL literal. InputBox returns "" on Cancel, which cannot match the
        ' non-empty stored password and so counts as wrong.
        lCount = DaltaTia.QueryFunctionInt32("SELECT COUNT(User_Name) FROM User_RegData WHERE User_Name='" & Replace(strUserName, "'", "''") & "' " & "AND User_Password='" & Replace(InputBox("Please enter password", "Validation"), "'", "''") & "'", DaltaTia.APP_DALTATIA_STRING, "Scalar")

        ' Any positive count accepts the password, so several rows with the same name and password
        ' still pass.
        If lCount > 0 Then
            Return True
        Else
            MessageBox.Show("Incorrect password")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Selecting the first user row: the Tag holds the user name. Only after validation succeeds
    ''' does the code set the current user, swap the users panel for the exams panel and switch the
    ''' two tab images.
    ''' </summary>
    Private Sub lblUser_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_1.Click

        If ValidateUser(lblUser_1.Tag.ToString) Then
            SetCurrentUser(lblUser_1.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ' The users tab image is turned off before the exams tab image is turned on, matching
            ' the panel that was just made visible.
            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' Second user row, with the same validate, select and switch sequence.
    ''' </summary>
    Private Sub lblUser_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_2.Click

        If ValidateUser(lblUser_2.Tag.ToString) Then
            SetCurrentUser(lblUser_2.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' Third user row. Nothing changes on screen when validation fails.
    ''' </summary>
    Private Sub lblUser_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_3.Click

        If ValidateUser(lblUser_3.Tag.ToString) Then
            SetCurrentUser(lblUser_3.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' Fourth user row, with the same validate, select and switch sequence.
    ''' </summary>
    Private Sub lblUser_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_4.Click

        If ValidateUser(lblUser_4.Tag.ToString) Then
            SetCurrentUser(lblUser_4.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' Fifth user row, with the same validate, select and switch sequence.
    ''' </summary>
    Private Sub lblUser_5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_5.Click

        If ValidateUser(lblUser_5.Tag.ToString) Then
            SetCurrentUser(lblUser_5.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' Sixth user row, with the same validate, select and switch sequence.
    ''' </summary>
    Private Sub lblUser_6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_6.Click

        If ValidateUser(lblUser_6.Tag.ToString) Then
            SetCurrentUser(lblUser_6.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' Seventh user row, with the same validate, select and switch sequence.
    ''' </summary>
    Private Sub lblUser_7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_7.Click

        If ValidateUser(lblUser_7.Tag.ToString) Then
            SetCurrentUser(lblUser_7.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' Eighth user row, with the same validate, select and switch sequence.
    ''' </summary>
    Private Sub lblUser_8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_8.Click

        If ValidateUser(lblUser_8.Tag.ToString) Then
            SetCurrentUser(lblUser_8.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' Hover styling for the user labels, using the same red text and font pair as the exam rows.
    ''' </summary>
    Private Sub lblUser_1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_1.MouseEnter

        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    Private Sub lblUser_2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_2.MouseEnter

        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    Private Sub lblUser_3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_3.MouseEnter

        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    Private Sub lblUser_4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_4.MouseEnter

        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    Private Sub lblUser_5_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_5.MouseEnter

        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    Private Sub lblUser_6_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_6.MouseEnter

        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    Private Sub lblUser_7_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_7.MouseEnter

        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    Private Sub lblUser_8_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_8.MouseEnter

        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only for controls attached to it with
    ''' AddHandler.
    ''' </summary>
    Private Sub lblUserPagination_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)

        CType(sender, Label).ForeColor = Color.Red
        CType(sender, Label).Font = myFontOver
    End Sub

    ''' <summary>
    ''' Restores the first user label's normal look.
    ''' </summary>
    Private Sub lblUser_1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_1.MouseLeave

        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    Private Sub lblUser_2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_2.MouseLeave

        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    Private Sub lblUser_3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_3.MouseLeave

        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    Private Sub lblUser_4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_4.MouseLeave

        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    Private Sub lblUser_5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_5.MouseLeave

        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    Private Sub lblUser_6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_6.MouseLeave

        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    Private Sub lblUser_7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_7.MouseLeave

        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    Private Sub lblUser_8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUser_8.MouseLeave

        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' Counterpart to the pagination MouseEnter handler. It also runs only for controls attached
    ''' with AddHandler.
    ''' </summary>
    Private Sub lblUserPagination_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        CType(sender, Label).ForeColor = Color.Black
        CType(sender, Label).Font = myFontReg
    End Sub

    ''' <summary>
    ''' Opens a blank add-user panel. The balloon hint anchored to the button is hidden and
    ''' deactivated first so it does not sit over the panel.
    ''' </summary>
    Private Sub btnAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click
        balAddUser.Hide(btnAddUser)
        balAddUser.Active = False
        txtUserName.Text = ""
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtPassword.Text = ""
        txtConfirmPassword.Text = ""
        ' The password boxes start disabled and the password checkbox starts unchecked, so a new
        ' entry begins with no password requirement.
        txtPassword.Enabled = False
        txtConfirmPassword.Enabled = False
        chkReqPass.Checked = False

        pnlAddUsers.Visible = True
        ' BringToFront puts the panel above any sibling controls it overlaps, and focus goes to
        ' the user name box so typing can start at once.
        pnlAddUsers.BringToFront()
        txtUserName.Focus()

    End Sub

    ''' <summary>
    ''' The "next" button beside the first user row. It repeats that label's click logic, including
    ''' the password prompt.
    ''' </summary>
    Private Sub btnUserNext1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNext1.Click
        If ValidateUser(lblUser_1.Tag.ToString) Then
            SetCurrentUser(lblUser_1.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' The "next" button for user row two, driven by lblUser_2's Tag.
    ''' </summary>
    Private Sub btnUserNext2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNext2.Click
        If ValidateUser(lblUser_2.Tag.ToString) Then
            SetCurrentUser(lblUser_2.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' The "next" button for user row three, driven by lblUser_3's Tag.
    ''' </summary>
    Private Sub btnUserNext3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNext3.Click
        If ValidateUser(lblUser_3.Tag.ToString) Then
            SetCurrentUser(lblUser_3.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' The "next" button for user row four, driven by lblUser_4's Tag.
    ''' </summary>
    Private Sub btnUserNext4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNext4.Click
        If ValidateUser(lblUser_4.Tag.ToString) Then
            SetCurrentUser(lblUser_4.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' The "next" button for user row five, driven by lblUser_5's Tag.
    ''' </summary>
    Private Sub btnUserNext5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNext5.Click
        If ValidateUser(lblUser_5.Tag.ToString) Then
            SetCurrentUser(lblUser_5.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' The "next" button for user row six, driven by lblUser_6's Tag.
    ''' </summary>
    Private Sub btnUserNext6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNext6.Click
        If ValidateUser(lblUser_6.Tag.ToString) Then
            SetCurrentUser(lblUser_6.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' The "next" button for user row seven, driven by lblUser_7's Tag.
    ''' </summary>
    Private Sub btnUserNext7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNext7.Click
        If ValidateUser(lblUser_7.Tag.ToString) Then
            SetCurrentUser(lblUser_7.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' The "next" button for user row eight, driven by lblUser_8's Tag.
    ''' </summary>
    Private Sub btnUserNext8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNext8.Click
        If ValidateUser(lblUser_8.Tag.ToString) Then
            SetCurrentUser(lblUser_8.Tag.ToString)
            pnlExam.Visible = True
            pnlUsers.Visible = False

            ChangeGraphics("users-off.png", "btnUser")
            ChangeGraphics("exams-on.png", "btnExam")
        End If
    End Sub

    ''' <summary>
    ''' The launch button for exam row one. It reads lblExam_1's Tag and toggles that label's
    ''' Enabled state, not the button's own, then dispatches the same way the label click does.
    ''' </summary>
    Private Sub btnExamLaunch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamLaunch1.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_1.Enabled = False
        strExamFields = lblExam_1.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_1.Enabled = True
    End Sub

    ''' <summary>
    ''' The launch button for exam row two, using lblExam_2's Tag and the same unlock rule.
    ''' </summary>
    Private Sub btnExamLaunch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamLaunch2.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_2.Enabled = False
        strExamFields = lblExam_2.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_2.Enabled = True
    End Sub

    ''' <summary>
    ''' The launch button for exam row three, using lblExam_3's Tag and the same unlock rule.
    ''' </summary>
    Private Sub btnExamLaunch3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamLaunch3.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_3.Enabled = False
        strExamFields = lblExam_3.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_3.Enabled = True
    End Sub

    ''' <summary>
    ''' The launch button for exam row four, using lblExam_4's Tag and the same unlock rule.
    ''' </summary>
    Private Sub btnExamLaunch4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamLaunch4.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_4.Enabled = False
        strExamFields = lblExam_4.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)

        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_4.Enabled = True
    End Sub

    ''' <summary>
    ''' The launch button for exam row five, the last launch button handled here, using lblExam_5's
    ''' Tag.
    ''' </summary>
    Private Sub btnExamLaunch5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExamLaunch5.Click
        Dim strExamFields() As String = Nothing

        'Supress the click action on the label to avoid double 'clicks
        lblExam_5.Enabled = False
        strExamFields = lblExam_5.Tag.ToString.Split("|")
        DaltaTia.APP_PRODUCT_ID = strExamFields(2)


        ' As in every row, only an exact "Unlocked" status opens the exam. Any other value stores
        ' the path and shows the activation panel.
        If strExamFields(1).ToString() = "Unlocked" Then
            OpenExam(strExamFields(0).ToString)
        Else
            DaltaTia.APP_EXAM_PATH = strExamFields(0)
            pnlActivation.Visible = True
        End If

        'Re-enable the label's click action
        lblExam_5.Enabled = True
    End Sub

End Class
