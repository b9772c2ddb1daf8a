' Stands in for the maker's TreeView_LopBSKT: the supplementary-knowledge (BSKT) classes of the round
' chosen in its box, by subject. Picking a node sets the properties and raises TreeNodeSelected_.
Imports ESS.Bussines

Public Class TreeView_LopBSKT
    Inherits System.Windows.Forms.UserControl

    Public Event TreeNodeSelected_()

    Friend WithEvents cmbID_dot_tuyen As New ComboBox With {.Name = "cmbID_dot_tuyen", .Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents trvLop As New TreeView With {.Name = "trvLop", .Dock = DockStyle.Fill, .HideSelection = False}
    Private Loader As Boolean = False

    Public Property ID_lop_bskt As Integer = 0
    Public Property ID_mon As Integer = 0
    Public Property ID_mon_bskt As Integer = 0
    Public Property ID_chuyen_nganh As Integer = 0
    Public Property Ten_lop_hp As String = ""
    Public Property Ten_mon As String = ""

    Public Sub New()
        Controls.Add(trvLop)
        Controls.Add(cmbID_dot_tuyen)
    End Sub

    ''' <summary>Fills the round box when the control is shown in the program.</summary>
    Private Sub TreeView_LopBSKT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If DesignMode Then Exit Sub
        FillCombo(cmbID_dot_tuyen, New LopBSKT_Bussines().Load_DotTuyenSinh(), "ID_dot_tuyen", "Ten_dot")
        Loader = True
        cmbID_dot_tuyen_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>Rebuilds the tree for the chosen round: "Môn: …" nodes with their "Lớp: …" classes.</summary>
    Private Sub cmbID_dot_tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_dot_tuyen.SelectedIndexChanged
        If Not Loader Then Exit Sub
        trvLop.Nodes.Clear()
        ID_lop_bskt = 0 : ID_mon = 0 : ID_mon_bskt = 0 : ID_chuyen_nganh = 0 : Ten_lop_hp = "" : Ten_mon = ""
        If cmbID_dot_tuyen.SelectedValue Is Nothing Then Exit Sub
        Dim dt As DataTable = New LopBSKT_Bussines().Load_Treeview_LopBSKT(CInt(cmbID_dot_tuyen.SelectedValue))
        Dim ndMon As TreeNode = Nothing
        For Each dr As DataRow In dt.Rows
            If ndMon Is Nothing OrElse CType(ndMon.Tag, DataRow)("ID_mon_bskt") <> dr("ID_mon_bskt") Then
                ndMon = trvLop.Nodes.Add("Môn: " & dr("Ten_mon").ToString)
                ndMon.Tag = dr
            End If
            ndMon.Nodes.Add("Lớp: " & dr("Ten_lop_hp").ToString).Tag = dr
        Next
        trvLop.ExpandAll()
    End Sub

    ''' <summary>A class node sets the class and its subject; a subject node sets the subject only.</summary>
    Private Sub trvLop_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvLop.AfterSelect
        If e.Node Is Nothing Then Exit Sub
        Dim dr As DataRow = CType(e.Node.Tag, DataRow)
        ID_mon = dr("ID_mon")
        ID_mon_bskt = dr("ID_mon_bskt")
        ID_chuyen_nganh = If(IsDBNull(dr("ID_chuyen_nganh")), 0, dr("ID_chuyen_nganh"))
        Ten_mon = dr("Ten_mon").ToString
        If e.Node.Parent Is Nothing Then
            ID_lop_bskt = 0
            Ten_lop_hp = ""
        Else
            ID_lop_bskt = dr("ID_lop_bskt")
            Ten_lop_hp = dr("Ten_lop_hp").ToString
        End If
        RaiseEvent TreeNodeSelected_()
    End Sub
End Class
