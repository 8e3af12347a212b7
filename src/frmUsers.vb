' Partial class for a Windows Forms window that declares the controls and construction and
' disposal of a screen for users, exams, an add-user panel and an activation panel. The user and
' exam areas each use numbered row slots with per-row buttons and first, previous, next and last
' paging buttons beside page and total labels. Because every control field is WithEvents, any
' Handles clause bound to it is rewired when the field is assigned. Option Strict Off permits late
' binding and implicit narrowing conversions in this class, while Option Explicit On still
' requires every variable to be declared.
Option Strict Off
Option Explicit On

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' The base Form constructor must run before InitializeComponent, and code that touches the
	''' controls below should only run after InitializeComponent returns.
	''' </summary>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only for an explicit Dispose call, so managed components are released
		' there and not during finalization.
		If Disposing Then
			' The components container can be Nothing when the form holds no component that needs
			' it, so it is checked before use.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base Form is always disposed, whichever branch ran, so the window handle and child
		' controls are released.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents btnUser As System.Windows.Forms.PictureBox
	Friend WithEvents btnExam As System.Windows.Forms.PictureBox
	Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	''' <summary>
	''' Each panel is a separate area of the same window, such as the exam list, the add-user form,
	''' the user list, user navigation or activation.
	''' </summary>
	Friend WithEvents pnlExam As System.Windows.Forms.Panel
    Friend WithEvents pnlAddUsers As System.Windows.Forms.Panel
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents btnCreateUser As System.Windows.Forms.Button
	Friend WithEvents txtPassword As System.Windows.Forms.TextBox
	Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents txtLastName As System.Windows.Forms.TextBox
	Friend WithEvents txtUserName As System.Windows.Forms.TextBox
	Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
	Friend WithEvents lblPass As System.Windows.Forms.Label
	Friend WithEvents lblConfirm As System.Windows.Forms.Label
	Friend WithEvents chkReqPass As System.Windows.Forms.CheckBox
	''' <summary>
	''' The exam row labels are numbered slots, not a control array, so code that fills them must
	''' name each one.
	''' </summary>
	Friend WithEvents lblExam_1 As System.Windows.Forms.Label
	Friend WithEvents lblExam_4 As System.Windows.Forms.Label
	Friend WithEvents lblExam_6 As System.Windows.Forms.Label
	Friend WithEvents lblExam_5 As System.Windows.Forms.Label
    Friend WithEvents lblExam_3 As System.Windows.Forms.Label
    Friend WithEvents lblExam_2 As System.Windows.Forms.Label
    Friend WithEvents lblExam_8 As System.Windows.Forms.Label
	Friend WithEvents pnlUsers As System.Windows.Forms.Panel
	''' <summary>
	''' Users are shown in eight labelled slots, numbered 1 to 8, one user per slot on the current
	''' page.
	''' </summary>
	Friend WithEvents lblUser_8 As System.Windows.Forms.Label
	Friend WithEvents lblUser_7 As System.Windows.Forms.Label
	Friend WithEvents lblUser_4 As System.Windows.Forms.Label
	Friend WithEvents lblUser_6 As System.Windows.Forms.Label
	Friend WithEvents lblUser_5 As System.Windows.Forms.Label
	Friend WithEvents lblUser_3 As System.Windows.Forms.Label
	Friend WithEvents lblUser_2 As System.Windows.Forms.Label
	Friend WithEvents lblUser_1 As System.Windows.Forms.Label
	Friend WithEvents btnAddCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' The four paging buttons move through the user list, and lblUserPage and lblUserPageTotal
    ''' show the current page and the page count.
    ''' </summary>
    Friend WithEvents btnLastUserPage As RibbonStyle.RibbonMenuButton
    Friend WithEvents lblUserPageTotal As System.Windows.Forms.Label
    Friend WithEvents btnNextUserPage As RibbonStyle.RibbonMenuButton
    Friend WithEvents btnPrevUserPage As RibbonStyle.RibbonMenuButton
    Friend WithEvents btnFirstUserPage As RibbonStyle.RibbonMenuButton
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents lblUserPage As System.Windows.Forms.Label
	''' <summary>
	''' Each user slot has its own delete, edit and next button sharing the slot's number, so button
	''' N acts on the user in lblUser_N.
	''' </summary>
	Friend WithEvents btnUserDel1 As System.Windows.Forms.Button
	Friend WithEvents btnUserEdit1 As System.Windows.Forms.Button
	Friend WithEvents btnUserNext1 As System.Windows.Forms.Button
	Friend WithEvents btnUserDel8 As System.Windows.Forms.Button
	Friend WithEvents btnUserDel7 As System.Windows.Forms.Button
	Friend WithEvents btnUserDel6 As System.Windows.Forms.Button
	Friend WithEvents btnUserDel5 As System.Windows.Forms.Button
	Friend WithEvents btnUserDel4 As System.Windows.Forms.Button
	Friend WithEvents btnUserDel3 As System.Windows.Forms.Button
	Friend WithEvents btnUserDel2 As System.Windows.Forms.Button
	Friend WithEvents btnUserEdit8 As System.Windows.Forms.Button
	Friend WithEvents btnUserNext8 As System.Windows.Forms.Button
	Friend WithEvents btnUserEdit7 As System.Windows.Forms.Button
	Friend WithEvents btnUserNext7 As System.Windows.Forms.Button
	Friend WithEvents btnUserEdit6 As System.Windows.Forms.Button
	Friend WithEvents btnUserNext6 As System.Windows.Forms.Button
	Friend WithEvents btnUserEdit5 As System.Windows.Forms.Button
	Friend WithEvents btnUserNext5 As System.Windows.Forms.Button
	Friend WithEvents btnUserEdit4 As System.Windows.Forms.Button
	Friend WithEvents btnUserNext4 As System.Windows.Forms.Button
	Friend WithEvents btnUserEdit3 As System.Windows.Forms.Button
	Friend WithEvents btnUserNext3 As System.Windows.Forms.Button
	Friend WithEvents btnUserEdit2 As System.Windows.Forms.Button
	Friend WithEvents btnUserNext2 As System.Windows.Forms.Button
	''' <summary>
	''' Each exam slot has uninstall, unlock and launch buttons numbered 1 to 8, matched to the exam
	''' label with the same number.
	''' </summary>
	Friend WithEvents btnExamUninstall8 As System.Windows.Forms.Button
	Friend WithEvents btnExamUninstall7 As System.Windows.Forms.Button
	Friend WithEvents btnExamUninstall6 As System.Windows.Forms.Button
	Friend WithEvents btnExamUninstall5 As System.Windows.Forms.Button
	Friend WithEvents btnExamUninstall4 As System.Windows.Forms.Button
	Friend WithEvents btnExamUninstall3 As System.Windows.Forms.Button
	Friend WithEvents btnExamUninstall2 As System.Windows.Forms.Button
	Friend WithEvents btnExamUninstall1 As System.Windows.Forms.Button
	Friend WithEvents btnExamUnlock8 As System.Windows.Forms.Button
	Friend WithEvents btnExamLaunch8 As System.Windows.Forms.Button
	Friend WithEvents btnExamUnlock7 As System.Windows.Forms.Button
	Friend WithEvents btnExamLaunch7 As System.Windows.Forms.Button
	Friend WithEvents btnExamUnlock6 As System.Windows.Forms.Button
	Friend WithEvents btnExamLaunch6 As System.Windows.Forms.Button
	Friend WithEvents btnExamUnlock5 As System.Windows.Forms.Button
	Friend WithEvents btnExamLaunch5 As System.Windows.Forms.Button
	Friend WithEvents btnExamUnlock4 As System.Windows.Forms.Button
	Friend WithEvents btnExamLaunch4 As System.Windows.Forms.Button
	Friend WithEvents btnExamUnlock3 As System.Windows.Forms.Button
	Friend WithEvents btnExamLaunch3 As System.Windows.Forms.Button
	Friend WithEvents btnExamUnlock2 As System.Windows.Forms.Button
	Friend WithEvents btnExamLaunch2 As System.Windows.Forms.Button
	Friend WithEvents btnExamUnlock1 As System.Windows.Forms.Button
    Friend WithEvents btnExamLaunch1 As System.Windows.Forms.Button
    ''' <summary>
    ''' These buttons page through the exam list the same way the user paging buttons do, with
    ''' lblExamPage and lblExamPageTotal as the counters.
    ''' </summary>
    Friend WithEvents btnNextExamPage As RibbonStyle.RibbonMenuButton
    Friend WithEvents btnPrevExamPage As RibbonStyle.RibbonMenuButton
    Friend WithEvents lblExamPage As System.Windows.Forms.Label
    Friend WithEvents lblExamPageTotal As System.Windows.Forms.Label
    Friend WithEvents btnLastExamPage As RibbonStyle.RibbonMenuButton
    Friend WithEvents btnFirstExamPage As RibbonStyle.RibbonMenuButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SkinEngine1 As Sunisoft.IrisSkin.SkinEngine
    Friend WithEvents pnlActivation As System.Windows.Forms.Panel
    ''' <summary>
    ''' The licence key is entered in four separate text boxes, numbered 1 to 4, on the activation
    ''' panel.
    ''' </summary>
    Friend WithEvents txtLic4 As System.Windows.Forms.TextBox
    Friend WithEvents txtLic3 As System.Windows.Forms.TextBox
    Friend WithEvents txtLic1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLic2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ToolTip and Timer can be used together so a balloon hint is raised and then removed
    ''' after the timer's interval.
    ''' </summary>
    Friend WithEvents balAddUser As System.Windows.Forms.ToolTip
    Friend WithEvents tmrBalloonUser As System.Windows.Forms.Timer
    Friend WithEvents pnlUserNav As System.Windows.Forms.Panel
    ''' <summary>
    ''' Both fonts are Arial at 8 points and differ only in underline, so swapping them gives a
    ''' hover effect without changing the text layout. As field initializers they are created after
    ''' MyBase.New and before InitializeComponent runs.
    ''' </summary>
    Private myFontOver As Font = New Font("Arial", 8, FontStyle.Underline)
    Private myFontReg As Font = New Font("Arial", 8, FontStyle.Regular)
	''' <summary>
	''' Declared with Dim at class level, this is a private field that starts as Nothing until a
	''' file is assigned to it.
	''' </summary>
	Dim strFiles As System.IO.FileInfo
    ''' <summary>
    ''' The flag starts False for each new form instance and keeps its value for the life of that
    ''' instance.
    ''' </summary>
    Dim blnQZRFound As Boolean = False
#End Region 
End Class
