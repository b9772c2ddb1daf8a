''' <summary>
''' Shows exam rounds as a five-level tree (system, admission year, exam round, subject, bag number)
''' and turns the selected node back into values that other code reads.
''' HienThi_ESSTreeView_TuyenSinh loads the rows for the current user, and TreeView_Lop builds the
''' tree from them. Each node's Tag holds a '#'-joined key, and the number of parts in that key
''' marks the node's level. On selection, trvLop_AfterSelect parses the Tag into the private fields
''' and only then raises TreeNodeSelected_, so handlers read the read-only properties after they are
''' filled. The Tieu_de properties build captions from the selected node's FullPath.
''' </summary>
Public Class TreeView_TuyenSinhTheoTuiThi
    Private mID_mon As Integer = 0
    Private mTui_so As Integer = 0
    Private mID_he As Integer = 0
    Private mTen_he As String = ""
    Private mTen_dot As String = ""
    Private mNam_tuyen_sinh As Integer = 0
    ''' <summary>
    ''' Last highlighted node. It starts as a detached node, so the first colour restore in
    ''' AfterSelect changes nothing in the tree.
    ''' </summary>
    Private mNode As New TreeNode
    Private mdt_tuyensinh As DataTable

    Private mDot_thi As Integer = 0
    Private mID_dot_tuyen As Integer = 0
    Private mTen_mon As String = ""
    Private mKy_hieu As String = ""
    Private mDia_diem_TS As String = ""

    ''' <summary>
    ''' Raised only after the fields have been set from the new node's Tag, so a handler reading
    ''' ID_he, Tui_so and the rest sees the current selection.
    ''' </summary>
    Public Event TreeNodeSelected_()

    Private Sub trvLop_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvTuiThi.AfterSelect

        If e.Node Is Nothing Then Return

        Dim arr() As String
        arr = Split(e.Node.Tag, "#")

        ' Restores the previous node's colour before mNode moves on, so only one node stays
        ' highlighted.
        mNode.BackColor = trvTuiThi.BackColor

        mNode = e.Node
        mNode.BackColor = Color.DeepSkyBlue

        ' This semi-transparent blue overwrites the DeepSkyBlue set just above, so it is the
        ' colour that actually shows.
        e.Node.BackColor = Color.FromArgb(100, 0, 102, 204)

        ' All fields are reset, so a system or year node keeps no round values from the earlier
        ' selection.
        mID_he = 0
        mNam_tuyen_sinh = 0
        mID_mon = 0
        mTui_so = 0
        mDot_thi = 0
        mID_dot_tuyen = 0
        mDia_diem_TS = ""
        mTen_mon = ""

        ' The number of Tag parts decides the level: a system node has 1 part (ID_he), a year node
        ' has 2, a round node 5, a subject node 7 and a bag node 8, matching the Tags written in
        ' TreeView_Lop.
        If arr.Length <= 2 Then
            If arr.Length >= 1 Then mID_he = CInt(arr(0))
            If arr.Length >= 2 Then
                mNam_tuyen_sinh = CInt(arr(1))
            Else
                mNam_tuyen_sinh = 0
            End If
        ElseIf arr.Length <= 5 Then
            mID_he = CInt(arr(0))
            mNam_tuyen_sinh = CInt(arr(1))
            mDot_thi = CInt(arr(2))
            mDia_diem_TS = arr(3)
            mID_dot_tuyen = CInt(arr(4))
        ElseIf arr.Length <= 7 Then
            mID_he = CInt(arr(0))
            mNam_tuyen_sinh = CInt(arr(1))
            mDot_thi = CInt(arr(2))
            mID_mon = CInt(arr(3))
            mTen_mon = arr(4)
            mDia_diem_TS = arr(5)
            mID_dot_tuyen = CInt(arr(6))
        ElseIf arr.Length <= 8 Then
            mID_he = CInt(arr(0))
            mNam_tuyen_sinh = CInt(arr(1))
            mDot_thi = CInt(arr(2))
            mID_mon = CInt(arr(3))
            mTui_so = CInt(arr(4))
            mTen_mon = arr(5)
            mDia_diem_TS = arr(6)
            mID_dot_tuyen = CInt(arr(7))
        End If

        RaiseEvent TreeNodeSelected_()
    End Sub

    Public Sub HienThi_ESSTreeView_TuyenSinh()
        If trvTuiThi Is Nothing = False Then
            Dim obj As New ESS.Bussines.Lop_Bussines

            ' The loaded table is kept in mdt_tuyensinh, so callers can read the same rows through
            ' dt_tuyensinh.
            mdt_tuyensinh = obj.Load_Treeview_DanhSachDotTuyenSinh_PhongThi(gobjUser.UserID)

            TreeView_Lop(trvTuiThi, mdt_tuyensinh, False)
        End If

    End Sub

    ''' <summary>
    ''' Builds the tree in one pass by spotting where a key changes between rows. The rows must
    ''' therefore come sorted by ID_he, Nam_tuyen_sinh, Dot_thi and ID_mon, or the same group
    ''' appears as several sibling nodes.
    ''' </summary>
    Private Sub TreeView_Lop(trvLop As TreeView, ByVal dtLop As DataTable, Optional ByVal SelectAll As Boolean = False)
        trvLop.Nodes.Clear()
        Dim drv As DataRow

        Dim gID_khoahoc As Integer = 0
        Dim gID_he As Integer = 0
        Dim gID_lop As Integer = 0
        Dim gID_mon As Integer = 0
        Dim gSTT_tuiThi As Integer = 0

        ' Each gNode_* is the index of the current node among its parent's children. A value of -1
        ' means no child yet, so the first increment gives 0.
        Dim gNode_he As Integer = -1
        Dim gNode_nganh As Integer = -1
        Dim gNode_DotThi As Integer = -1
        Dim gNode_mon As Integer = -1
        Dim gNode_tuiThi As Integer = -1
        Dim gCoDuLieu As Boolean = False
        Dim objNode_lop As TreeNode = Nothing

        For Each drv In dtLop.Rows

            ' The starting key 0 means "no group open", so the code relies on real keys being
            ' nonzero to open the first node at each level.
            If gID_he = drv("ID_he") Then

            Else
                gNode_he = gNode_he + 1
                trvLop.Nodes.Add("Hệ: " & drv("Ten_he"))

                trvLop.Nodes(gNode_he).Tag = drv("ID_he")
                trvLop.Nodes(gNode_he).ImageIndex = 1
                trvLop.Nodes(gNode_he).SelectedImageIndex = 1
                trvLop.Nodes(gNode_he).Expand()

                ' Clearing the child counter and key forces a new year node under each new system,
                ' even when the year equals the previous system's last year.
                gNode_nganh = -1
                gID_khoahoc = 0
            End If

            If gID_khoahoc = drv("Nam_tuyen_sinh") Then

            Else
                gNode_nganh = gNode_nganh + 1
                trvLop.Nodes(gNode_he).Nodes.Add("Năm: " & drv("Nam_tuyen_sinh"))

                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Tag = drv("ID_he") & "#" & drv("Nam_tuyen_sinh")
                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).ImageIndex = 1
                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).SelectedImageIndex = 1

                gNode_DotThi = -1
                gID_lop = 0
            End If

            If gID_lop = drv("Dot_thi") Then

            Else
                gNode_DotThi = gNode_DotThi + 1
                ' A round with number 2 and place "P" is labelled "Đợt thi: 2- P". With an empty
                ' place, only the number is shown.
                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes.Add("Đợt thi: " & drv("Dot_thi") & IIf(drv("Dia_diem_TS").ToString <> "", "- " & drv("Dia_diem_TS").ToString, ""))

                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).Tag = drv("ID_he") & "#" & drv("Nam_tuyen_sinh") & "#" & drv("Dot_thi") & "#" & drv("Dia_diem_TS").ToString & "#" & drv("ID_dot_tuyen").ToString
                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).ImageIndex = 1
                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).SelectedImageIndex = 1

                gNode_mon = -1
                gID_mon = 0
            End If

            If gID_mon = drv("ID_mon") Then

            Else
                gNode_mon = gNode_mon + 1
                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).Nodes.Add("Môn thi: " & drv("Ten_mon"))

                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).Nodes(gNode_mon).Tag = drv("ID_he") & "#" & drv("Nam_tuyen_sinh") & "#" & drv("Dot_thi") & "#" & drv("ID_mon") & "#" & drv("Ten_mon").ToString & "#" & drv("Dia_diem_TS").ToString & "#" & drv("ID_dot_tuyen").ToString
                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).Nodes(gNode_mon).ImageIndex = 1
                trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).Nodes(gNode_mon).SelectedImageIndex = 1

                ' Bag indexes start at 0 and are incremented after each add, unlike the other
                ' levels, which increment before.
                gNode_tuiThi = 0
            End If

            trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).Nodes(gNode_mon).Nodes.Add("Túi số: " & drv("Tui_so"))

            ' The 8-part Tag that AfterSelect parses back into all fields, Tui_so included.
            trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).Nodes(gNode_mon).Nodes(gNode_tuiThi).Tag = drv("ID_he") & "#" & drv("Nam_tuyen_sinh") & "#" & drv("Dot_thi") & "#" & drv("ID_mon") & "#" & drv("Tui_so") & "#" & drv("Ten_mon").ToString & "#" & drv("Dia_diem_TS").ToString & "#" & drv("ID_dot_tuyen").ToString
            trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).Nodes(gNode_mon).Nodes(gNode_tuiThi).ImageIndex = 1
            trvLop.Nodes(gNode_he).Nodes(gNode_nganh).Nodes(gNode_DotThi).Nodes(gNode_mon).Nodes(gNode_tuiThi).SelectedImageIndex = 1

            gNode_tuiThi = gNode_tuiThi + 1

            gID_he = drv("ID_he")
            gID_khoahoc = drv("Nam_tuyen_sinh")
            gID_lop = drv("Dot_thi")
            gID_mon = drv("ID_mon")

            ' After the loop this holds the last row's subject name, until a selection resets it.
            mTen_mon = drv("Ten_mon").ToString


        Next drv

    End Sub

#Region "Property & Function"
    Public Property dt_tuyensinh() As DataTable
        Get
            Return mdt_tuyensinh
        End Get
        Set(ByVal value As DataTable)
            mdt_tuyensinh = value
        End Set
    End Property
    ''' <summary>
    ''' This and the properties below return what the last AfterSelect parsed. Values the selected
    ''' level's Tag does not carry stay 0 or empty.
    ''' </summary>
    Public ReadOnly Property ID_he() As Integer
        Get
            Return mID_he
        End Get
    End Property

    Public ReadOnly Property Nam_tuyen_sinh() As Integer
        Get
            Return mNam_tuyen_sinh
        End Get
    End Property

    Public ReadOnly Property ID_mon() As Integer
        Get
            Return mID_mon
        End Get
    End Property

    Public ReadOnly Property Ten_mon() As String
        Get
            Return mTen_mon
        End Get
    End Property

    Public ReadOnly Property Ky_hieu() As String
        Get
            Return mKy_hieu
        End Get
    End Property

    Public ReadOnly Property Dot_thi() As Integer
        Get
            Return mDot_thi
        End Get
    End Property

    Public ReadOnly Property Tui_so() As Integer
        Get
            Return mTui_so
        End Get
    End Property

    Public ReadOnly Property ID_dot_tuyen() As Integer
        Get
            Return mID_dot_tuyen
        End Get
    End Property

    Public ReadOnly Property Dia_diem_TS() As String
        Get
            Return mDia_diem_TS
        End Get
    End Property

    Public ReadOnly Property Tieu_de() As String
        Get
            Dim strTieu_de As String = ""
            Dim arr() As String
            ' A node must be selected. FullPath joins node texts with "\", so arr holds one text
            ' per level, from the system down to the selected node.
            arr = Split(trvTuiThi.SelectedNode.FullPath, "\")

            ' At subject or bag level this returns "Lớp: " plus the subject node's text. At year
            ' or round level it joins the parts with labels; a system node alone gives "".
            If arr.Length > 3 Then
                strTieu_de = "Lớp: " & arr(3)
            ElseIf arr.Length > 1 Then
                For i As Integer = 0 To arr.Length - 1
                    Select Case i
                        Case 0
                            strTieu_de = strTieu_de & arr(0)
                        Case 1
                            strTieu_de = strTieu_de & ", " & arr(1)
                        Case 2
                            strTieu_de = strTieu_de & ", Chuyên ngành: " & arr(2)
                        Case 3
                            strTieu_de = strTieu_de & ", Lớp: " & arr(3)
                    End Select
                Next

                If strTieu_de <> "" Then strTieu_de = Mid(strTieu_de, 1, Len(strTieu_de))

            End If

            Return strTieu_de

        End Get
    End Property

    Public ReadOnly Property Tieu_de_chung() As String
        Get
            Dim tieu_de As String = ""
            Dim arr() As String
            arr = Split(trvTuiThi.SelectedNode.FullPath, "\")

            ' Joins every level with ", " and then drops the trailing separator, so "Hệ: A\Năm: 5"
            ' becomes "Hệ: A, Năm: 5".
            If arr.Length > 0 Then
                For i As Integer = 0 To arr.Length - 1
                    tieu_de = tieu_de & arr(i) & ", "
                Next
                If tieu_de <> "" Then tieu_de = Mid(tieu_de, 1, Len(tieu_de) - 2)
            End If
            Return tieu_de
        End Get
    End Property
    Public ReadOnly Property Tieu_de_KhoaHoc() As String
        Get
            Dim tieu_de As String = ""
            Dim arr() As String
            arr = Split(trvTuiThi.SelectedNode.FullPath, "\")

            ' Unlike Tieu_de, a lone system node returns its own text, and deeper paths keep their
            ' first four levels with labels; any bag level is dropped.
            If arr.Length > 0 Then
                For i As Integer = 0 To arr.Length - 1
                    Select Case i
                        Case 0
                            tieu_de = tieu_de & arr(0)
                        Case 1
                            tieu_de = tieu_de & ", " & arr(1)
                        Case 2
                            tieu_de = tieu_de & ", Chuyên ngành: " & arr(2)
                        Case 3
                            tieu_de = tieu_de & ", Lớp: " & arr(3)
                    End Select
                Next
                If tieu_de <> "" Then tieu_de = Mid(tieu_de, 1, Len(tieu_de) - 0)
            End If
            Return tieu_de
        End Get
    End Property

    Public ReadOnly Property Tieu_de_Lop() As String
        Get
            Dim tieu_de As String = ""
            Dim arr() As String
            arr = Split(trvTuiThi.SelectedNode.FullPath, "\")

            ' Only subject and bag levels produce text. It lists the subject first, then the
            ' round, year and system, in reverse order.
            If arr.Length > 3 Then
                tieu_de = " Lớp: " & arr(3) & ", Chuyên ngành: " & arr(2) & ", " & arr(1) & ", " & arr(0)

            End If
            Return tieu_de
        End Get
    End Property

    Public ReadOnly Property Tieu_de_ten_lop() As String
        Get
            Dim tieu_de As String = ""
            Dim arr() As String
            arr = Split(trvTuiThi.SelectedNode.FullPath, "\")

            ' For a subject node under "Hệ: A", "Năm: 5" and round "R", this gives "Môn thi: X (R
            ' - Năm: 5 - Hệ: A)".
            If arr.Length > 3 Then
                tieu_de = arr(3) & " (" & arr(2) & " - " & arr(1) & " - " & arr(0) & ")"
            End If
            Return tieu_de
        End Get
    End Property
#End Region

End Class
