' Stands in for the maker's check-box tree views (ESSTreeView.TreeviewStates, TELVILIOTreeView.TreeviewStates).
Namespace ESSTreeView
    ''' <summary>
    ''' Stands in for the maker's tree view with check boxes: ticking a node ticks its whole branch,
    ''' and GetCheckedNodeChildsData gives the Tags of the ticked nodes at the ends of the branches.
    ''' </summary>
    Public Class TreeviewStates
        Inherits System.Windows.Forms.TreeView

        Private mChecking As Boolean = False
        Private mStateImageList As ImageList

        ''' <summary>
        ''' The node icons the designer hands in are kept here, not given to the tree as check-box
        ''' images, so the nodes show ordinary check boxes.
        ''' </summary>
        Public Shadows Property StateImageList As ImageList
            Get
                Return mStateImageList
            End Get
            Set(ByVal value As ImageList)
                mStateImageList = value
            End Set
        End Property

        Protected Overrides Sub OnAfterCheck(ByVal e As TreeViewEventArgs)
            If Not mChecking Then
                mChecking = True
                Try
                    SetChildren(e.Node, e.Node.Checked)
                Finally
                    mChecking = False
                End Try
            End If
            MyBase.OnAfterCheck(e)
        End Sub

        Private Sub SetChildren(ByVal nd As TreeNode, ByVal Checked As Boolean)
            For Each child As TreeNode In nd.Nodes
                child.Checked = Checked
                SetChildren(child, Checked)
            Next
        End Sub

        ''' <summary>The Tags of the ticked nodes that have no children, in tree order.</summary>
        Public Function GetCheckedNodeChildsData() As ArrayList
            Dim lst As New ArrayList
            AddChecked(Nodes, lst)
            Return lst
        End Function

        Private Sub AddChecked(ByVal nds As TreeNodeCollection, ByVal lst As ArrayList)
            For Each nd As TreeNode In nds
                If nd.Nodes.Count = 0 Then
                    If nd.Checked Then lst.Add(nd.Tag)
                Else
                    AddChecked(nd.Nodes, lst)
                End If
            Next
        End Sub
    End Class
End Namespace

Namespace TELVILIOTreeView
    ''' <summary>The same tree view under its second name.</summary>
    Public Class TreeviewStates
        Inherits ESSTreeView.TreeviewStates
    End Class
End Namespace
