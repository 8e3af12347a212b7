<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLinear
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLinear))
        Me.htmlui_Linear = New Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl()
        Me.btnPrint = New System.Windows.Forms.PictureBox()
        CType(Me.htmlui_Linear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'htmlui_Linear
        '
        Me.htmlui_Linear.AutoScroll = True
        Me.htmlui_Linear.AutoScrollMinSize = New System.Drawing.Size(825, 707)
        Me.htmlui_Linear.BackColor = System.Drawing.Color.White
        Me.htmlui_Linear.EnableMultithreading = False
        Me.htmlui_Linear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.htmlui_Linear.IsOriginalTextCached = False
        Me.htmlui_Linear.Location = New System.Drawing.Point(5, 24)
        Me.htmlui_Linear.Name = "htmlui_Linear"
        Me.htmlui_Linear.ShowTitle = False
        Me.htmlui_Linear.Size = New System.Drawing.Size(851, 722)
        Me.htmlui_Linear.StartupDocument = ""
        Me.htmlui_Linear.StartupFolder = ""
        Me.htmlui_Linear.TabIndex = 184
        Me.htmlui_Linear.Text = resources.GetString("htmlui_Linear.Text")
        Me.htmlui_Linear.Title = ""
        Me.htmlui_Linear.UseWaitCursor = True
        '
        'btnPrint
        '
        Me.btnPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Image = My.Resources.Resources.printer
        Me.btnPrint.Location = New System.Drawing.Point(840, 1)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(16, 16)
        Me.btnPrint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btnPrint.TabIndex = 185
        Me.btnPrint.TabStop = False
        Me.btnPrint.Tag = "9999"
        '
        'frmLinear
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(868, 756)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.htmlui_Linear)
        Me.Name = "frmLinear"
        Me.Text = "frmLinear"
        CType(Me.htmlui_Linear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents htmlui_Linear As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Friend WithEvents btnPrint As System.Windows.Forms.PictureBox
    
End Class
