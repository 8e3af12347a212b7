' Stand-in for the DevExpress reporting library (namespaces DevExpress.XtraReports.UI and
' DevExpress.XtraPrinting), written from the program's own calls. A report keeps its bands,
' controls, bindings and data source as the code sets them. ShowPreview/ShowPreviewDialog raise
' the report's BeforePrint, then lay the bands out as plain text (report header, page header,
' then for each row of the data source the group header and the detail band with its XRBinding
' fields filled from that row, group footer) raising each band's and control's BeforePrint, and
' show that text in a simple read-only window. PreviewText keeps the last text for reading back.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Text

Namespace DevExpress.XtraPrinting

    Public Enum TextAlignment
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
    End Enum

    Public Structure PaddingInfo
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
        Public Property Dpi As Single

        Public Sub New(ByVal left As Integer, ByVal right As Integer, ByVal top As Integer, ByVal bottom As Integer, ByVal dpi As Single)
            Me.Left = left
            Me.Right = right
            Me.Top = top
            Me.Bottom = bottom
            Me.Dpi = dpi
        End Sub
    End Structure

End Namespace

Namespace DevExpress.XtraReports.UI

    Public Enum XRColumnSortOrder
        None
        Ascending
        Descending
    End Enum

    ''' <summary>Reads rows and fields from the data sources the program gives to reports and charts.</summary>
    Public Module DataRows

        ''' <summary>The rows of a DataTable, DataView, DataSet (+member), BindingSource or list.</summary>
        Public Function Read(ByVal source As Object, ByVal member As String) As List(Of Object)
            Dim rows As New List(Of Object)
            If source Is Nothing Then Return rows
            If TypeOf source Is BindingSource Then
                Dim bs As BindingSource = CType(source, BindingSource)
                If bs.DataSource Is Nothing Then Return rows
                Dim m As String = If(String.IsNullOrEmpty(member), bs.DataMember, member)
                If TypeOf bs.DataSource Is DataSet AndAlso Not String.IsNullOrEmpty(m) Then
                    Return Read(bs.DataSource, m)
                End If
                For Each o As Object In bs.List
                    rows.Add(o)
                Next
                Return rows
            End If
            If TypeOf source Is DataSet Then
                Dim ds As DataSet = CType(source, DataSet)
                Dim t As DataTable = Nothing
                If Not String.IsNullOrEmpty(member) AndAlso ds.Tables.Contains(member) Then
                    t = ds.Tables(member)
                ElseIf ds.Tables.Count > 0 Then
                    t = ds.Tables(0)
                End If
                If t IsNot Nothing Then Return Read(t, "")
                Return rows
            End If
            If TypeOf source Is DataTable Then
                For Each r As DataRow In CType(source, DataTable).Rows
                    If r.RowState <> DataRowState.Deleted Then rows.Add(r)
                Next
                Return rows
            End If
            If TypeOf source Is IEnumerable AndAlso Not TypeOf source Is String Then
                For Each o As Object In CType(source, IEnumerable)
                    rows.Add(o)
                Next
            End If
            Return rows
        End Function

        ''' <summary>A field of one row (DataRow, DataRowView or an object's property), or Nothing.</summary>
        Public Function Field(ByVal row As Object, ByVal name As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(name) Then Return Nothing
            If name.Contains(".") Then name = name.Substring(name.LastIndexOf("."c) + 1)
            If TypeOf row Is DataRowView Then row = CType(row, DataRowView).Row
            If TypeOf row Is DataRow Then
                Dim r As DataRow = CType(row, DataRow)
                If r.Table.Columns.Contains(name) Then Return r(name)
                Return Nothing
            End If
            Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(row).Find(name, True)
            If p Is Nothing Then Return Nothing
            Return p.GetValue(row)
        End Function
    End Module

    Public Class StyleUsing
        Public Property UseFont As Boolean = True
        Public Property UseBackColor As Boolean = True
        Public Property UseBorderColor As Boolean = True
        Public Property UseBorders As Boolean = True
        Public Property UseForeColor As Boolean = True
    End Class

    Public Class XRBinding
        Public ReadOnly Property PropertyName As String
        Public ReadOnly Property DataSource As Object
        Public ReadOnly Property DataMember As String
        Public ReadOnly Property FormatString As String

        Public Sub New(ByVal propertyName As String, ByVal dataSource As Object, ByVal dataMember As String, ByVal formatString As String)
            Me.PropertyName = propertyName
            Me.DataSource = dataSource
            Me.DataMember = dataMember
            Me.FormatString = formatString
        End Sub

        ''' <summary>The bound field of the row, formatted with FormatString when one is given.</summary>
        Friend Function Format(ByVal row As Object) As String
            Dim v As Object = DataRows.Field(row, DataMember)
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If Not String.IsNullOrEmpty(FormatString) Then Return String.Format(FormatString, v)
            Return CStr(v)
        End Function
    End Class

    Public Class XRBindingCollection
        Inherits List(Of XRBinding)

        Default Public Overloads ReadOnly Property Item(ByVal propertyName As String) As XRBinding
            Get
                Return Find(Function(b) b.PropertyName = propertyName)
            End Get
        End Property
    End Class

    Public Class XRControlCollection
        Inherits List(Of XRControl)
    End Class

    Public Class XRControl
        Inherits Component

        Public Property Name As String = ""
        Public Overridable Property Text As String = ""
        Public Property Location As Point
        Public Property Size As Size
        Public Property Font As Font
        Public Property ForeColor As Color = Color.Empty
        Public Property BackColor As Color = Color.Empty
        Public Property Visible As Boolean = True
        Public Property Padding As DevExpress.XtraPrinting.PaddingInfo
        Public Property TextAlignment As DevExpress.XtraPrinting.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        Public ReadOnly Property ParentStyleUsing As New StyleUsing
        Public ReadOnly Property DataBindings As New XRBindingCollection
        Public ReadOnly Property Controls As New XRControlCollection

        Public Event BeforePrint As PrintEventHandler

        Friend Sub RaiseBeforePrint()
            ' The event arguments are dropped once the handlers return, so setting Cancel does not
            ' stop the control from printing; only Visible is checked afterwards. In DevExpress, a
            ' cancelled BeforePrint leaves the control out.
            RaiseEvent BeforePrint(Me, New PrintEventArgs())
        End Sub

        ''' <summary>What the control prints for the given data row (Nothing outside the detail band).</summary>
        Friend Overridable Function PrintText(ByVal row As Object) As String
            ' Only a binding to the Text property is used. Bindings to other properties are kept
            ' but change nothing in the output, whereas DevExpress sets each bound property from
            ' the current row.
            Dim b As XRBinding = DataBindings("Text")
            If b IsNot Nothing AndAlso row IsNot Nothing Then Return b.Format(row)
            Return Text
        End Function
    End Class

    Public Class XRLabel
        Inherits XRControl
    End Class

    Public Class XRLine
        Inherits XRControl

        Friend Overrides Function PrintText(ByVal row As Object) As String
            Return New String("-"c, Math.Max(3, Size.Width \ 8))
        End Function
    End Class

    ''' <summary>A chart placed on a report: the same chart model as ChartControl.</summary>
    Public Class XRChart
        Inherits XRControl
        Implements ISupportInitialize

        Private ReadOnly Chart As New DevExpress.XtraCharts.ChartControl

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property Diagram As DevExpress.XtraCharts.Diagram
            Get
                Return Chart.Diagram
            End Get
            Set(ByVal value As DevExpress.XtraCharts.Diagram)
                Chart.Diagram = value
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return Chart.DataSource
            End Get
            Set(ByVal value As Object)
                Chart.DataSource = value
            End Set
        End Property

        Public Property DataAdapter As Object
            Get
                Return Chart.DataAdapter
            End Get
            Set(ByVal value As Object)
                Chart.DataAdapter = value
            End Set
        End Property

        Public Property PaletteName As String
            Get
                Return Chart.PaletteName
            End Get
            Set(ByVal value As String)
                Chart.PaletteName = value
            End Set
        End Property

        Public ReadOnly Property PaletteRepository As DevExpress.XtraCharts.PaletteRepository
            Get
                Return Chart.PaletteRepository
            End Get
        End Property

        Public ReadOnly Property Series As DevExpress.XtraCharts.SeriesCollection
            Get
                Return Chart.Series
            End Get
        End Property

        Public Property SeriesSerializable As DevExpress.XtraCharts.Series()
            Get
                Return Chart.SeriesSerializable
            End Get
            Set(ByVal value As DevExpress.XtraCharts.Series())
                Chart.SeriesSerializable = value
            End Set
        End Property

        Public ReadOnly Property SeriesTemplate As DevExpress.XtraCharts.Series
            Get
                Return Chart.SeriesTemplate
            End Get
        End Property

        Public ReadOnly Property Titles As DevExpress.XtraCharts.ChartTitleCollection
            Get
                Return Chart.Titles
            End Get
        End Property

        Public ReadOnly Property Legend As DevExpress.XtraCharts.Legend
            Get
                Return Chart.Legend
            End Get
        End Property

        Friend Overrides Function PrintText(ByVal row As Object) As String
            Return Chart.ToString()
        End Function
    End Class

    ''' <summary>Places a Windows Forms control (a chart, a label, a panel of labels) on a report.</summary>
    Public Class WinControlContainer
        Inherits XRControl

        Public Property WinControl As Control

        Friend Overrides Function PrintText(ByVal row As Object) As String
            Return ControlText(WinControl)
        End Function

        Private Shared Function ControlText(ByVal c As Control) As String
            If c Is Nothing Then Return ""
            If TypeOf c Is DevExpress.XtraCharts.ChartControl Then Return c.ToString()
            Dim parts As New List(Of String)
            If c.Text <> "" Then parts.Add(c.Text)
            Dim children As New List(Of Control)
            For Each child As Control In c.Controls
                children.Add(child)
            Next
            children.Sort(Function(a, b) If(a.Top <> b.Top, a.Top.CompareTo(b.Top), a.Left.CompareTo(b.Left)))
            For Each child As Control In children
                Dim t As String = ControlText(child)
                If t <> "" Then parts.Add(t)
            Next
            Return String.Join(" ", parts.ToArray())
        End Function
    End Class

    Public Class GroupField
        Public Property FieldName As String
        Public Property SortOrder As XRColumnSortOrder

        Public Sub New(ByVal fieldName As String, ByVal sortOrder As XRColumnSortOrder)
            Me.FieldName = fieldName
            Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GroupFieldCollection
        Inherits List(Of GroupField)
    End Class

    Public Class Band
        Inherits XRControl
        Public Property Height As Integer
        Public Property KeepTogether As Boolean
    End Class

    Public Class DetailBand
        Inherits Band
        Public ReadOnly Property SortFields As New GroupFieldCollection
    End Class

    Public Class GroupHeaderBand
        Inherits Band
        Public ReadOnly Property GroupFields As New GroupFieldCollection
    End Class

    Public Class GroupFooterBand
        Inherits Band
    End Class

    Public Class PageHeaderBand
        Inherits Band
    End Class

    Public Class ReportHeaderBand
        Inherits Band
    End Class

    Public Class BandCollection
        Inherits List(Of Band)
    End Class

    Public Class XtraReport
        Inherits Component
        Implements ISupportInitialize

        Public ReadOnly Property Bands As New BandCollection
        Public Property DataSource As Object
        Public Property DataAdapter As Object
        Public Property DataMember As String = ""
        Public Property Margins As New Margins(100, 100, 100, 100)
        Public Property Name As String = ""

        ''' <summary>The text that the last preview showed.</summary>
        Public ReadOnly Property PreviewText As String = ""

        Public Event BeforePrint As PrintEventHandler

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Sub ShowPreview()
            PreviewWindow().Show()
        End Sub

        Public Sub ShowPreviewDialog()
            Using f As Form = PreviewWindow()
                f.ShowDialog()
            End Using
        End Sub

        Private Function PreviewWindow() As Form
            _PreviewText = CreateText()
            Dim f As New Form()
            f.Text = "Print Preview"
            f.Name = "ReportPreview"
            f.Tag = Me
            f.Size = New Size(800, 600)
            f.StartPosition = FormStartPosition.CenterScreen
            Dim box As New TextBox()
            box.Name = "txtReport"
            box.Multiline = True
            box.ReadOnly = True
            box.ScrollBars = ScrollBars.Both
            box.WordWrap = False
            box.Font = New Font(FontFamily.GenericMonospace, 9)
            box.Dock = DockStyle.Fill
            box.Text = _PreviewText.Replace(vbLf, vbCrLf)
            f.Controls.Add(box)
            Return f
        End Function

        Private Function BandsOf(Of T As Band)() As List(Of T)
            Dim found As New List(Of T)
            For Each b As Band In Bands
                If TypeOf b Is T Then found.Add(CType(b, T))
            Next
            Return found
        End Function

        ''' <summary>Raises BeforePrint, then writes every band's controls as lines of text.</summary>
        Private Function CreateText() As String
            ' As with the controls, setting Cancel on these arguments has no effect here, and the
            ' text is built anyway. In DevExpress, cancelling the report's BeforePrint stops the
            ' document from being created.
            RaiseEvent BeforePrint(Me, New PrintEventArgs())
            Dim sb As New StringBuilder

            For Each b As Band In BandsOf(Of ReportHeaderBand)()
                WriteBand(sb, b, Nothing)
            Next
            For Each b As Band In BandsOf(Of PageHeaderBand)()
                WriteBand(sb, b, Nothing)
            Next

            ' Rows sorted by the group fields, then by the detail band's sort fields.
            Dim headers As List(Of GroupHeaderBand) = BandsOf(Of GroupHeaderBand)()
            Dim details As List(Of DetailBand) = BandsOf(Of DetailBand)()
            Dim footers As List(Of GroupFooterBand) = BandsOf(Of GroupFooterBand)()
            Dim groupFields As New List(Of GroupField)
            For Each h As GroupHeaderBand In headers
                groupFields.AddRange(h.GroupFields)
            Next
            Dim sortFields As New List(Of GroupField)(groupFields)
            For Each d As DetailBand In details
                sortFields.AddRange(d.SortFields)
            Next
            Dim rows As List(Of Object) = DataRows.Read(DataSource, DataMember)
            rows = SortRows(rows, sortFields)

            Dim lastKey As String = Nothing
            For Each row As Object In rows
                ' All group headers share one combined key. When any group field changes, every
                ' footer and every header is written again. DevExpress treats each GroupHeaderBand
                ' as its own nested level, so an outer header repeats only when its own fields
                ' change.
                Dim key As String = GroupKey(row, groupFields)
                If groupFields.Count > 0 AndAlso key <> lastKey Then
                    If lastKey IsNot Nothing Then
                        For Each f As Band In footers
                            WriteBand(sb, f, Nothing)
                        Next
                    End If
                    For Each h As Band In headers
                        WriteBand(sb, h, row)
                    Next
                    lastKey = key
                End If
                For Each d As Band In details
                    WriteBand(sb, d, row)
                Next
            Next
            If lastKey IsNot Nothing OrElse groupFields.Count = 0 Then
                For Each f As Band In footers
                    WriteBand(sb, f, Nothing)
                Next
            End If
            Return sb.ToString()
        End Function

        Private Shared Function GroupKey(ByVal row As Object, ByVal fields As List(Of GroupField)) As String
            Dim parts As New List(Of String)
            For Each g As GroupField In fields
                parts.Add(CStr(If(DataRows.Field(row, g.FieldName), "")))
            Next
            Return String.Join(ChrW(1), parts.ToArray())
        End Function

        Private Shared Function SortRows(ByVal rows As List(Of Object), ByVal fields As List(Of GroupField)) As List(Of Object)
            Dim sorted As New List(Of Object)(rows)
            If fields.Count = 0 Then Return sorted
            ' A stable insertion sort keeps the source order between equal keys.
            For i As Integer = 1 To sorted.Count - 1
                Dim cur As Object = sorted(i)
                Dim j As Integer = i - 1
                While j >= 0 AndAlso CompareRows(sorted(j), cur, fields) > 0
                    sorted(j + 1) = sorted(j)
                    j -= 1
                End While
                sorted(j + 1) = cur
            Next
            Return sorted
        End Function

        Private Shared Function CompareRows(ByVal a As Object, ByVal b As Object, ByVal fields As List(Of GroupField)) As Integer
            For Each g As GroupField In fields
                If g.SortOrder = XRColumnSortOrder.None Then Continue For
                Dim va As Object = DataRows.Field(a, g.FieldName)
                Dim vb As Object = DataRows.Field(b, g.FieldName)
                Dim c As Integer
                If va Is Nothing OrElse IsDBNull(va) Then
                    c = If(vb Is Nothing OrElse IsDBNull(vb), 0, -1)
                ElseIf vb Is Nothing OrElse IsDBNull(vb) Then
                    c = 1
                ElseIf TypeOf va Is IComparable AndAlso va.GetType() Is vb.GetType() Then
                    c = CType(va, IComparable).CompareTo(vb)
                Else
                    c = String.Compare(CStr(va), CStr(vb), StringComparison.CurrentCulture)
                End If
                If g.SortOrder = XRColumnSortOrder.Descending Then c = -c
                If c <> 0 Then Return c
            Next
            Return 0
        End Function

        ''' <summary>
        ''' Raises the band's and its controls' BeforePrint, then writes the visible controls
        ''' top to bottom; controls whose tops lie within a few points share one line.
        ''' </summary>
        Private Shared Sub WriteBand(ByVal sb As StringBuilder, ByVal band As Band, ByVal row As Object)
            band.RaiseBeforePrint()
            If Not band.Visible Then Return
            Dim items As New List(Of XRControl)
            For Each c As XRControl In band.Controls
                c.RaiseBeforePrint()
                If c.Visible Then items.Add(c)
            Next
            items.Sort(Function(a, b) If(a.Location.Y <> b.Location.Y, a.Location.Y.CompareTo(b.Location.Y), a.Location.X.CompareTo(b.Location.X)))

            Dim line As New List(Of XRControl)
            Dim flush = Sub()
                            If line.Count = 0 Then Return
                            line.Sort(Function(a, b) a.Location.X.CompareTo(b.Location.X))
                            Dim texts As New List(Of String)
                            For Each c As XRControl In line
                                Dim t As String = c.PrintText(row)
                                If t <> "" Then texts.Add(t)
                            Next
                            If texts.Count > 0 Then sb.AppendLine(String.Join(" ", texts.ToArray()))
                            line.Clear()
                        End Sub
            For Each c As XRControl In items
                If line.Count > 0 AndAlso c.Location.Y - line(0).Location.Y > 4 Then flush()
                line.Add(c)
            Next
            flush()
        End Sub
    End Class

End Namespace
