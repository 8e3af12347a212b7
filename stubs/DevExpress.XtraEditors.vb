' Stand-in for the DevExpress editors and utilities (namespaces DevExpress.XtraEditors,
' DevExpress.Utils and DevExpress.LookAndFeel), written from the program's own calls.
' LabelControl is a Label and PanelControl a Panel; their Appearance settings apply to the
' control (colours, font, horizontal alignment). ToolTipController keeps the super tips it is
' given, shows them as ordinary tool tips, and ShowHint/HideHint show and hide a small window
' with the tip's lines at a screen point.
Imports System.ComponentModel

Namespace DevExpress.Utils

    Public Enum DefaultBoolean
        [True]
        [False]
        [Default]
    End Enum

    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum

    Public Enum ToolTipIconSize
        Large
        Small
    End Enum

    Public Enum ToolTipType
        [Default]
        Standard
        SuperTip
    End Enum

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Friend Owner As AppearanceObject
        Private m_HAlignment As HorzAlignment = HorzAlignment.Default

        Public Property HAlignment As HorzAlignment
            Get
                Return m_HAlignment
            End Get
            Set(ByVal value As HorzAlignment)
                m_HAlignment = value
                If Owner IsNot Nothing Then Owner.Apply()
            End Set
        End Property
    End Class

    ''' <summary>Colours, font and text options; applied to the owning control when it has one.</summary>
    Public Class AppearanceObject
        Private ReadOnly m_Owner As Control
        Private m_BackColor As Color = Color.Empty
        Private m_ForeColor As Color = Color.Empty
        Private m_Font As Font

        Public Property GradientMode As System.Drawing.Drawing2D.LinearGradientMode
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions

        Public Sub New()
            Me.New(Nothing)
        End Sub

        Friend Sub New(ByVal owner As Control)
            m_Owner = owner
            TextOptions.Owner = Me
        End Sub

        Public Property BackColor As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                m_BackColor = value
                Apply()
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return m_ForeColor
            End Get
            Set(ByVal value As Color)
                m_ForeColor = value
                Apply()
            End Set
        End Property

        Public Property Font As Font
            Get
                Return m_Font
            End Get
            Set(ByVal value As Font)
                m_Font = value
                Apply()
            End Set
        End Property

        Friend Sub Apply()
            If m_Owner Is Nothing Then Return
            ' Options is not read here, so a colour, font or alignment that has been set is
            ' applied even when its Use flag is False. In DevExpress, clearing UseBackColor,
            ' UseForeColor, UseFont or UseTextOptions makes the control ignore that setting.
            If Not m_BackColor.IsEmpty Then m_Owner.BackColor = m_BackColor
            If Not m_ForeColor.IsEmpty Then m_Owner.ForeColor = m_ForeColor
            If m_Font IsNot Nothing Then m_Owner.Font = m_Font
            If TypeOf m_Owner Is Label Then
                Select Case TextOptions.HAlignment
                    Case HorzAlignment.Center
                        CType(m_Owner, Label).TextAlign = ContentAlignment.MiddleCenter
                    Case HorzAlignment.Far
                        CType(m_Owner, Label).TextAlign = ContentAlignment.MiddleRight
                    Case HorzAlignment.Near
                        CType(m_Owner, Label).TextAlign = ContentAlignment.MiddleLeft
                End Select
            End If
        End Sub
    End Class

    Public Class ToolTipItem
        Public Property Text As String = ""
    End Class

    Public Class ToolTipTitleItem
        Inherits ToolTipItem
    End Class

    Public Class ToolTipItemCollection
        Inherits List(Of ToolTipItem)

        Public Overloads Sub Add(ByVal item As ToolTipItem)
            MyBase.Add(item)
        End Sub

        Public Overloads Function Add(ByVal text As String) As ToolTipItem
            Dim item As New ToolTipItem With {.Text = text}
            MyBase.Add(item)
            Return item
        End Function
    End Class

    Public Class SuperToolTip
        Public ReadOnly Property Items As New ToolTipItemCollection

        Public Overrides Function ToString() As String
            Dim lines As New List(Of String)
            For Each i As ToolTipItem In Items
                lines.Add(i.Text)
            Next
            Return String.Join(Environment.NewLine, lines.ToArray())
        End Function
    End Class

    Public Class ToolTipControllerShowEventArgs
        Inherits EventArgs
        Public Property SuperTip As SuperToolTip
        Public Property ToolTipType As ToolTipType = ToolTipType.Default
        Public Property ToolTip As String = ""
    End Class

    Public Class ToolTipController
        Inherits Component

        Private ReadOnly m_Tips As New ToolTip
        Private ReadOnly m_SuperTips As New Dictionary(Of Control, SuperToolTip)
        Private ReadOnly m_AllowHtml As New Dictionary(Of Control, DefaultBoolean)
        Private m_HintWindow As Form

        ''' <summary>
        ''' These AppearanceObjects are built without an owner control, so their colours and font
        ''' never reach the tool tips or the hint window. DevExpress paints its tips with them.
        ''' </summary>
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceTitle As New AppearanceObject
        Public Property IconSize As ToolTipIconSize = ToolTipIconSize.Small
        Public Property Rounded As Boolean
        Public Property RoundRadius As Integer = 7
        Public Property ToolTipType As ToolTipType = ToolTipType.Default
        ''' <summary>
        ''' Active is only stored, and setting it to False does not stop m_Tips from showing tips.
        ''' In DevExpress, a controller that is not active shows no tips.
        ''' </summary>
        Public Property Active As Boolean = True

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property InitialDelay As Integer
            Get
                Return m_Tips.InitialDelay
            End Get
            Set(ByVal value As Integer)
                m_Tips.InitialDelay = value
            End Set
        End Property

        Public Property ReshowDelay As Integer
            Get
                Return m_Tips.ReshowDelay
            End Get
            Set(ByVal value As Integer)
                m_Tips.ReshowDelay = value
            End Set
        End Property

        Public Sub SetSuperTip(ByVal control As Control, ByVal superTip As SuperToolTip)
            If control Is Nothing Then Return
            If superTip Is Nothing Then
                m_SuperTips.Remove(control)
                m_Tips.SetToolTip(control, Nothing)
            Else
                m_SuperTips(control) = superTip
                m_Tips.SetToolTip(control, superTip.ToString())
            End If
        End Sub

        Public Sub SetAllowHtmlText(ByVal control As Control, ByVal value As DefaultBoolean)
            ' The value is stored but never read, so HTML tags in tip text show as literal text.
            ' DevExpress renders them when the value is True.
            If control IsNot Nothing Then m_AllowHtml(control) = value
        End Sub

        ''' <summary>Shows the tip's text in a small window at the given screen point.</summary>
        Public Sub ShowHint(ByVal args As ToolTipControllerShowEventArgs, ByVal location As Point)
            If args Is Nothing Then Return
            Active = True
            Dim text As String = If(args.SuperTip IsNot Nothing, args.SuperTip.ToString(), args.ToolTip)
            If m_HintWindow Is Nothing OrElse m_HintWindow.IsDisposed Then
                m_HintWindow = New HintWindow()
                m_HintWindow.FormBorderStyle = FormBorderStyle.None
                m_HintWindow.ShowInTaskbar = False
                m_HintWindow.StartPosition = FormStartPosition.Manual
                m_HintWindow.TopMost = True
                m_HintWindow.BackColor = SystemColors.Info
                Dim lbl As New Label()
                lbl.AutoSize = True
                lbl.Padding = New Padding(4)
                m_HintWindow.Controls.Add(lbl)
            End If
            Dim label As Label = CType(m_HintWindow.Controls(0), Label)
            label.Text = text
            m_HintWindow.Location = New Point(location.X + 12, location.Y + 12)
            m_HintWindow.ClientSize = label.PreferredSize
            m_HintWindow.Show()
        End Sub

        ''' <summary>
        ''' A hint takes no focus, so the control under the mouse keeps it (and its LostFocus does
        ''' not hide the hint). Mono focuses a form it shows unless the form is disabled.
        ''' </summary>
        Private Class HintWindow
            Inherits Form

            Public Sub New()
                Enabled = False
            End Sub
        End Class

        Public Sub HideHint()
            If m_HintWindow IsNot Nothing AndAlso Not m_HintWindow.IsDisposed Then m_HintWindow.Hide()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                m_Tips.Dispose()
                If m_HintWindow IsNot Nothing Then m_HintWindow.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace

Namespace DevExpress.LookAndFeel

    Public Enum LookAndFeelStyle
        Flat
        UltraFlat
        Style3D
        Office2003
        Skin
    End Enum

    Public Class UserLookAndFeel
        Public Property SkinName As String = ""
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Class LabelControl
        Inherits Label

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject

        Public Sub New()
            Appearance = New DevExpress.Utils.AppearanceObject(Me)
            AutoSize = True
        End Sub
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject
        ''' <summary>
        ''' LookAndFeel is only stored: its skin name and style do not change how this panel draws,
        ''' as they do in DevExpress.
        ''' </summary>
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub New()
            Appearance = New DevExpress.Utils.AppearanceObject(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
