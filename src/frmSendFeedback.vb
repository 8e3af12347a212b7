''' <summary>
''' The feedback form. After a crash CMLaunch shows it modally with DaltaTia.ErrorMessage,
''' ErrorStack and FileList set: it then reports the error. Opened from frmMain's Send Feedback
''' button (no error set) it is the user's feedback form. Both carry the system data that
''' frmUsers gathers (OS, MDAC, resolution) and the .NET versions, and send the user's comments
''' with the report as an e-mail through the system's mail program.
''' </summary>
Public Class frmSendFeedback
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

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
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblComments = New System.Windows.Forms.Label
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.lblReport = New System.Windows.Forms.Label
        Me.txtReport = New System.Windows.Forms.TextBox
        Me.btnSend = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(456, 36)
        Me.lblTitle.TabIndex = 0
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Location = New System.Drawing.Point(12, 50)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.TabIndex = 1
        Me.lblComments.Text = "Your comments:"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(12, 68)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(456, 90)
        Me.txtComments.TabIndex = 2
        '
        'lblReport
        '
        Me.lblReport.AutoSize = True
        Me.lblReport.Location = New System.Drawing.Point(12, 166)
        Me.lblReport.Name = "lblReport"
        Me.lblReport.TabIndex = 3
        Me.lblReport.Text = "Sent with your comments:"
        '
        'txtReport
        '
        Me.txtReport.BackColor = System.Drawing.Color.White
        Me.txtReport.Location = New System.Drawing.Point(12, 184)
        Me.txtReport.Multiline = True
        Me.txtReport.Name = "txtReport"
        Me.txtReport.ReadOnly = True
        Me.txtReport.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtReport.Size = New System.Drawing.Size(456, 150)
        Me.txtReport.TabIndex = 4
        Me.txtReport.WordWrap = False
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(312, 344)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 25)
        Me.btnSend.TabIndex = 5
        Me.btnSend.Text = "Send"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(393, 344)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'frmSendFeedback
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(480, 380)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.lblReport)
        Me.Controls.Add(Me.txtReport)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendFeedback"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MelleVio DaltaTia - Send Feedback"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents lblReport As System.Windows.Forms.Label
    Friend WithEvents txtReport As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button

    ''' <summary>
    ''' Builds the read-only report shown under the comments; the error lines come first only in the
    ''' crash case, and the system lines always follow, so plain feedback starts with "OS:".
    ''' </summary>
    Private Sub frmSendFeedback_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strReport As String = ""

        ' Nothing else gathers the .NET versions.
        DaltaTia.UserFramework = clsGetNetVersion.GetNetVersion()

        ' An empty ErrorMessage selects the feedback title and leaves the error, stack and file
        ' lines out.
        If DaltaTia.ErrorMessage <> "" Then
            lblTitle.Text = "DaltaTia has encountered a problem and needs to close. Please tell us what you were doing and send this report."
            strReport = "Error: " & DaltaTia.ErrorMessage & vbCrLf & _
                        "Stack: " & DaltaTia.ErrorStack & vbCrLf & _
                        "Files: " & DaltaTia.FileList & vbCrLf
        Else
            lblTitle.Text = "Tell us what you think of DaltaTia, or what went wrong."
        End If

        ' Every line but the .NET one ends with vbCrLf, so the report has no trailing line break.
        strReport &= "OS: " & DaltaTia.UserOS & vbCrLf & _
                     "MDAC: " & DaltaTia.UserMDAC & vbCrLf & _
                     "Resolution: " & DaltaTia.UserResolution & vbCrLf & _
                     ".NET: " & DaltaTia.UserFramework
        txtReport.Text = strReport
    End Sub

    ''' <summary>
    ''' The subject is chosen by the same ErrorMessage test as the title, and the body is the
    ''' comments, one blank line, then the report exactly as shown.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim strSubject As String = IIf(DaltaTia.ErrorMessage <> "", "DaltaTia Error Report", "DaltaTia Feedback")
        Dim strBody As String = txtComments.Text & vbCrLf & vbCrLf & txtReport.Text

        ' The mail goes out through the system's mail program.
        Try
            ' Subject and body are percent-encoded so spaces, line breaks and ampersands in the
            ' comments stay inside the mailto query; for example "a & b" becomes "a%20%26%20b".
            Process.Start("mailto:support@mellevio.com?subject=" & Uri.EscapeDataString(strSubject) & "&body=" & Uri.EscapeDataString(strBody))
        Catch ex As Exception
            MessageBox.Show("No e-mail program could be opened. Please send your comments to support@mellevio.com.", "MelleVio DaltaTia", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Leaving before Close keeps the form open when no mail program starts, so the typed
            ' comments are not lost.
            Exit Sub
        End Try
        Me.Close()
    End Sub

    ''' <summary>
    ''' Close is also the CancelButton, so Escape closes the form without sending anything.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
