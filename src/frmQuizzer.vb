' Declares the state and controls of a Windows Forms quiz form: index and source fields for
' dragging items between list boxes, countdown and close flags, feedback and answer-display flags,
' and the answer controls themselves, from lettered check boxes and radio buttons to ordering list
' boxes, fill-in text boxes and HTML views. None of the fields has an initializer, so each starts
' at its type's default until form code sets it. Controls declared WithEvents can be wired to
' handlers through Handles clauses.
Imports System.Drawing.Drawing2D
Imports AldaLin.modCommonCode
Imports DevExpress.XtraCharts

Partial Public Class frmQuizzer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both indexes start at 0, which is also the first valid list position, so a zero here does
    ''' not by itself mean that no item has been picked.
    ''' </summary>
    Private indexOfItemUnderMouseToDrop As Short
    Private indexOfItemUnderMouseToDrag As Short
    ''' <summary>
    ''' Starts as Nothing, so anything that reads it must allow for that case before it has been
    ''' assigned.
    ''' </summary>
    Private m_DragSource As ListBox
    Private bLoaded As Boolean


    ''' <summary>
    ''' Declared Friend, unlike the fields around it, so other code in the same assembly can read or
    ''' set it directly.
    ''' </summary>
    Friend bCountDown As Boolean
    Private nSecondsCount As Int32
    Private mnts As Int32
    Private bAllowFormClose As Boolean


    Private imgHeight As Integer
    Private MasterintRows As Integer
    ''' <summary>
    ''' Like every Boolean field here, these flags start False.
    ''' </summary>
    Private bFeedBackOn As Boolean
    Private bFeedBackStop As Boolean
    Private bSkipFeedBack As Boolean
    ''' <summary>
    ''' The String fields start as Nothing rather than as empty strings, which matters to any
    ''' comparison or length check made before they are assigned.
    ''' </summary>
    Private strLstItem As String
    Private sLstItem As String
    Private strTrvItem As String
    Private sZero As Short
    Private bShowHideAnswer As Boolean
    Private strAnsRndSortSQL As String
    Private tempstrAns As String
    Private strSelectedItem As String
    Private blnfromResults As Boolean
    Private RA As Boolean
    Private RB As Boolean
    Private RC As Boolean
    Private RD As Boolean
    Private RE As Boolean
    Private RF As Boolean
    Private RG As Boolean
    Private bDragQuestion As Boolean
    Private strQuestionForNotes As String




#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Because these menu fields are WithEvents, assigning a new instance to one moves its
    ''' Handles-clause handlers to that instance.
    ''' </summary>
    Private WithEvents ribbonMenu_Exam As RibbonStyle.RibbonMenuButton
    Private WithEvents ribbonMenu_Question As RibbonStyle.RibbonMenuButton
    Private WithEvents ribbonMenu_Notes As RibbonStyle.RibbonMenuButton
    Private WithEvents ExamMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents printToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents reviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents showFeedbackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents endToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents NotesMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents addNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents viewNoteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents viewALLNotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents HelpMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents helpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents aboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ribbonMenu_Help As RibbonStyle.RibbonMenuButton
    Private WithEvents QuestionMenu As System.Windows.Forms.ContextMenuStrip
    Private WithEvents showAnswerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents markQuestionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents viewExplanationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#End Region


    ''' <summary>
    ''' Friend access exposes these answer controls to other code in the same assembly, not only to
    ''' this form.
    ''' </summary>
    Friend WithEvents tvwAnswers As System.Windows.Forms.TreeView
    Friend WithEvents CheckBoxB As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxC As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxD As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxE As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxF As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxG As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxA As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonB As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonG As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonF As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonE As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonD As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonC As System.Windows.Forms.RadioButton
    Friend WithEvents lstOrdTree_Answer As System.Windows.Forms.ListBox
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents lstOrdTree_Question As System.Windows.Forms.ListBox
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents imlExam As System.Windows.Forms.ImageList
    Friend WithEvents lstOrderCorAnswer As System.Windows.Forms.ListBox
    Friend WithEvents txtFill1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFill2 As System.Windows.Forms.TextBox
    Friend WithEvents txtFill3 As System.Windows.Forms.TextBox
    Friend WithEvents txtFill4 As System.Windows.Forms.TextBox
    Friend WithEvents txtFIBQuestion As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Both HTMLUIControl fields are Syncfusion controls, and like the other control fields they
    ''' stay Nothing until an instance is assigned.
    ''' </summary>
    Friend WithEvents HtmluiReview As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl
    Friend WithEvents picMarked As System.Windows.Forms.PictureBox
    Friend WithEvents tabScenario As System.Windows.Forms.TabPage
    Friend WithEvents htmluiScenario As Syncfusion.Windows.Forms.HTMLUI.HTMLUIControl

End Class
