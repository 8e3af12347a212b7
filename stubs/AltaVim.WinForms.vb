' Stand-in for AltaVim.WinForms, the themed tree view with check boxes (ExtendedTreeView,
' ExtendedTreeNode on NodeBase, Themes.DefaultTreeViewTheme). Written from what the program calls.
' A working tree built on the WinForms TreeView: check boxes, expand/collapse, selection, Click
' and DoubleClick. Checking a node by hand checks or clears the nodes under it and keeps each
' parent checked while any of its children is. Nodes(i) past the end answers Nothing, as the
' program's loops rely on. The theme keeps its settings and gives the tree its back colour and
' plus/minus setting.
Imports System.Drawing.Drawing2D

Namespace AltaVim.WinForms

    ''' <summary>A node's children: the TreeNodeCollection underneath, indexed without throwing.</summary>
    Public Class NodeCollection
        Implements IEnumerable

        Private ReadOnly m_Inner As TreeNodeCollection

        Friend Sub New(ByVal inner As TreeNodeCollection)
            m_Inner = inner
        End Sub

        ''' <summary>The node at index, or Nothing when there is none.</summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ExtendedTreeNode
            Get
                If index < 0 OrElse index >= m_Inner.Count Then Return Nothing
                Return TryCast(m_Inner(index), ExtendedTreeNode)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_Inner.Count
            End Get
        End Property

        Public Function Add(ByVal node As NodeBase) As Integer
            Return m_Inner.Add(node)
        End Function

        Public Sub AddRange(ByVal nodes As NodeBase())
            For Each n As NodeBase In nodes
                m_Inner.Add(n)
            Next
        End Sub

        Public Sub Remove(ByVal node As NodeBase)
            m_Inner.Remove(node)
        End Sub

        Public Sub Clear()
            m_Inner.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Inner.GetEnumerator()
        End Function
    End Class

    Public Class NodeBase
        Inherits TreeNode

        Private m_Nodes As NodeCollection

        Public Sub New()
        End Sub

        Public Shadows ReadOnly Property Nodes() As NodeCollection
            Get
                If m_Nodes Is Nothing Then m_Nodes = New NodeCollection(MyBase.Nodes)
                Return m_Nodes
            End Get
        End Property

        Public Sub AppendChild(ByVal node As NodeBase)
            MyBase.Nodes.Add(node)
        End Sub
    End Class

    Public Class ExtendedTreeNode
        Inherits NodeBase

        Public Sub New()
        End Sub

        Public Sub New(ByVal children As ExtendedTreeNode())
            For Each c As ExtendedTreeNode In children
                AppendChild(c)
            Next
        End Sub

        ''' <summary>A second caption; kept, not shown.</summary>
        Public Property Label() As String = ""
        Public Property SelectedForeColor() As Color = SystemColors.HighlightText

        Public Property Expanded() As Boolean
            Get
                Return IsExpanded
            End Get
            Set(ByVal value As Boolean)
                If value Then Expand() Else Collapse()
            End Set
        End Property
    End Class

    Public Class ExtendedTreeView
        Inherits TreeView
        Implements System.ComponentModel.ISupportInitialize

        Private m_Nodes As NodeCollection
        Private m_Theme As Themes.DefaultTreeViewTheme
        Private m_Cascading As Boolean

        Public Sub New()
            CheckBoxes = True
            HideSelection = False
        End Sub

        Public Shadows ReadOnly Property Nodes() As NodeCollection
            Get
                If m_Nodes Is Nothing Then m_Nodes = New NodeCollection(MyBase.Nodes)
                Return m_Nodes
            End Get
        End Property

        Public Shadows Property SelectedNode() As ExtendedTreeNode
            Get
                Return TryCast(MyBase.SelectedNode, ExtendedTreeNode)
            End Get
            Set(ByVal value As ExtendedTreeNode)
                MyBase.SelectedNode = value
            End Set
        End Property

        Public Property Theme() As Themes.DefaultTreeViewTheme
            Get
                Return m_Theme
            End Get
            Set(ByVal value As Themes.DefaultTreeViewTheme)
                m_Theme = value
                If value IsNot Nothing Then value.Tree = Me
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnAfterCheck(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterCheck(e)
            If m_Cascading OrElse e.Node Is Nothing Then Exit Sub
            m_Cascading = True
            Try
                SetChildren(e.Node, e.Node.Checked)
                Dim parent As TreeNode = e.Node.Parent
                While parent IsNot Nothing
                    Dim anyChecked As Boolean = False
                    For Each child As TreeNode In parent.Nodes
                        If child.Checked Then anyChecked = True : Exit For
                    Next
                    If parent.Checked = anyChecked Then Exit While
                    parent.Checked = anyChecked
                    parent = parent.Parent
                End While
            Finally
                m_Cascading = False
            End Try
        End Sub

        Private Shared Sub SetChildren(ByVal node As TreeNode, ByVal value As Boolean)
            For Each child As TreeNode In node.Nodes
                If child.Checked <> value Then child.Checked = value
                SetChildren(child, value)
            Next
        End Sub
    End Class

End Namespace

Namespace AltaVim.WinForms.Themes

    ''' <summary>The tree's look. The back colour and plus/minus setting reach the tree; the rest is kept.</summary>
    Public Class DefaultTreeViewTheme
        Private m_Tree As ExtendedTreeView
        Private m_BackColor As Color = Color.White
        Private m_ShowPlusMinus As Boolean = True

        Public Property Tree() As ExtendedTreeView
            Get
                Return m_Tree
            End Get
            Set(ByVal value As ExtendedTreeView)
                m_Tree = value
                Apply()
            End Set
        End Property

        Public Property BackColor() As Color
            Get
                Return m_BackColor
            End Get
            Set(ByVal value As Color)
                m_BackColor = value
                Apply()
            End Set
        End Property

        Public Property ShowPlusMinus() As Boolean
            Get
                Return m_ShowPlusMinus
            End Get
            Set(ByVal value As Boolean)
                m_ShowPlusMinus = value
                Apply()
            End Set
        End Property

        Public Property BorderColor() As Color
        Public Property CollapseImage() As Image
        Public Property ExpandImage() As Image
        Public Property LineDashStyle() As DashStyle
        Public Property NodeBackColor() As Color
        Public Property NodeBorderColor() As Color
        Public Property SelectedNodeForeColor() As Color

        Private Sub Apply()
            If m_Tree Is Nothing Then Exit Sub
            If m_BackColor <> Color.Transparent AndAlso m_BackColor.A = 255 Then m_Tree.BackColor = m_BackColor
            m_Tree.ShowPlusMinus = m_ShowPlusMinus
        End Sub
    End Class

End Namespace
