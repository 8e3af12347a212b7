' Stand-in for Syncfusion.Windows.Forms.HTMLUI, the HTML viewer control (HTMLUIControl), its
' document with elements by id (BaseElement), controls embedded in the page (CustomControlBase)
' and its print document (HTMLUIPrintDocument). Written from what the program calls.
' Plain: the control keeps the HTML it is given (Text reads it back), shows the text of the page
' with the tags stripped, offers each <a href> as a clickable link that raises LinkClicked with
' the href as Path, and places each control bound with CustomControlBase at its element's place
' in document order; a click on the page gives it the focus. No styles, images or tables are drawn.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Syncfusion.Windows.Forms.HTMLUI

    ''' <summary>An element of the page that carries an id attribute.</summary>
    Public Class BaseElement
        Private ReadOnly m_Name As String
        Private ReadOnly m_ID As String
        Private ReadOnly m_Attributes As Hashtable
        Private ReadOnly m_Document As HTMLUIDocument
        Friend BoundControl As Control

        Friend Sub New(ByVal document As HTMLUIDocument, ByVal name As String, ByVal id As String, ByVal attributes As Hashtable)
            m_Document = document
            m_Name = name
            m_ID = id
            m_Attributes = attributes
        End Sub

        ''' <summary>The tag name, lower case.</summary>
        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property ID() As String
            Get
                Return m_ID
            End Get
        End Property

        Public ReadOnly Property Attributes() As Hashtable
            Get
                Return m_Attributes
            End Get
        End Property

        Public ReadOnly Property Document() As HTMLUIDocument
            Get
                Return m_Document
            End Get
        End Property
    End Class

    ''' <summary>Binds a control to an element: the viewer shows the control at the element's place.</summary>
    Public Class CustomControlBase
        Private ReadOnly m_Element As BaseElement
        Private ReadOnly m_Control As Control

        Public Sub New(ByVal element As BaseElement, ByVal control As Control)
            m_Element = element
            m_Control = control
            If element Is Nothing OrElse control Is Nothing Then Exit Sub
            element.BoundControl = control
            Dim owner As HTMLUIControl = element.Document.Owner
            If owner IsNot Nothing AndAlso control.Parent IsNot owner Then owner.Controls.Add(control)
        End Sub

        Public ReadOnly Property Element() As BaseElement
            Get
                Return m_Element
            End Get
        End Property

        Public ReadOnly Property Control() As Control
            Get
                Return m_Control
            End Get
        End Property
    End Class

    ''' <summary>One piece of the parsed page, in document order.</summary>
    Friend Class HtmlRun
        Public Kind As HtmlRunKind
        Public Text As String
        Public Href As String
        Public Element As BaseElement
    End Class

    Friend Enum HtmlRunKind
        Text
        Link
        LineBreak
        BlockBreak
        ElementSlot
    End Enum

    ''' <summary>A parsed page: its source, its text and links, and its elements by id.</summary>
    Public Class HTMLUIDocument
        Private ReadOnly m_Html As String
        Private ReadOnly m_ElementsByUserID As New Hashtable(StringComparer.OrdinalIgnoreCase)
        Private m_Title As String = ""
        Friend ReadOnly Runs As New List(Of HtmlRun)
        Friend Owner As HTMLUIControl

        Private Shared ReadOnly TokenPattern As New Regex("<!--.*?-->|<!\w[^>]*>|<(/?)([A-Za-z][A-Za-z0-9]*)((?:[^>""']|""[^""]*""|'[^']*')*)>|[^<]+|<", RegexOptions.Singleline)
        Private Shared ReadOnly AttributePattern As New Regex("([A-Za-z_:][-A-Za-z0-9_:.]*)\s*(?:=\s*(?:""([^""]*)""|'([^']*)'|([^\s""'>]+)))?")
        Private Shared ReadOnly BlockTags As New List(Of String)(New String() {"p", "div", "h1", "h2", "h3", "h4", "h5", "h6", "tr", "table", "ul", "ol", "li", "hr", "blockquote", "pre", "center", "form", "dl", "dt", "dd", "body", "html", "tbody", "thead"})

        Friend Sub New(ByVal html As String, ByVal owner As HTMLUIControl)
            Me.Owner = owner
            m_Html = If(html, "")
            Parse()
        End Sub

        ''' <summary>The HTML source of the page.</summary>
        Public ReadOnly Property Html() As String
            Get
                Return m_Html
            End Get
        End Property

        Public ReadOnly Property Title() As String
            Get
                Return m_Title
            End Get
        End Property

        ''' <summary>Elements that carry an id attribute, by id.</summary>
        Public ReadOnly Property ElementsByUserID() As Hashtable
            Get
                Return m_ElementsByUserID
            End Get
        End Property

        ''' <summary>The hrefs of the page's links, in document order.</summary>
        Public ReadOnly Property Links() As List(Of String)
            Get
                Dim result As New List(Of String)
                For Each r As HtmlRun In Runs
                    If r.Kind = HtmlRunKind.Link Then result.Add(r.Href)
                Next
                Return result
            End Get
        End Property

        ''' <summary>The text of the page as shown, paragraphs on their own lines.</summary>
        Public ReadOnly Property Text() As String
            Get
                Dim sb As New StringBuilder
                For Each p As String In Paragraphs()
                    If sb.Length > 0 Then sb.Append(vbCrLf)
                    sb.Append(p)
                Next
                Return sb.ToString()
            End Get
        End Property

        Friend Function Paragraphs() As List(Of String)
            Dim result As New List(Of String)
            Dim sb As New StringBuilder
            For Each r As HtmlRun In Runs
                Select Case r.Kind
                    Case HtmlRunKind.Text, HtmlRunKind.Link
                        sb.Append(r.Text)
                    Case HtmlRunKind.LineBreak
                        sb.Append(vbCrLf)
                    Case Else
                        If sb.ToString().Trim().Length > 0 Then result.Add(sb.ToString().Trim())
                        sb.Length = 0
                End Select
            Next
            If sb.ToString().Trim().Length > 0 Then result.Add(sb.ToString().Trim())
            Return result
        End Function

        Private Sub Parse()
            Dim skipTag As String = Nothing
            Dim inTitle As Boolean = False
            Dim preDepth As Integer = 0
            Dim linkHref As String = Nothing
            For Each m As Match In TokenPattern.Matches(m_Html)
                Dim tag As String = m.Groups(2).Value.ToLowerInvariant()
                Dim isTag As Boolean = m.Groups(2).Success
                Dim closing As Boolean = isTag AndAlso m.Groups(1).Value = "/"
                If skipTag IsNot Nothing Then
                    If isTag AndAlso closing AndAlso tag = skipTag Then skipTag = Nothing
                    Continue For
                End If
                If m.Value.StartsWith("<!") Then Continue For
                If Not isTag Then
                    Dim t As String = System.Net.WebUtility.HtmlDecode(m.Value)
                    If inTitle Then
                        m_Title &= t
                        Continue For
                    End If
                    If preDepth = 0 Then t = Regex.Replace(t, "\s+", " ")
                    If t.Length = 0 Then Continue For
                    AddRun(If(linkHref Is Nothing, HtmlRunKind.Text, HtmlRunKind.Link), t, linkHref, Nothing)
                    Continue For
                End If
                Select Case tag
                    Case "script", "style"
                        If Not closing Then skipTag = tag
                        Continue For
                    Case "title"
                        inTitle = Not closing
                        Continue For
                    Case "br"
                        AddRun(HtmlRunKind.LineBreak, Nothing, Nothing, Nothing)
                    Case "td", "th"
                        If Not closing Then AddRun(HtmlRunKind.Text, "   ", Nothing, Nothing)
                    Case "a"
                        If closing Then
                            linkHref = Nothing
                        Else
                            Dim attrs As Hashtable = ParseAttributes(m.Groups(3).Value)
                            If attrs.ContainsKey("href") Then linkHref = CStr(attrs("href"))
                        End If
                    Case "pre"
                        preDepth = Math.Max(0, preDepth + If(closing, -1, 1))
                End Select
                If BlockTags.Contains(tag) Then AddRun(HtmlRunKind.BlockBreak, Nothing, Nothing, Nothing)
                If tag = "li" AndAlso Not closing Then AddRun(HtmlRunKind.Text, ChrW(&H2022) & " ", Nothing, Nothing)
                If Not closing Then
                    Dim attrs As Hashtable = ParseAttributes(m.Groups(3).Value)
                    Dim id As String = CStr(attrs("id"))
                    If Not String.IsNullOrEmpty(id) AndAlso Not m_ElementsByUserID.ContainsKey(id) Then
                        Dim element As New BaseElement(Me, tag, id, attrs)
                        m_ElementsByUserID(id) = element
                        AddRun(HtmlRunKind.ElementSlot, Nothing, Nothing, element)
                    End If
                End If
            Next
        End Sub

        Private Sub AddRun(ByVal kind As HtmlRunKind, ByVal text As String, ByVal href As String, ByVal element As BaseElement)
            Dim r As New HtmlRun
            r.Kind = kind
            r.Text = text
            r.Href = href
            r.Element = element
            Runs.Add(r)
        End Sub

        Private Shared Function ParseAttributes(ByVal source As String) As Hashtable
            Dim result As New Hashtable(StringComparer.OrdinalIgnoreCase)
            For Each a As Match In AttributePattern.Matches(source)
                Dim value As String = a.Groups(2).Value & a.Groups(3).Value & a.Groups(4).Value
                result(a.Groups(1).Value) = System.Net.WebUtility.HtmlDecode(value)
            Next
            Return result
        End Function
    End Class

    Public Class PreRenderDocumentArgs
        Inherits EventArgs
        Private ReadOnly m_Document As HTMLUIDocument

        Public Sub New(ByVal document As HTMLUIDocument)
            m_Document = document
        End Sub

        Public ReadOnly Property Document() As HTMLUIDocument
            Get
                Return m_Document
            End Get
        End Property
    End Class

    Public Delegate Sub PreRenderDocumentEventHandler(ByVal sender As Object, ByVal e As PreRenderDocumentArgs)

    ''' <summary>A click on a link of the page. Cancel stops the viewer following it.</summary>
    Public Class LinkForwardEventArgs
        Inherits EventArgs
        Private ReadOnly m_Path As String
        Private m_Cancel As Boolean

        Public Sub New(ByVal path As String)
            m_Path = path
        End Sub

        Public ReadOnly Property Path() As String
            Get
                Return m_Path
            End Get
        End Property

        Public Property Cancel() As Boolean
            Get
                Return m_Cancel
            End Get
            Set(ByVal value As Boolean)
                m_Cancel = value
            End Set
        End Property
    End Class

    Public Delegate Sub LinkForwardEventHandler(ByVal sender As Object, ByVal e As LinkForwardEventArgs)

    ''' <summary>The viewer: a scrolling panel that lays out the page's text, links and bound controls.</summary>
    Public Class HTMLUIControl
        Inherits Panel
        Implements ISupportInitialize

        Public Event PreRenderDocument As PreRenderDocumentEventHandler
        Public Event LinkClicked As LinkForwardEventHandler
        Public Event LoadFinished As EventHandler

        Private m_Html As String = ""
        Private m_Document As HTMLUIDocument
        Private m_BaseFolder As String = ""
        Private m_Initializing As Boolean
        Private m_RenderPending As Boolean
        Private m_Rendered As Boolean
        Private m_Generation As Integer
        Private m_RenderDepth As Integer
        Private m_InLayout As Boolean
        Private ReadOnly m_Generated As New List(Of Control)

        Public Sub New()
            MyBase.New()
            BackColor = Color.White
            ' A page is black on white unless the code says otherwise, whatever its parent's colours.
            ForeColor = Color.Black
            m_Document = New HTMLUIDocument("", Me)
            ' As the HTML view does, the page takes the focus when it is clicked, and with it the keys.
            SetStyle(ControlStyles.Selectable, True)
            AddHandler MouseDown, Sub() Focus()
        End Sub

        Public Property EnableMultithreading() As Boolean
        Public Property IsOriginalTextCached() As Boolean
        Public Property ShowTitle() As Boolean
        ''' <summary>
        ''' StartupDocument and StartupFolder are only stored here, and nothing loads from them,
        ''' whereas the library control opens its startup document by itself; a page shows only
        ''' after LoadHTML, LoadFromString or Text is called.
        ''' </summary>
        Public Property StartupDocument() As String = ""
        Public Property StartupFolder() As String = ""
        Public Property Title() As String = ""

        ''' <summary>The HTML source of the page shown. Setting it loads that HTML.</summary>
        <Browsable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)>
        Public Overrides Property Text() As String
            Get
                Return m_Html
            End Get
            Set(ByVal value As String)
                LoadFromString(value)
            End Set
        End Property

        ''' <summary>The page parsed from the current HTML.</summary>
        Public ReadOnly Property Document() As HTMLUIDocument
            Get
                Return m_Document
            End Get
        End Property

        Public Sub LoadFromString(ByVal html As String)
            m_Html = If(html, "")
            m_Document = New HTMLUIDocument(m_Html, Me)
            m_Generation += 1
            OnTextChanged(EventArgs.Empty)
            If m_Initializing OrElse Not (IsHandleCreated OrElse m_Rendered) Then
                m_RenderPending = True
            Else
                Render()
            End If
        End Sub

        Public Sub LoadHTML(ByVal path As String)
            Dim file As String = path
            If Not IO.File.Exists(file) Then file = path.Replace("\", "/")
            Dim html As String = IO.File.ReadAllText(file)
            m_BaseFolder = IO.Path.GetDirectoryName(file)
            LoadFromString(html)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            m_Initializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            m_Initializing = False
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If m_RenderPending OrElse Not m_Rendered Then Render()
        End Sub

        Protected Overrides Sub OnResize(ByVal eventargs As EventArgs)
            MyBase.OnResize(eventargs)
            If m_Rendered AndAlso Not m_InLayout Then LayoutPage()
        End Sub

        ''' <summary>Raises PreRenderDocument (where the code binds its controls), lays the page out, raises LoadFinished.</summary>
        Private Sub Render()
            m_RenderPending = False
            m_Rendered = True
            Dim generation As Integer = m_Generation
            ' A handler may load another page from inside PreRenderDocument; the depth limit
            ' keeps a page that never satisfies it from loading itself forever.
            If m_RenderDepth < 4 Then
                m_RenderDepth += 1
                Try
                    RaiseEvent PreRenderDocument(Me, New PreRenderDocumentArgs(m_Document))
                Finally
                    m_RenderDepth -= 1
                End Try
            End If
            ' A page loaded by the handler has been rendered already.
            If generation <> m_Generation Then Exit Sub
            LayoutPage()
            RaiseEvent LoadFinished(Me, EventArgs.Empty)
        End Sub

        Private Sub LayoutPage()
            m_InLayout = True
            SuspendLayout()
            Try
                For Each c As Control In m_Generated
                    Controls.Remove(c)
                    c.Dispose()
                Next
                m_Generated.Clear()
                Dim margin As Integer = 6
                Dim width As Integer = Math.Max(60, ClientSize.Width - 2 * margin - SystemInformation.VerticalScrollBarWidth)
                Dim y As Integer = margin
                Dim offset As Point = AutoScrollPosition
                Dim sb As New StringBuilder
                Dim links As New List(Of LinkArea)
                Dim hrefs As New List(Of String)
                For Each r As HtmlRun In m_Document.Runs
                    Select Case r.Kind
                        Case HtmlRunKind.Text
                            If sb.Length > 0 OrElse r.Text.Trim().Length > 0 Then sb.Append(r.Text)
                        Case HtmlRunKind.Link
                            Dim t As String = r.Text
                            If sb.Length = 0 Then t = t.TrimStart()
                            links.Add(New LinkArea(sb.Length, t.Length))
                            hrefs.Add(r.Href)
                            sb.Append(t)
                        Case HtmlRunKind.LineBreak
                            sb.Append(vbCrLf)
                        Case HtmlRunKind.BlockBreak
                            y = PlaceParagraph(sb, links, hrefs, margin, y, width, offset)
                        Case HtmlRunKind.ElementSlot
                            Dim bound As Control = r.Element.BoundControl
                            If bound IsNot Nothing AndAlso bound.Parent Is Me Then
                                y = PlaceParagraph(sb, links, hrefs, margin, y, width, offset)
                                bound.Location = New Point(margin + offset.X, y + offset.Y)
                                bound.Visible = True
                                y += bound.Height + margin
                            End If
                    End Select
                Next
                y = PlaceParagraph(sb, links, hrefs, margin, y, width, offset)
                AutoScrollMinSize = New Size(0, y)
            Finally
                ResumeLayout()
                m_InLayout = False
            End Try
            Invalidate()
        End Sub

        Private Function PlaceParagraph(ByVal sb As StringBuilder, ByVal links As List(Of LinkArea), ByVal hrefs As List(Of String), ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal offset As Point) As Integer
            Dim text As String = sb.ToString().TrimEnd()
            Dim hasLinks As Boolean = links.Count > 0
            sb.Length = 0
            If text.Trim().Length = 0 Then
                links.Clear()
                hrefs.Clear()
                Return y
            End If
            Dim label As Label
            If hasLinks Then
                Dim linkLabel As New LinkLabel
                linkLabel.Text = text
                linkLabel.Links.Clear()
                For i As Integer = 0 To links.Count - 1
                    Dim start As Integer = links(i).Start
                    Dim length As Integer = Math.Min(links(i).Length, text.Length - start)
                    If start < text.Length AndAlso length > 0 Then linkLabel.Links.Add(start, length, hrefs(i))
                Next
                AddHandler linkLabel.LinkClicked, AddressOf OnLinkLabelClicked
                label = linkLabel
            Else
                label = New Label
                label.Text = text
            End If
            links.Clear()
            hrefs.Clear()
            AddHandler label.MouseDown, Sub() Focus()
            label.AutoSize = False
            label.UseMnemonic = False
            label.BackColor = Color.Transparent
            label.ForeColor = ForeColor
            label.Font = Font
            Dim measured As Size = TextRenderer.MeasureText(text, Font, New Size(width, 0), TextFormatFlags.WordBreak)
            label.Size = New Size(width, measured.Height + 4)
            label.Location = New Point(x + offset.X, y + offset.Y)
            m_Generated.Add(label)
            Controls.Add(label)
            Return y + label.Height + 4
        End Function

        Private Sub OnLinkLabelClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs)
            FollowLink(CStr(e.Link.LinkData))
        End Sub

        ''' <summary>What a click on a link does: raise LinkClicked; unless cancelled, open a local HTML page.</summary>
        Public Sub FollowLink(ByVal path As String)
            Dim args As New LinkForwardEventArgs(path)
            RaiseEvent LinkClicked(Me, args)
            If args.Cancel OrElse String.IsNullOrEmpty(path) OrElse path.StartsWith("#") Then Exit Sub
            Dim file As String = path
            If Not IO.Path.IsPathRooted(file) AndAlso m_BaseFolder.Length > 0 Then file = IO.Path.Combine(m_BaseFolder, file)
            Dim ext As String = IO.Path.GetExtension(file).ToLowerInvariant()
            If (ext = ".htm" OrElse ext = ".html") AndAlso IO.File.Exists(file) Then LoadHTML(file)
        End Sub
    End Class

    ''' <summary>Prints a page's text, paragraph by paragraph, with the controls bound into it.</summary>
    Public Class HTMLUIPrintDocument
        Inherits PrintDocument

        Private ReadOnly m_Document As HTMLUIDocument
        Private m_Queue As Queue(Of Object)

        Public Sub New(ByVal document As HTMLUIDocument)
            m_Document = document
        End Sub

        Public ReadOnly Property Document() As HTMLUIDocument
            Get
                Return m_Document
            End Get
        End Property

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            m_Queue = New Queue(Of Object)
            If m_Document Is Nothing Then Exit Sub
            Dim sb As New StringBuilder
            For Each r As HtmlRun In m_Document.Runs
                Select Case r.Kind
                    Case HtmlRunKind.Text, HtmlRunKind.Link
                        sb.Append(r.Text)
                    Case HtmlRunKind.LineBreak
                        sb.Append(vbCrLf)
                    Case HtmlRunKind.BlockBreak, HtmlRunKind.ElementSlot
                        If sb.ToString().Trim().Length > 0 Then m_Queue.Enqueue(sb.ToString().Trim())
                        sb.Length = 0
                        If r.Kind = HtmlRunKind.ElementSlot AndAlso r.Element.BoundControl IsNot Nothing Then m_Queue.Enqueue(r.Element.BoundControl)
                End Select
            Next
            If sb.ToString().Trim().Length > 0 Then m_Queue.Enqueue(sb.ToString().Trim())
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If m_Queue Is Nothing Then OnBeginPrint(New PrintEventArgs())
            Dim area As Rectangle = e.MarginBounds
            If area.Width <= 0 OrElse area.Height <= 0 Then area = e.PageBounds
            Dim y As Single = area.Top
            ' Every paragraph prints in 10-point Arial and black whatever the page's markup says,
            ' while the library prints the page with the formatting the viewer gives it.
            Using font As New Font("Arial", 10)
                Dim lineHeight As Single = font.GetHeight(e.Graphics)
                While m_Queue.Count > 0
                    Dim item As Object = m_Queue.Peek()
                    If TypeOf item Is Control Then
                        Dim c As Control = DirectCast(item, Control)
                        Dim h As Integer = Math.Min(c.Height, area.Height)
                        If y + h > area.Bottom AndAlso y > area.Top Then Exit While
                        m_Queue.Dequeue()
                        Try
                            Using bmp As New Bitmap(Math.Max(1, c.Width), Math.Max(1, c.Height))
                                c.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
                                e.Graphics.DrawImage(bmp, area.Left, y, Math.Min(c.Width, area.Width), h)
                            End Using
                        Catch
                        End Try
                        y += h + lineHeight / 2
                    Else
                        ' Whole lines of the paragraph that fit go on this page; the rest waits.
                        Dim text As String = CStr(item)
                        Dim linesFit As Integer = CInt(Math.Floor((area.Bottom - y) / lineHeight))
                        If linesFit < 1 Then Exit While
                        Dim charsFitted, linesFilled As Integer
                        Dim layout As New SizeF(area.Width, linesFit * lineHeight)
                        e.Graphics.MeasureString(text, font, layout, StringFormat.GenericTypographic, charsFitted, linesFilled)
                        If charsFitted <= 0 Then Exit While
                        Dim part As String = text.Substring(0, charsFitted)
                        e.Graphics.DrawString(part, font, Brushes.Black, New RectangleF(area.Left, y, area.Width, linesFilled * lineHeight + 1), StringFormat.GenericTypographic)
                        y += linesFilled * lineHeight + lineHeight / 2
                        m_Queue.Dequeue()
                        If charsFitted < text.Length Then
                            Dim rest As New Queue(Of Object)
                            rest.Enqueue(text.Substring(charsFitted).TrimStart())
                            While m_Queue.Count > 0
                                rest.Enqueue(m_Queue.Dequeue())
                            End While
                            m_Queue = rest
                            Exit While
                        End If
                    End If
                End While
            End Using
            e.HasMorePages = m_Queue.Count > 0
            If Not e.HasMorePages Then m_Queue = Nothing
        End Sub
    End Class

End Namespace
