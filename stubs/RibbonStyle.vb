' Stand-in for RibbonStyle, the ribbon-look menu button (RibbonMenuButton) with its colour,
' arrow, split and image-placement settings. Written from what the program's designer code sets.
' Plain: a working Button (Click, Text, Image, ContextMenuStrip). The ribbon colours, arrow and
' split settings are kept but drawn as an ordinary button; the image placement is honoured.
Namespace RibbonStyle

    Public Class RibbonMenuButton
        Inherits Button

        Public Enum e_arrow
            none
            ToDown
            center
        End Enum

        Public Enum e_groupPos
            none
        End Enum

        Public Enum e_imagelocation
            top
            bottom
            left
            right
        End Enum

        Public Enum e_showbase
            yes
            rectangle
        End Enum

        Public Enum e_splitbutton
            no
            none
        End Enum

        Private m_ImageLocation As e_imagelocation = e_imagelocation.left

        Public Property Arrow() As e_arrow = e_arrow.none
        Public Property GroupPos() As e_groupPos = e_groupPos.none
        Public Property ShowBase() As e_showbase = e_showbase.yes
        Public Property SplitButton() As e_splitbutton = e_splitbutton.no
        Public Property SplitDistance() As Integer
        Public Property ColorBase() As Color
        Public Property ColorBaseStroke() As Color
        Public Property ColorOn() As Color
        Public Property ColorOnStroke() As Color
        Public Property ColorPress() As Color
        Public Property ColorPressStroke() As Color
        Public Property FadingSpeed() As Integer
        Public Property ImageOffset() As Integer
        Public Property IsPressed() As Boolean
        Public Property KeepPress() As Boolean
        Public Property MaxImageSize() As Point
        Public Property MenuPos() As Point
        Public Property Radius() As Integer
        Public Property Title() As String = ""

        ''' <summary>Where the image sits against the text.</summary>
        Public Property ImageLocation() As e_imagelocation
            Get
                Return m_ImageLocation
            End Get
            Set(ByVal value As e_imagelocation)
                m_ImageLocation = value
                Select Case value
                    Case e_imagelocation.top
                        TextImageRelation = TextImageRelation.ImageAboveText
                    Case e_imagelocation.bottom
                        TextImageRelation = TextImageRelation.TextAboveImage
                    Case e_imagelocation.right
                        TextImageRelation = TextImageRelation.TextBeforeImage
                    Case Else
                        TextImageRelation = TextImageRelation.ImageBeforeText
                End Select
            End Set
        End Property
    End Class

End Namespace
