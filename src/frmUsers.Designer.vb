Partial Class frmUsers
    Inherits System.Windows.Forms.Form

    Friend WithEvents pnlExamNav As System.Windows.Forms.Panel
    Friend WithEvents pnlUsedKey As System.Windows.Forms.Panel
    Private WithEvents linkEmail As System.Windows.Forms.LinkLabel
    Friend WithEvents lblUsedKey As System.Windows.Forms.Label
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lnkDPI As System.Windows.Forms.LinkLabel
    Friend WithEvents lblExam_7 As System.Windows.Forms.Label
End Class
