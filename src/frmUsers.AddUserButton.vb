' Adds to frmUsers a RibbonMenuButton field; WithEvents lets the class handle its events with
' Handles clauses.
#Region " Imports "

Imports System.Drawing
Imports System.Resources

#End Region

Partial Public Class frmUsers
    Inherits System.Windows.Forms.Form


#Region " Designer Variables "

    Private WithEvents btnAddUser As RibbonStyle.RibbonMenuButton

#End Region

End Class
