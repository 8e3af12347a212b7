<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTopology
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTopology))
        Me.picTopology = New System.Windows.Forms.PictureBox
        CType(Me.picTopology, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picTopology
        '
        Me.picTopology.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picTopology.Image = My.Resources.Resources.topology_06_10_08
        Me.picTopology.Location = New System.Drawing.Point(0, 0)
        Me.picTopology.Name = "picTopology"
        Me.picTopology.Size = New System.Drawing.Size(575, 402)
        Me.picTopology.TabIndex = 2
        Me.picTopology.TabStop = False
        '
        'frmTopology
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(575, 402)
        Me.Controls.Add(Me.picTopology)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmTopology"
        Me.Text = "Network Topology Diagram"
        Me.TopMost = True
        CType(Me.picTopology, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents picTopology As System.Windows.Forms.PictureBox
End Class
