''' <summary>
''' Runs a simulated exercise for frmMain's Show Me, Help Me and Try Me buttons: the exercise's
''' instructions (DaltaTia.strInstructions) above, and below the exercise page that
''' AppToLaunchSM, AppToLaunchHM or AppToLaunchTM names in the exam's Simulations folder.
''' frmMain hides itself while the exercise runs; closing the exercise shows it again.
''' </summary>
Public Class frmSimulationRun
    Inherits System.Windows.Forms.Form

    Private strExerciseFile As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' frmMain sets blnfromSM / blnfromHM only while this form is built, so the mode is read
        ' here. Neither set is Try Me.
        If blnfromSM Then
            strExerciseFile = AppToLaunchSM
            Me.Text = "Show Me"
        ElseIf blnfromHM Then
            strExerciseFile = AppToLaunchHM
            Me.Text = "Help Me"
        Else
            strExerciseFile = AppToLaunchTM
            Me.Text = "Try Me"
        End If

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.htmlInstructions = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.htmlExercise = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.pnlButtons = New System.Windows.Forms.Panel
        Me.btnDone = New System.Windows.Forms.Button
        Me.pnlButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'htmlInstructions
        '
        Me.htmlInstructions.AutoScroll = True
        Me.htmlInstructions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.htmlInstructions.Dock = System.Windows.Forms.DockStyle.Top
        Me.htmlInstructions.Location = New System.Drawing.Point(0, 0)
        Me.htmlInstructions.Name = "htmlInstructions"
        Me.htmlInstructions.Size = New System.Drawing.Size(784, 130)
        Me.htmlInstructions.TabIndex = 0
        '
        'htmlExercise
        '
        Me.htmlExercise.AutoScroll = True
        Me.htmlExercise.Dock = System.Windows.Forms.DockStyle.Fill
        Me.htmlExercise.Location = New System.Drawing.Point(0, 130)
        Me.htmlExercise.Name = "htmlExercise"
        Me.htmlExercise.Size = New System.Drawing.Size(784, 396)
        Me.htmlExercise.TabIndex = 1
        '
        'pnlButtons
        '
        Me.pnlButtons.Controls.Add(Me.btnDone)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(0, 526)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.Size = New System.Drawing.Size(784, 36)
        Me.pnlButtons.TabIndex = 2
        '
        'btnDone
        '
        Me.btnDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDone.Location = New System.Drawing.Point(697, 6)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 25)
        Me.btnDone.TabIndex = 0
        Me.btnDone.Text = "Done"
        '
        'frmSimulationRun
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.htmlExercise)
        Me.Controls.Add(Me.htmlInstructions)
        Me.Controls.Add(Me.pnlButtons)
        Me.Name = "frmSimulationRun"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents htmlInstructions As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Friend WithEvents htmlExercise As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents btnDone As System.Windows.Forms.Button

    Private Sub frmSimulationRun_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strPath As String = APP_DATA_PATH & "\Data\" & APP_EXAM_NAME & "\Simulations\" & strExerciseFile

        ' The instructions open a div that frmMain closes after the status lines.
        htmlInstructions.LoadFromString("<html><body>" & strInstructions & "</div></body></html>")

        If strExerciseFile <> "" AndAlso System.IO.File.Exists(strPath) Then
            htmlExercise.LoadHTML(strPath)
        Else
            htmlExercise.LoadFromString("<html><body>The exercise file " & strExerciseFile & " was not found.</body></html>")
        End If
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        Me.Close()
    End Sub

    Private Sub frmSimulationRun_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Back to the simulated exercises on frmMain, which hid itself when the exercise began.
        blnShowMe = False
        Dim myMainForm As Form = Application.OpenForms("frmMain")
        If myMainForm IsNot Nothing Then
            myMainForm.Show()
        End If
    End Sub
End Class
