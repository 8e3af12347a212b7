''' <summary>
''' Shows the update server's reply (DaltaTia.Page) when frmUsers finds a newer engine at start.
''' It opens over frmUsers, which stays, so closing it leaves the program running.
''' </summary>
Public Class frmEngineUpdate
    Inherits frmUpdates

    Public Sub New()
        MyBase.New()
        bExitOnClose = False
        Me.Name = "frmEngineUpdate"
        Me.Text = "MelleVio DaltaTia - Engine Update"
        Me.lblTitle.Text = "A new version of DaltaTia is available. Download and install it, then start DaltaTia again."
    End Sub
End Class
