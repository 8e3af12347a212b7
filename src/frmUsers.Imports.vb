Imports System.Drawing.Printing
Imports System.IO.Directory
Imports System.Data.SqlClient
Imports System.Drawing
Imports AldaLin.clsReg
Imports System.Net.NetworkInformation
Imports System.ComponentModel

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
