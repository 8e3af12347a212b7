' Stand-in for AquaControls, the round dial gauge (AquaGauge) that the quiz uses as its exam
' countdown. Written from what the program sets on it. Plain: a dial with the scale's divisions,
' a needle at Value between MinValue and MaxValue, the DialText, and the lblTime label on its
' upper part, above the hub, that the quiz writes the remaining time into.
Imports System.Drawing.Drawing2D

Namespace AquaControls

    Public Class AquaGauge
        Inherits UserControl

        ''' <summary>The time label on the dial's face; the quiz writes the remaining time here.</summary>
        Public WithEvents lblTime As Label

        Private m_Value As Single
        Private m_MinValue As Single
        Private m_MaxValue As Single = 100
        Private m_DialColor As Color = Color.Lavender
        Private m_DialText As String
        Private m_NoOfDivisions As Integer = 10
        Private m_NoOfSubDivisions As Integer = 3

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            lblTime = New Label()
            lblTime.AutoSize = False
            lblTime.BackColor = Color.Transparent
            lblTime.TextAlign = ContentAlignment.MiddleCenter
            lblTime.Text = "0:00"
            Controls.Add(lblTime)
            Size = New Size(150, 150)
            PlaceTimeLabel()
        End Sub

        Public Property Value() As Single
            Get
                Return m_Value
            End Get
            Set(ByVal value As Single)
                m_Value = value
                Invalidate()
            End Set
        End Property

        Public Property MinValue() As Single
            Get
                Return m_MinValue
            End Get
            Set(ByVal value As Single)
                m_MinValue = value
                Invalidate()
            End Set
        End Property

        Public Property MaxValue() As Single
            Get
                Return m_MaxValue
            End Get
            Set(ByVal value As Single)
                m_MaxValue = value
                Invalidate()
            End Set
        End Property

        Public Property DialColor() As Color
            Get
                Return m_DialColor
            End Get
            Set(ByVal value As Color)
                m_DialColor = value
                Invalidate()
            End Set
        End Property

        Public Property DialText() As String
            Get
                Return m_DialText
            End Get
            Set(ByVal value As String)
                m_DialText = value
                Invalidate()
            End Set
        End Property

        Public Property NoOfDivisions() As Integer
            Get
                Return m_NoOfDivisions
            End Get
            Set(ByVal value As Integer)
                m_NoOfDivisions = Math.Max(1, value)
                Invalidate()
            End Set
        End Property

        Public Property NoOfSubDivisions() As Integer
            Get
                Return m_NoOfSubDivisions
            End Get
            Set(ByVal value As Integer)
                m_NoOfSubDivisions = Math.Max(1, value)
                Invalidate()
            End Set
        End Property

        ''' <summary>
        ''' In this stub these three values are only stored, and OnPaint draws neither a gloss nor a
        ''' threshold band. The AquaGauge control uses them to draw those parts of its dial.
        ''' </summary>
        Public Property Glossiness() As Single
        Public Property RecommendedValue() As Single
        Public Property ThresholdPercent() As Single

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            PlaceTimeLabel()
        End Sub

        Protected Overrides Sub OnForeColorChanged(ByVal e As EventArgs)
            MyBase.OnForeColorChanged(e)
            If lblTime IsNot Nothing Then lblTime.ForeColor = ForeColor
        End Sub

        Private Sub PlaceTimeLabel()
            If lblTime Is Nothing Then Exit Sub
            Dim w As Integer = Math.Max(20, Width \ 2)
            lblTime.Size = New Size(w, Math.Max(14, Height \ 8))
            lblTime.Location = New Point((Width - w) \ 2, Height \ 3)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim size As Integer = Math.Min(Width, Height) - 4
            If size < 10 Then Exit Sub
            Dim dial As New Rectangle((Width - size) \ 2, (Height - size) \ 2, size, size)
            Dim cx As Single = dial.Left + size / 2.0F
            Dim cy As Single = dial.Top + size / 2.0F
            Dim r As Single = size / 2.0F
            Using b As New SolidBrush(m_DialColor), p As New Pen(ForeColor, 2)
                g.FillEllipse(b, dial)
                g.DrawEllipse(p, dial)
            End Using
            ' The scale runs over 270 degrees, from the lower left round to the lower right.
            Const startAngle As Single = 135.0F
            Const sweep As Single = 270.0F
            Dim steps As Integer = m_NoOfDivisions * m_NoOfSubDivisions
            Using tick As New Pen(ForeColor, 1), font As New Font("Arial", Math.Max(6.0F, size / 18.0F)), brush As New SolidBrush(ForeColor)
                For i As Integer = 0 To steps
                    Dim a As Double = (startAngle + sweep * i / steps) * Math.PI / 180
                    Dim major As Boolean = (i Mod m_NoOfSubDivisions = 0)
                    Dim inner As Single = If(major, r * 0.8F, r * 0.87F)
                    g.DrawLine(tick, cx + CSng(Math.Cos(a)) * inner, cy + CSng(Math.Sin(a)) * inner, cx + CSng(Math.Cos(a)) * r * 0.95F, cy + CSng(Math.Sin(a)) * r * 0.95F)
                    If major Then
                        Dim v As Single = m_MinValue + (m_MaxValue - m_MinValue) * i / steps
                        Dim s As String = CStr(Math.Round(v, 1))
                        Dim sz As SizeF = g.MeasureString(s, font)
                        g.DrawString(s, font, brush, cx + CSng(Math.Cos(a)) * r * 0.65F - sz.Width / 2, cy + CSng(Math.Sin(a)) * r * 0.65F - sz.Height / 2)
                    End If
                Next
                If Not String.IsNullOrEmpty(m_DialText) Then
                    Dim sz As SizeF = g.MeasureString(m_DialText, font)
                    g.DrawString(m_DialText, font, brush, cx - sz.Width / 2, cy - r * 0.4F)
                End If
            End Using
            Dim range As Single = m_MaxValue - m_MinValue
            Dim fraction As Single = If(range <= 0, 0, (Math.Max(m_MinValue, Math.Min(m_MaxValue, m_Value)) - m_MinValue) / range)
            Dim needle As Double = (startAngle + sweep * fraction) * Math.PI / 180
            Using p As New Pen(Color.Red, 2)
                g.DrawLine(p, cx, cy, cx + CSng(Math.Cos(needle)) * r * 0.75F, cy + CSng(Math.Sin(needle)) * r * 0.75F)
            End Using
            g.FillEllipse(Brushes.DimGray, cx - 4, cy - 4, 8, 8)
        End Sub
    End Class

End Namespace
