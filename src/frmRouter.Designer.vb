<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRouter
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRouter))
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.btnOpenTopology = New System.Windows.Forms.Button()
        Me.splitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.rtbLabObjective = New System.Windows.Forms.RichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.shellControl1 = New UILibrary.ShellControl()
        Me.txtLab = New System.Windows.Forms.TextBox()
        Me.pnlLabComplete = New System.Windows.Forms.Panel()
        Me.btnDoneWithLab = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SkinEngine1 = New Sunisoft.IrisSkin.SkinEngine(CType(Me, System.ComponentModel.Component))
        Me.splitContainer1.Panel1.SuspendLayout()
        Me.splitContainer1.Panel2.SuspendLayout()
        Me.splitContainer1.SuspendLayout()
        Me.pnlLabComplete.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAbort
        '
        Me.btnAbort.Location = New System.Drawing.Point(754, 644)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(62, 27)
        Me.btnAbort.TabIndex = 13
        Me.btnAbort.Text = "&Abort Lab"
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(820, 644)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(71, 27)
        Me.btnSubmit.TabIndex = 12
        Me.btnSubmit.Text = "&Submit Lab"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'btnOpenTopology
        '
        Me.btnOpenTopology.Location = New System.Drawing.Point(7, 644)
        Me.btnOpenTopology.Name = "btnOpenTopology"
        Me.btnOpenTopology.Size = New System.Drawing.Size(90, 27)
        Me.btnOpenTopology.TabIndex = 11
        Me.btnOpenTopology.Text = "&View Topology"
        Me.btnOpenTopology.UseVisualStyleBackColor = True
        '
        'splitContainer1
        '
        Me.splitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.splitContainer1.Location = New System.Drawing.Point(7, 5)
        Me.splitContainer1.Name = "splitContainer1"
        Me.splitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitContainer1.Panel1
        '
        Me.splitContainer1.Panel1.Controls.Add(Me.pnlLabComplete)
        Me.splitContainer1.Panel1.Controls.Add(Me.rtbLabObjective)
        Me.splitContainer1.Panel1.Tag = ""
        '
        'splitContainer1.Panel2
        '
        Me.splitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.splitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.splitContainer1.Panel2.Controls.Add(Me.shellControl1)
        Me.splitContainer1.Size = New System.Drawing.Size(884, 634)
        Me.splitContainer1.SplitterDistance = 372
        Me.splitContainer1.SplitterWidth = 5
        Me.splitContainer1.TabIndex = 10
        Me.splitContainer1.Text = "splitContainer1"
        '
        'rtbLabObjective
        '
        Me.rtbLabObjective.BackColor = System.Drawing.Color.White
        Me.rtbLabObjective.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbLabObjective.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.rtbLabObjective.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbLabObjective.Location = New System.Drawing.Point(0, 0)
        Me.rtbLabObjective.Name = "rtbLabObjective"
        Me.rtbLabObjective.ReadOnly = True
        Me.rtbLabObjective.Size = New System.Drawing.Size(882, 370)
        Me.rtbLabObjective.TabIndex = 17
        Me.rtbLabObjective.TabStop = False
        Me.rtbLabObjective.Text = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Location = New System.Drawing.Point(831, 220)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(16, 16)
        Me.Label2.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Lime
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Location = New System.Drawing.Point(836, 226)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 16)
        Me.Label1.TabIndex = 15
        '
        'shellControl1
        '
        Me.shellControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.shellControl1.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shellControl1.ForeColor = System.Drawing.Color.White
        Me.shellControl1.Location = New System.Drawing.Point(0, 0)
        Me.shellControl1.Name = "shellControl1"
        Me.shellControl1.Prompt = ""
        Me.shellControl1.ShellTextBackColor = System.Drawing.Color.Black
        Me.shellControl1.ShellTextFont = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.shellControl1.ShellTextForeColor = System.Drawing.Color.Ivory
        Me.shellControl1.Size = New System.Drawing.Size(882, 255)
        Me.shellControl1.TabIndex = 1
        Me.shellControl1.Tag = "9999"
        '
        'txtLab
        '
        Me.txtLab.Location = New System.Drawing.Point(614, 652)
        Me.txtLab.Name = "txtLab"
        Me.txtLab.Size = New System.Drawing.Size(17, 20)
        Me.txtLab.TabIndex = 14
        Me.txtLab.Text = "0"
        Me.txtLab.Visible = False
        '
        'pnlLabComplete
        '
        Me.pnlLabComplete.BackgroundImage = My.Resources.Resources.simexer_completed_2
        Me.pnlLabComplete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLabComplete.Controls.Add(Me.btnDoneWithLab)
        Me.pnlLabComplete.Controls.Add(Me.Label3)
        Me.pnlLabComplete.Location = New System.Drawing.Point(350, 281)
        Me.pnlLabComplete.Name = "pnlLabComplete"
        Me.pnlLabComplete.Size = New System.Drawing.Size(208, 87)
        Me.pnlLabComplete.TabIndex = 15
        '
        'btnDoneWithLab
        '
        Me.btnDoneWithLab.Location = New System.Drawing.Point(160, 55)
        Me.btnDoneWithLab.Name = "btnDoneWithLab"
        Me.btnDoneWithLab.Size = New System.Drawing.Size(38, 22)
        Me.btnDoneWithLab.TabIndex = 12
        Me.btnDoneWithLab.Text = "&Ok"
        Me.btnDoneWithLab.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 46)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Congratulations! " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You have completed this lab." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click Ok to continue."
        '
        'SkinEngine1
        '
        Me.SkinEngine1.SerialNumber = "YOUR-SKINENGINE-SERIAL-NUMBER"
        Me.SkinEngine1.SkinFile = Nothing
        '
        'frmRouter
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(899, 675)
        Me.Controls.Add(Me.btnAbort)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnOpenTopology)
        Me.Controls.Add(Me.splitContainer1)
        Me.Controls.Add(Me.txtLab)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmRouter"
        Me.Text = "Simulation Exercise"
        Me.splitContainer1.Panel1.ResumeLayout(False)
        Me.splitContainer1.Panel2.ResumeLayout(False)
        Me.splitContainer1.ResumeLayout(False)
        Me.pnlLabComplete.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnAbort As System.Windows.Forms.Button
    Private WithEvents btnSubmit As System.Windows.Forms.Button
    Private WithEvents btnOpenTopology As System.Windows.Forms.Button
    Private WithEvents shellControl1 As UILibrary.ShellControl
    Private WithEvents splitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtLab As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlLabComplete As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents btnDoneWithLab As System.Windows.Forms.Button
    Friend WithEvents SkinEngine1 As Sunisoft.IrisSkin.SkinEngine
    Friend WithEvents rtbLabObjective As System.Windows.Forms.RichTextBox
End Class
