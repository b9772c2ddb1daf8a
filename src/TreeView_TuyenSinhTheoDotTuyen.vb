' A user control that fills the trvTuyenSinh tree with three levels (system, admission year,
' admission round) from a table loaded for the current user, and exposes the selected node's
' values. HienThi_ESSTreeView_TuyenSinh must be called first; it loads the table and hands it to
' TreeView_Lop, which writes each node's values into its Tag as "#"-separated text. On selection,
' trvLop_AfterSelect parses that Tag into the m fields, then raises TreeNodeSelected_ so the host
' can read ID_he, Nam_tuyen_sinh, Ten_he and ID_dot_tuyen. The title properties build captions
' from the selected node's FullPath instead.
Imports ESS.Bussines

Public Class TreeView_TuyenSinhTheoDotTuyen
    Private mdt_tuyensinh As DataTable

    Dim mDot_thi As Integer = 0
    Dim mID_he As Integer = 0
    Dim mID_dot_tuyen As Integer = 0
    Dim mTen_he As String = ""
    Dim mNam_tuyen_sinh As Integer = 0
    Dim mDia_diem_TS As String = ""

    ''' <summary>
    ''' Holds the node highlighted last, so the next selection can restore its back colour; it
    ''' starts as a detached node, so the first restore touches nothing in the tree.
    ''' </summary>
    Dim mNode As New TreeNode
    Public Event TreeNodeSelected_ As TreeNodeSelected_EventHandler
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Private Sub trvLop_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles trvTuyenSinh.AfterSelect

        If e.Node Is Nothing Then Exit Sub

        ' The number of Tag parts tells the level: 2 means a system node ("ID_he#Ten_he"), 3 a
        ' year node ("ID_he#Nam#Ten_he"), 4 a round node ("ID_he#Nam#Ten_he#ID_dot_tuyen").
        Dim TagNode As String() = Split(e.Node.Tag, "#")

        mNode.BackColor = trvTuyenSinh.BackColor
        mNode = e.Node
        mNode.BackColor = Color.DeepSkyBlue

        e.Node.BackColor = Color.FromArgb(100, 0, 102, 204)
        ' Fields are cleared before parsing, so a shallower node reports 0 or "" for levels it
        ' lacks, e.g. a system node leaves Nam_tuyen_sinh at 0.
        mDot_thi = 0
        mID_he = 0
        mTen_he = ""
        mNam_tuyen_sinh = 0
        If TagNode.Length <= 2 Then

            If TagNode.Length >= 1 Then

                mID_he = TagNode(0)

            End If
            If TagNode.Length >= 2 Then

                mTen_he = TagNode(1)

            Else
                mTen_he = ""
            End If


            ' Each branch sets mID_dot_tuyen explicitly because it is not cleared with the other
            ' fields above.
            mID_dot_tuyen = 0

        ElseIf TagNode.Length <= 3 Then
            If TagNode.Length >= 1 Then
                mID_he = TagNode(0)
            End If
            If TagNode.Length >= 2 Then
                mNam_tuyen_sinh = TagNode(1)
            Else
                mNam_tuyen_sinh = 0
            End If
            If TagNode.Length >= 3 Then

                mTen_he = TagNode(2)

            Else
                mTen_he = ""
            End If
            mID_dot_tuyen = 0


        ElseIf TagNode.Length > 3 Then
            mID_he = TagNode(0)
            mNam_tuyen_sinh = TagNode(1)
            If TagNode.Length >= 3 Then

                mTen_he = TagNode(2)

            Else
                mTen_he = ""
            End If
            If TagNode.Length >= 4 Then
                mID_dot_tuyen = TagNode(3)
            Else
                mID_dot_tuyen = 0
            End If
        End If

        ' Raised only after all fields are set, so handlers read consistent values.
        RaiseEvent TreeNodeSelected_()
    End Sub
    Public Delegate Sub TreeNodeSelected_EventHandler()
    Public Sub HienThi_ESSTreeView_TuyenSinh()
        If trvTuyenSinh Is Nothing Then Exit Sub
        Dim lb As New Lop_Bussines
        ' The stored table is kept and exposed through dt_tuyensinh.
        mdt_tuyensinh = lb.Load_Treeview_DanhSachDotTuyenSinh_BSKT(gobjUser.UserID)
        TreeView_Lop(trvTuyenSinh, mdt_tuyensinh)
    End Sub
    ''' <summary>
    ''' Groups rows by comparing each one only with the previous row, so rows must arrive ordered by
    ''' ID_he and then Nam_tuyen_sinh; otherwise a repeated system or year gets a second node. E.g.
    ''' rows (1,2023,A),(1,2023,B),(1,2024,C),(2,2024,D) give system 1 with years 2023 (A, B) and
    ''' 2024 (C), and system 2 with its own 2024 node (D).
    ''' </summary>
    Private Sub TreeView_Lop(ByVal trvLop As TreeView, ByVal dtLop As DataTable, Optional ByVal SelectAll As Boolean = False)
        trvLop.Nodes.Clear()

        Dim dr_Lop As DataRow
        Dim vNam As Integer = 0
        Dim vID_he As Integer = 0
        ' Index of the current system node among root nodes; -1 so the first increment yields 0.
        Dim vIDNode_Nganh As Integer = -1
        Dim vIDNode_Nam As Integer = -1
        ' Index of the next round node under the current year node; reset to 0 whenever a year
        ' node is created.
        Dim SelectedID As Integer = -1
        Dim SelectedLop As Boolean = False
        Dim mNode As System.Windows.Forms.TreeNode = Nothing

        For Each dr_Lop In dtLop.Rows

            If vID_he = dr_Lop("ID_He") Then

            Else

                vIDNode_Nganh = vIDNode_Nganh + 1
                trvLop.Nodes.Add("Hệ: " & dr_Lop("Ten_he"))
                trvLop.Nodes(vIDNode_Nganh).Tag = dr_Lop("ID_he") & "#" & dr_Lop("Ten_he").ToString
                trvLop.Nodes(vIDNode_Nganh).ImageIndex = 1
                trvLop.Nodes(vIDNode_Nganh).SelectedImageIndex = 1
                trvLop.Nodes(vIDNode_Nganh).Expand()
                ' Resetting vNam forces a new year node under the new system even if the year
                ' matches the previous row, as with 2024 in the example above.
                vIDNode_Nam = -1
                vNam = 0
            End If

            If vNam = dr_Lop("Nam_tuyen_sinh") Then

            Else

                vIDNode_Nam = vIDNode_Nam + 1

                trvLop.Nodes(vIDNode_Nganh).Nodes.Add("Năm: " & dr_Lop("Nam_tuyen_sinh"))
                trvLop.Nodes(vIDNode_Nganh).Nodes(vIDNode_Nam).Tag = dr_Lop("ID_he").ToString & "#" & dr_Lop("Nam_tuyen_sinh") & "#" & dr_Lop("Ten_he").ToString
                trvLop.Nodes(vIDNode_Nganh).Nodes(vIDNode_Nam).ImageIndex = 1
                trvLop.Nodes(vIDNode_Nganh).Nodes(vIDNode_Nam).SelectedImageIndex = 1
                SelectedID = 0
            End If
            trvLop.Nodes(vIDNode_Nganh).Nodes(vIDNode_Nam).Nodes.Add("Đợt: " & dr_Lop("Ten_dot"))
            ' The round Tag carries every value AfterSelect needs, so selecting a round gives all
            ' four properties.
            trvLop.Nodes(vIDNode_Nganh).Nodes(vIDNode_Nam).Nodes(SelectedID).Tag = dr_Lop("ID_he") & "#" & dr_Lop("Nam_tuyen_sinh") & "#" & dr_Lop("Ten_he").ToString & "#" & dr_Lop("ID_dot_tuyen").ToString
            trvLop.Nodes(vIDNode_Nganh).Nodes(vIDNode_Nam).Nodes(SelectedID).ImageIndex = 1
            trvLop.Nodes(vIDNode_Nganh).Nodes(vIDNode_Nam).Nodes(SelectedID).SelectedImageIndex = 1
            SelectedID += 1

            '----- Set ID Node ------
            vID_he = dr_Lop("ID_he")
            vNam = dr_Lop("Nam_tuyen_sinh")

        Next

    End Sub
    Private Sub TreeView_TuyenSinh_TreeNodeSelected_() Handles Me.TreeNodeSelected_

    End Sub

    ''' <summary>
    ''' Setting this only replaces the stored table; it does not rebuild the tree.
    ''' </summary>
    Public Property dt_tuyensinh As DataTable
        Get
            Return mdt_tuyensinh
        End Get
        Set(value As DataTable)
            mdt_tuyensinh = value
        End Set
    End Property


    Public ReadOnly Property ID_dot_tuyen As Integer
        Get
            Return mID_dot_tuyen
        End Get
    End Property

    Public ReadOnly Property ID_he As Integer
        Get
            Return mID_he
        End Get
    End Property

    Public ReadOnly Property Ten_he As String
        Get
            Return mTen_he
        End Get
    End Property

    Public ReadOnly Property Nam_tuyen_sinh As Integer
        Get
            Return mNam_tuyen_sinh
        End Get
    End Property

    ''' <summary>
    ''' Returns the value cleared on each selection; nothing shown assigns it elsewhere.
    ''' </summary>
    Public ReadOnly Property Dot_thi As Integer
        Get
            Return mDot_thi
        End Get
    End Property

    ''' <summary>
    ''' Needs a selected node, since SelectedNode is read without a check. FullPath uses the tree's
    ''' "\" separator; with more than three parts only the fourth is returned, prefixed "Lớp: ".
    ''' With two or three parts they are joined with ", ", e.g. "Hệ: X\Năm: 2023\Đợt: A" gives "Hệ:
    ''' X, Năm: 2023, Đợt: A"; a single-part path gives "".
    ''' </summary>
    Public ReadOnly Property Tieu_de As String
        Get
            Dim vtitle As String = ""
            Dim arrTitle As String()
            arrTitle = Split(Me.trvTuyenSinh.SelectedNode.FullPath, "\")
            If arrTitle.Length > 3 Then
                vtitle = "Lớp: " & arrTitle(3)
            ElseIf arrTitle.Length > 1 Then
                For i As Integer = 0 To arrTitle.Length - 1
                    If i = 0 Then
                        vtitle &= arrTitle(0)
                    ElseIf i = 1 Then
                        vtitle &= ", " & arrTitle(1)
                    ElseIf i = 2 Then
                        vtitle &= ", " & arrTitle(2)
                    ElseIf i = 3 Then
                        vtitle &= ", Lớp: " & arrTitle(3)
                    Else

                    End If
                Next
                If vtitle <> "" Then
                    vtitle = Mid(vtitle, 1, Len(vtitle))
                End If
            End If
            Return vtitle
        End Get
    End Property

    ''' <summary>
    ''' Joins every path part except the last, then cuts the trailing ", ", e.g. "Hệ: X\Năm:
    ''' 2023\Đợt: A" gives "Hệ: X, Năm: 2023"; a one-part path gives "".
    ''' </summary>
    Public ReadOnly Property Tieu_de_chung As String
        Get
            Dim vtitle As String = ""
            Dim arrTitle As String()
            arrTitle = Split(Me.trvTuyenSinh.SelectedNode.FullPath, "\")
            If arrTitle.Length > 0 Then
                For i As Integer = 0 To arrTitle.Length - 2
                    vtitle &= arrTitle(i) & ", "
                Next
                If vtitle <> "" Then
                    vtitle = Mid(vtitle, 1, Len(vtitle) - 2)
                End If
            End If
            Return vtitle
        End Get
    End Property

    ''' <summary>
    ''' Same joining as Tieu_de, but a one-part path returns that part, so a system node yields "Hệ:
    ''' X".
    ''' </summary>
    Public ReadOnly Property Tieu_de_KhoaHoc As String
        Get
            Dim vtitle As String = ""
            Dim arrTitle As String()
            arrTitle = Split(Me.trvTuyenSinh.SelectedNode.FullPath, "\")
            If arrTitle.Length > 0 Then

                For i As Integer = 0 To arrTitle.Length - 1
                    If i = 0 Then
                        vtitle &= arrTitle(0)
                    ElseIf i = 1 Then
                        vtitle &= ", " & arrTitle(1)
                    ElseIf i = 2 Then
                        vtitle &= ", " & arrTitle(2)
                    ElseIf i = 3 Then
                        vtitle &= ", Lớp: " & arrTitle(3)
                    Else

                    End If
                Next

                If vtitle <> "" Then
                    vtitle = Mid(vtitle, 1, Len(vtitle) - 0)
                End If
            End If
            Return vtitle
        End Get
    End Property

    ''' <summary>
    ''' Returns the sixth Tag part; tags written by TreeView_Lop have at most four parts, so their
    ''' nodes yield "". The local variable hides the class field of the same name.
    ''' </summary>
    Public ReadOnly Property Dia_diem_TS As String
        Get
            Dim arrTitle As String()
            Dim mDia_diem_TS As String = ""
            arrTitle = Split(Me.trvTuyenSinh.SelectedNode.Tag, "#")
            If arrTitle.Length >= 6 Then
                mDia_diem_TS = arrTitle(5)
            Else
                mDia_diem_TS = ""
            End If
            Return mDia_diem_TS
        End Get
    End Property

    ''' <summary>
    ''' Returns "" unless the path has at least four parts; otherwise lists them from deepest to
    ''' root.
    ''' </summary>
    Public ReadOnly Property Tieu_de_Lop As String
        Get
            Dim vtitle As String = ""
            Dim arrTitle As String()
            arrTitle = Split(Me.trvTuyenSinh.SelectedNode.FullPath, "\")
            If arrTitle.Length > 3 Then
                vtitle = " Lớp: " & arrTitle(3) & ", Chuyên ngành: " & arrTitle(2) & ", " & arrTitle(1) & ", " & arrTitle(0)
            End If
            Return vtitle
        End Get
    End Property

    ''' <summary>
    ''' Same four-part rule; e.g. parts P0..P3 give "P3 (P2 - P1 - P0)".
    ''' </summary>
    Public ReadOnly Property Tieu_de_ten_lop As String
        Get
            Dim vtitle As String = ""
            Dim arrTitle As String()
            arrTitle = Split(Me.trvTuyenSinh.SelectedNode.FullPath, "\")
            If arrTitle.Length > 3 Then
                vtitle = arrTitle(3) & " (" & arrTitle(2) & " - " & arrTitle(1) & " - " & arrTitle(0) & ")"
            End If
            Return vtitle
        End Get
    End Property
End Class
