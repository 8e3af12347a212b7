''' <summary>
''' Shows the update server's reply (DaltaTia.Page) when frmUsers finds an update for the exam
''' being opened. frmUsers has closed itself by then, so closing this form ends the program; the
''' reply's download links are handed to the system.
''' </summary>
Public Class frmUpdates
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Whether closing the form ends the program (frmEngineUpdate opens over frmUsers, which stays).
    ''' </summary>
    Protected bExitOnClose As Boolean = True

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
        Me.htmlUpdates = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(416, 36)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Updates are available for this exam. Download and install them, then start DaltaTia again."
        '
        'htmlUpdates
        '
        Me.htmlUpdates.AutoScroll = True
        Me.htmlUpdates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.htmlUpdates.Location = New System.Drawing.Point(12, 48)
        Me.htmlUpdates.Name = "htmlUpdates"
        Me.htmlUpdates.Size = New System.Drawing.Size(416, 160)
        Me.htmlUpdates.TabIndex = 1
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(353, 216)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'frmUpdates
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(440, 252)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.htmlUpdates)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdates"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MelleVio DaltaTia - Updates"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents htmlUpdates As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Friend WithEvents btnClose As System.Windows.Forms.Button

    Private Sub frmUpdates_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        htmlUpdates.LoadFromString("<html><body>" & DaltaTia.Page & "</body></html>")
    End Sub

    Private Sub htmlUpdates_LinkClicked(ByVal sender As Object, ByVal e As Syncfusion.Windows.Forms.HTMLUI.LinkForwardEventArgs) Handles htmlUpdates.LinkClicked
        ' A download link goes to the system's browser.
        e.Cancel = True
        Try
            Process.Start(e.Path)
        Catch ex As Exception
            MessageBox.Show("Please download the update from " & e.Path, "MelleVio DaltaTia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmUpdates_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If bExitOnClose Then
            Application.Exit()
        End If
    End Sub
End Class
