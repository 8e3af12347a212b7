''' <summary>
''' Prints the current user's saved notes as a report: a page header with the exam title and the
''' user's name, then one detail band per User_Notes row showing category, exam date, question and
''' note text. The report's DataSource and DataMember tie the bands to the User_Notes table of the
''' dataset component, and each label binding names one column of that table. Nothing fills the
''' table until printing starts. BeforePrint then reads the user's name with one query and reloads
''' User_Notes from a parameterised query, so every print binds to freshly loaded rows.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class xtraRptNOTES
    Inherits DevExpress.XtraReports.UI.XtraReport

    Public Sub New()
        InitializeComponent()
    End Sub

    'XtraReport overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Page Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CMv10_NOTES1 = New AldaLin.CMv10_NOTES
        Me.PageHeader = New DevExpress.XtraReports.UI.PageHeaderBand
        Me.lblTitle = New DevExpress.XtraReports.UI.XRLabel
        Me.lblName = New DevExpress.XtraReports.UI.XRLabel
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand
        Me.lblCategory = New DevExpress.XtraReports.UI.XRLabel
        Me.lblExamDate = New DevExpress.XtraReports.UI.XRLabel
        Me.lblQuestion = New DevExpress.XtraReports.UI.XRLabel
        Me.lblNotes = New DevExpress.XtraReports.UI.XRLabel
        CType(Me.CMv10_NOTES1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'CMv10_NOTES1
        '
        Me.CMv10_NOTES1.DataSetName = "CMv10_NOTES"
        Me.CMv10_NOTES1.EnforceConstraints = False
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblTitle, Me.lblName})
        Me.PageHeader.Height = 50
        Me.PageHeader.Name = "PageHeader"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(8, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(750, 17)
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblName.Location = New System.Drawing.Point(8, 28)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(750, 17)
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.lblCategory, Me.lblExamDate, Me.lblQuestion, Me.lblNotes})
        Me.Detail.Height = 75
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'lblCategory
        '
        Me.lblCategory.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "User_Notes.Cat_Description", "")})
        Me.lblCategory.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCategory.Location = New System.Drawing.Point(8, 8)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(550, 17)
        '
        'lblExamDate
        '
        Me.lblExamDate.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "User_Notes.ExamDate", "{0:d}")})
        Me.lblExamDate.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblExamDate.Location = New System.Drawing.Point(608, 8)
        Me.lblExamDate.Name = "lblExamDate"
        Me.lblExamDate.Size = New System.Drawing.Size(150, 17)
        '
        'lblQuestion
        '
        Me.lblQuestion.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "User_Notes.Question_Desc", "")})
        Me.lblQuestion.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.lblQuestion.Location = New System.Drawing.Point(8, 30)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(750, 17)
        '
        'lblNotes
        '
        Me.lblNotes.DataBindings.AddRange(New DevExpress.XtraReports.UI.XRBinding() {New DevExpress.XtraReports.UI.XRBinding("Text", Nothing, "User_Notes.Notes", "")})
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic)
        Me.lblNotes.Location = New System.Drawing.Point(8, 52)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(750, 17)
        '
        'xtraRptNOTES
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.PageHeader, Me.Detail})
        Me.DataMember = "User_Notes"
        Me.DataSource = Me.CMv10_NOTES1
        Me.Margins = New System.Drawing.Printing.Margins(50, 40, 29, 50)
        CType(Me.CMv10_NOTES1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents CMv10_NOTES1 As AldaLin.CMv10_NOTES
    Friend WithEvents PageHeader As DevExpress.XtraReports.UI.PageHeaderBand
    Friend WithEvents lblTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents lblCategory As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblExamDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblQuestion As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents lblNotes As DevExpress.XtraReports.UI.XRLabel

    ''' <summary>
    ''' Fills User_Notes with the current user's notes on this product: every note when
    ''' bShowAllNotes is set (View > All Notes), otherwise only the note on question intNoteID.
    ''' </summary>
    Private Sub xtraRptNOTES_BeforePrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        Dim objReader As IDataReader = DaltaTia.GetReader(DaltaTia.APP_DALTATIA_STRING, "SELECT User_FirstName,User_LastName FROM User_RegData WHERE User_ID=" & DaltaTia.intCurrentUserID)
        objReader.Read()
        lblTitle.Text = DaltaTia.APP_EXAM_DESCRIPTION & " - Notes"
        lblName.Text = "User Name: " & CStr(objReader("User_FirstName")) & " " & CStr(objReader("User_LastName"))
        objReader.Close()

        Dim cn As IDbConnection = DaltaTia.CreateConnection(DaltaTia.APP_DALTATIA_STRING)
        Dim cm As IDbCommand = cn.CreateCommand
        ' The ? placeholders are positional, so the list order must match their order in the
        ' command text: user ID, then product ID, then the question ID when that filter is added.
        Dim values As New List(Of Object) From {DaltaTia.intCurrentUserID, DaltaTia.APP_PRODUCT_ID}
        cm.CommandText = "SELECT User_ID, Product_ID, Question_ID, Question_Desc, Cat_Description, ExamDate, Notes FROM User_Notes WHERE User_ID = ? AND Product_ID = ?"
        If Not DaltaTia.bShowAllNotes Then
            cm.CommandText &= " AND Question_ID = ?"
            values.Add(DaltaTia.intNoteID)
        End If
        ' The sort is appended after the optional Question_ID condition so the WHERE clause is
        ' complete before ORDER BY. Notes then come out grouped by category, and by question
        ' within each category.
        cm.CommandText &= " ORDER BY Cat_Description, Question_ID"
        For Each value As Object In values
            Dim p As IDbDataParameter = cm.CreateParameter
            p.Value = value
            cm.Parameters.Add(p)
        Next
        cn.Open()
        Try
            ' Without this Clear, Load would add the new rows to the rows of an earlier print, or
            ' merge with them, instead of replacing them.
            CMv10_NOTES1.User_Notes.Clear()
            CMv10_NOTES1.User_Notes.Load(cm.ExecuteReader())
        Finally
            cm.Dispose()
            ' This runs in Finally, so the connection is closed even when the query or Load
            ' throws.
            cn.Close()
        End Try
    End Sub

End Class
