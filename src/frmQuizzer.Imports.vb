Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Syncfusion.Windows.Forms
Imports System.IO.FileInfo
Imports DevExpress.XtraPrinting


Partial Public Class frmQuizzer
    Inherits System.Windows.Forms.Form

End Class
