' Stand-in for UILibrary, the console control (ShellControl) that the router labs type their
' commands into. Written from what the program calls. A working console: text written with
' WriteText stays, the prompt is shown at the start of each input line, and Enter raises
' CommandEntered with the text of the current line after the prompt (a line with no prompt gives
' the whole line). The handler's output follows, then the prompt on a new line. Earlier text
' cannot be edited.
Namespace UILibrary

    Public Class CommandEnteredEventArgs
        Inherits EventArgs
        Private ReadOnly m_Command As String

        Public Sub New(ByVal command As String)
            m_Command = command
        End Sub

        Public ReadOnly Property Command() As String
            Get
                Return m_Command
            End Get
        End Property
    End Class

    Public Delegate Sub CommandEnteredEventHandler(ByVal sender As Object, ByVal e As CommandEnteredEventArgs)

    Public Class ShellControl
        Inherits UserControl

        Public Event CommandEntered As CommandEnteredEventHandler

        Private WithEvents m_Box As ShellTextBox
        Private m_Prompt As String = ""
        ' Where the text that may still be edited starts, and the prompt shown on that line.
        Private m_InputStart As Integer
        Private m_LinePrompt As String = ""
        Private m_PromptShown As Boolean

        Public Sub New()
            m_Box = New ShellTextBox()
            m_Box.Multiline = True
            m_Box.AcceptsReturn = True
            m_Box.AcceptsTab = True
            m_Box.WordWrap = True
            m_Box.ScrollBars = ScrollBars.Vertical
            m_Box.BorderStyle = BorderStyle.None
            m_Box.Dock = DockStyle.Fill
            m_Box.BackColor = Color.Black
            m_Box.ForeColor = Color.White
            m_Box.Font = New Font("Courier New", 10.0F)
            Controls.Add(m_Box)
        End Sub

        ''' <summary>The prompt shown at the start of the next input line.</summary>
        Public Property Prompt() As String
            Get
                Return m_Prompt
            End Get
            Set(ByVal value As String)
                m_Prompt = If(value, "")
                ' On a line where nothing has been typed after the prompt, the new prompt replaces it.
                If m_PromptShown AndAlso m_Box.TextLength = m_InputStart Then
                    m_Box.Text = m_Box.Text.Substring(0, m_Box.TextLength - m_LinePrompt.Length)
                    ShowPrompt()
                End If
            End Set
        End Property

        Public Property ShellTextForeColor() As Color
            Get
                Return m_Box.ForeColor
            End Get
            Set(ByVal value As Color)
                m_Box.ForeColor = value
            End Set
        End Property

        Public Property ShellTextBackColor() As Color
            Get
                Return m_Box.BackColor
            End Get
            Set(ByVal value As Color)
                m_Box.BackColor = value
            End Set
        End Property

        Public Property ShellTextFont() As Font
            Get
                Return m_Box.Font
            End Get
            Set(ByVal value As Font)
                m_Box.Font = value
            End Set
        End Property

        ''' <summary>All the text of the console.</summary>
        Public Overrides Property Text() As String
            Get
                Return m_Box.Text
            End Get
            Set(ByVal value As String)
                Clear()
                WriteText(value)
            End Set
        End Property

        ''' <summary>Appends text at the end of the console; it is no longer editable.</summary>
        Public Sub WriteText(ByVal text As String)
            m_Box.AppendText(If(text, ""))
            m_InputStart = m_Box.TextLength
            m_LinePrompt = ""
            m_PromptShown = False
            MoveCaretToEnd()
        End Sub

        ''' <summary>Empties the console and shows the prompt on its first line.</summary>
        Public Sub Clear()
            m_Box.Clear()
            ShowPrompt()
        End Sub

        ''' <summary>What Enter does: raise CommandEntered for the current line, then show the prompt on a new line.</summary>
        Public Sub SendCommand()
            Dim text As String = m_Box.Text
            Dim lineStart As Integer = Math.Max(text.LastIndexOf(vbLf) + 1, text.LastIndexOf(vbCr) + 1)
            Dim line As String = text.Substring(lineStart)
            If m_LinePrompt.Length > 0 AndAlso line.StartsWith(m_LinePrompt) Then
                line = line.Substring(m_LinePrompt.Length)
            ElseIf m_Prompt.Length > 0 AndAlso line.StartsWith(m_Prompt) Then
                line = line.Substring(m_Prompt.Length)
            End If
            WriteText(vbCrLf)
            RaiseEvent CommandEntered(Me, New CommandEnteredEventArgs(line))
            ' A handler that cleared the console has its prompt shown already.
            If m_PromptShown AndAlso m_LinePrompt = m_Prompt AndAlso m_Box.TextLength = m_InputStart Then Exit Sub
            If m_Box.TextLength > 0 AndAlso Not m_Box.Text.EndsWith(vbLf) Then WriteText(vbCrLf)
            ShowPrompt()
        End Sub

        Private Sub ShowPrompt()
            m_Box.AppendText(m_Prompt)
            m_InputStart = m_Box.TextLength
            m_LinePrompt = m_Prompt
            m_PromptShown = True
            MoveCaretToEnd()
        End Sub

        Private Sub MoveCaretToEnd()
            m_Box.SelectionStart = m_Box.TextLength
            m_Box.SelectionLength = 0
            m_Box.ScrollToCaret()
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            m_Box.Focus()
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            MyBase.OnEnter(e)
            m_Box.Focus()
        End Sub

        Private Sub m_Box_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles m_Box.KeyDown
            Select Case e.KeyCode
                Case Keys.Enter
                    e.SuppressKeyPress = True
                    MoveCaretToEnd()
                    SendCommand()
                Case Keys.Back
                    If m_Box.SelectionStart <= m_InputStart AndAlso m_Box.SelectionLength = 0 Then e.SuppressKeyPress = True
                    If m_Box.SelectionStart < m_InputStart Then MoveCaretToEnd()
                Case Keys.Delete
                    If m_Box.SelectionStart < m_InputStart Then e.SuppressKeyPress = True
                Case Keys.Tab
                    e.SuppressKeyPress = True
                Case Keys.Home
                    If Not e.Shift Then
                        m_Box.SelectionStart = m_InputStart
                        m_Box.SelectionLength = 0
                        e.Handled = True
                        e.SuppressKeyPress = True
                    End If
            End Select
        End Sub

        Private Sub m_Box_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles m_Box.KeyPress
            If e.KeyChar = vbTab OrElse e.KeyChar = vbCr OrElse e.KeyChar = vbLf Then
                e.Handled = True
                Exit Sub
            End If
            ' Typing anywhere before the input line goes to the end instead.
            If Not Char.IsControl(e.KeyChar) AndAlso m_Box.SelectionStart < m_InputStart Then MoveCaretToEnd()
        End Sub

        ''' <summary>The text box underneath: it takes Enter and Tab itself rather than letting the form have them.</summary>
        Private Class ShellTextBox
            Inherits TextBox

            Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
                Select Case keyData And Keys.KeyCode
                    Case Keys.Enter, Keys.Tab
                        Return True
                End Select
                Return MyBase.IsInputKey(keyData)
            End Function
        End Class
    End Class

End Namespace
