' Shows admission data as a five-level tree (Hệ, Năm, Đợt thi, Môn thi, Phòng) and exposes the
' selected node's keys and caption text. HienThi_TELVILIOTreeView_TuyenSinh loads the rows for the
' current user and hands them to TreeView_Lop, which builds the nodes and stores each node's keys
' in its Tag, joined by "#". When a node is selected, trvLop_AfterSelect splits that Tag back into
' the key fields, moves the highlight and raises TreeNodeSelected_, after which callers read the
' ID and Tieu_de properties. The caption properties rebuild their text from the selected node's
' FullPath, not from the stored keys.
Imports TELVILIO.Bussines
Public Class TreeView_TuyenSinhTheoPhong
    Inherits UserControl
    Private mdt_tuyensinh As DataTable
    Private mID_dot_tuyen As Integer = 0
    Private mID_mon As Integer = 0
    Private mTen_mon As String = ""
    Private mID_phong_thi As Integer = 0
    Private mID_he As Integer = 0
    Private mTen_he As String = ""
    Private mTen_dot As String = ""
    Private mNam_tuyen_sinh As Integer = 0
    ''' <summary>
    ''' Holds the last selected node so its highlight can be cleared on the next selection; it
    ''' starts as a detached node so the first reset has something to write to.
    ''' </summary>
    Private mNode As New TreeNode()
    ''' <summary>
    ''' Raised with no arguments once the key fields reflect the new selection; handlers read the
    ''' properties to learn what was chosen.
    ''' </summary>
    Public Event TreeNodeSelected_()
    Private Sub trvLop_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvTuyenSinh.AfterSelect

        If e.Node Is Nothing Then Return
        Dim aKeys() As String

        ' The number of Tag parts shows the level, as written by TreeView_Lop: 1 for Hệ, 2 for
        ' Năm, 3 for Đợt thi, 5 for Môn thi (ending with the subject name) and 6 for Phòng (room
        ' ID before the subject name).
        aKeys = Split(e.Node.Tag, "#")
        ' The previous node's highlight is cleared before mNode is replaced by the new node.
        mNode.BackColor = trvTuyenSinh.BackColor()
        mNode = e.Node
        Dim lstCachChiaPH As New ArrayList
        lstCachChiaPH = trvTuyenSinh.GetCheckedNodeChildsData
        mNode.BackColor = Color.DeepSkyBlue
        ' mNode and e.Node are now the same node, so this translucent color replaces the
        ' DeepSkyBlue set just above.
        e.Node.BackColor = Color.FromArgb(100, 0, 102, 204)
        ' IDs of levels deeper than the chosen node must read 0, so all are cleared first;
        ' mTen_mon is not cleared, so Ten_mon keeps the previous subject name when a Năm or Đợt
        ' thi node is picked.
        mID_dot_tuyen = 0
        mID_he = 0
        mNam_tuyen_sinh = 0
        mID_mon = 0
        mID_phong_thi = 0
        ' The string parts are converted to Integer implicitly; for example, the Tag
        ' "1#2024#3#7#X" has five parts and sets ID_he 1, year 2024, batch 3, subject 7 and name
        ' X.
        If aKeys.Length <= 2 Then
            If aKeys.Length >= 1 Then
                mID_he = aKeys(0)
            End If
            If aKeys.Length >= 2 Then
                mNam_tuyen_sinh = aKeys(1)
            Else
                mNam_tuyen_sinh = 0
            End If

        ElseIf aKeys.Length <= 3 Then
            mID_he = aKeys(0)
            mNam_tuyen_sinh = aKeys(1)
            mID_dot_tuyen = aKeys(2)
        ElseIf aKeys.Length <= 5 Then
            mID_he = aKeys(0)
            mNam_tuyen_sinh = aKeys(1)
            mID_dot_tuyen = aKeys(2)
            mID_mon = aKeys(3)
            mTen_mon = aKeys(4)
        ElseIf aKeys.Length <= 6 Then
            mID_he = aKeys(0)
            mNam_tuyen_sinh = aKeys(1)
            mID_dot_tuyen = aKeys(2)
            mID_mon = aKeys(3)
            mID_phong_thi = aKeys(4)
            mTen_mon = aKeys(5)
        End If
        RaiseEvent TreeNodeSelected_()
    End Sub
    Public Sub HienThi_TELVILIOTreeView_TuyenSinh()
        If trvTuyenSinh IsNot Nothing Then
            Dim lopBus As New TELVILIO.Bussines.Lop_Bussines
            ' The table is kept in mdt_tuyensinh, so dt_tuyensinh returns the data behind the
            ' current tree.
            mdt_tuyensinh = lopBus.Load_Treeview_DanhSachDotTuyenSinh_PhongThi(gobjUser.UserID)
            TreeView_Lop(trvTuyenSinh, mdt_tuyensinh)
        End If
    End Sub
    ''' <summary>
    ''' Builds the tree in one pass by comparing each row's keys with the previous row's, so rows
    ''' must arrive grouped by ID_he, then Nam_tuyen_sinh, Dot_thi and ID_mon; a group that
    ''' reappears later gets a second node. Every row adds one Phòng node.
    ''' </summary>
    Private Sub TreeView_Lop(ByVal trvLop As System.Windows.Forms.TreeView, ByVal dtLop As DataTable, Optional ByVal SelectAll As Boolean = False)
        trvLop.Nodes.Clear()
        Dim dr As DataRow
        ' These hold the previous row's keys, with 0 meaning none yet, so a key of 0 in the first
        ' row is taken as unchanged.
        Dim iID_he As Integer = 0
        Dim iNam_tuyen_sinh As Integer = 0
        Dim iDot_thi As Integer = 0
        Dim iID_mon As Integer = 0
        ' The -1 counters hold the index of the current node at each level within its parent; the
        ' first increment makes it 0.
        Dim iIDKhoaHoc As Integer = -1
        Dim iIDLop As Integer = -1
        Dim iTen_mon As Integer = -1
        Dim iIDChuyenNganh = -1
        Dim i_phong_thi As Integer = -1
        Dim bGetSiSo As Boolean = False
        Dim ndLop As TreeNode = Nothing
        For Each dr In dtLop.Rows
            If iID_he = dr("ID_he") Then
            Else 'Thêm đối tượng Hệ:

                ' A new Hệ adds a top node (the only level that is expanded) and resets the Năm
                ' index and previous year, forcing a new Năm node. Each level below does the same
                ' for its own child.
                iIDKhoaHoc += 1
                trvLop.Nodes.Add("Hệ: " & dr("Ten_he"))
                trvLop.Nodes(iIDKhoaHoc).Tag = dr("ID_he")
                trvLop.Nodes(iIDKhoaHoc).ImageIndex = 1
                trvLop.Nodes(iIDKhoaHoc).SelectedImageIndex = 1
                trvLop.Nodes(iIDKhoaHoc).Expand()
                iIDLop = -1
                iNam_tuyen_sinh = 0
            End If
            If iNam_tuyen_sinh = dr("Nam_tuyen_sinh") Then
            Else 'Thêm đối tượng Năm thì:
                iIDLop += 1
                trvLop.Nodes(iIDKhoaHoc).Nodes.Add("Năm: " & dr("Nam_tuyen_sinh"))
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Tag = dr("ID_he") & "#" & dr("Nam_tuyen_sinh")
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).ImageIndex = 1
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).SelectedImageIndex = 1
                iTen_mon = -1
                iDot_thi = 0
            End If
            ' Batch changes are detected on Dot_thi, while the Tag stores ID_dot_tuyen.
            If iDot_thi = dr("Dot_thi") Then
            Else 'Thêm đối tượng Đợt thi thì:
                iTen_mon += 1
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes.Add("Đợt thi: " & dr("Dot_thi"))
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).Tag = dr("ID_he") & "#" & dr("Nam_tuyen_sinh") & "#" & dr("ID_dot_tuyen")
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).ImageIndex = 1
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).SelectedImageIndex = 1
                iIDChuyenNganh = -1
                iID_mon = 0
            End If
            If iID_mon = dr("ID_mon") Then
            Else 'Thêm đối tượng Môn thì:

                iIDChuyenNganh += 1
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).Nodes.Add("Môn thi: " & dr("Ten_mon"))
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).Nodes(iIDChuyenNganh).Tag = dr("ID_he") & "#" & dr("Nam_tuyen_sinh") & "#" & dr("ID_dot_tuyen") & "#" & dr("ID_mon") & "#" & dr("Ten_mon").ToString
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).Nodes(iIDChuyenNganh).ImageIndex = 1
                trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).Nodes(iIDChuyenNganh).SelectedImageIndex = 1
                ' Rooms are indexed from 0 under each new subject node, and the index moves up
                ' after each room is added.
                i_phong_thi = 0
            End If
            'Thêm đối tượng phòng thi thì:
            trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).Nodes(iIDChuyenNganh).Nodes.Add("Phòng: " & dr("Ten_phong"))
            ' Example with rows (ID_he, year, Dot_thi, ID_mon, room) = (1,2024,1,5,A),
            ' (1,2024,1,5,B), (1,2024,1,7,C): one Hệ, Năm and Đợt thi node; subject 5 holds A at
            ' index 0 and B at 1; subject 7 sits at index 1 with C at index 0.
            trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).Nodes(iIDChuyenNganh).Nodes(i_phong_thi).Tag = dr("ID_he") & "#" & dr("Nam_tuyen_sinh") & "#" & dr("ID_dot_tuyen") & "#" & dr("ID_mon") & "#" & dr("ID_phong_thi") & "#" & dr("Ten_mon").ToString
            trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).Nodes(iIDChuyenNganh).Nodes(i_phong_thi).ImageIndex = 1
            trvLop.Nodes(iIDKhoaHoc).Nodes(iIDLop).Nodes(iTen_mon).Nodes(iIDChuyenNganh).Nodes(i_phong_thi).SelectedImageIndex = 1
            i_phong_thi += 1
            ' These become the keys the next row is compared with.
            iID_he = dr("ID_he")
            iNam_tuyen_sinh = dr("Nam_tuyen_sinh")
            iDot_thi = dr("Dot_thi")
            iID_mon = dr("ID_mon")

        Next

    End Sub
    Public Property dt_tuyensinh() As DataTable
        Get
            Return mdt_tuyensinh
        End Get
        Set(ByVal value As DataTable)
            ' Setting this does not redraw the tree, and HienThi_TELVILIOTreeView_TuyenSinh
            ' overwrites it.
            mdt_tuyensinh = value
        End Set
    End Property
    ''' <summary>
    ''' Valid after TreeNodeSelected_ fires; before any selection they read 0.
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

    Public ReadOnly Property ID_dot_tuyen() As Integer
        Get
            Return mID_dot_tuyen
        End Get
    End Property

    Public ReadOnly Property Ten_mon() As String
        Get
            Return mTen_mon
        End Get
    End Property

    ''' <summary>
    ''' Splits the selected node's FullPath on "\", the TreeView's default separator, so a node must
    ''' be selected. Deeper than three levels it returns only the Môn thi text prefixed "Lớp: ". Two
    ''' or three levels are joined with labels, e.g. a Đợt thi node gives "Hệ: X, Năm: 2024, Chuyên
    ''' ngành: Đợt thi: 1". A Hệ node gives an empty string.
    ''' </summary>
    Public ReadOnly Property Tieu_de() As String
        Get
            Dim aTu() As String
            Dim sTuDen As String = ""
            aTu = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If aTu.Length > 3 Then
                sTuDen = "Lớp: " & aTu(3)
            ElseIf aTu.Length > 1 Then
                For x As Integer = 0 To aTu.Length - 1
                    Select Case x
                        Case 0
                            sTuDen = sTuDen & aTu(0)
                        Case 1
                            sTuDen = sTuDen & ", " & aTu(1)
                        Case 2
                            sTuDen = sTuDen & ", Chuyên ngành: " & aTu(2)
                        Case 3
                            sTuDen = sTuDen & ", Lớp: " & aTu(3)
                    End Select
                Next
                ' Taking Len(sTuDen) characters from position 1 leaves the text unchanged.
                If sTuDen <> "" Then sTuDen = Mid(sTuDen, 1, Len(sTuDen))
            End If
            Return sTuDen
        End Get
    End Property
    ''' <summary>
    ''' Joins every level of the path with ", " and then drops the trailing two characters, e.g.
    ''' "Hệ: X\Năm: 2024" becomes "Hệ: X, Năm: 2024".
    ''' </summary>
    Public ReadOnly Property Tieu_de_chung() As String
        Get
            Dim aTu() As String
            Dim sTuDen As String = ""
            aTu = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If aTu.Length > 0 Then
                For x As Integer = 0 To aTu.Length - 1

                    sTuDen = sTuDen & aTu(x) & ", "

                Next
                If sTuDen <> "" Then sTuDen = Mid(sTuDen, 1, Len(sTuDen) - 2)
            End If
            Return sTuDen
        End Get
    End Property

    ''' <summary>
    ''' Uses the same labelled join as Tieu_de but at any depth, including a lone Hệ; a fifth Phòng
    ''' level has no case and is left out, and the Mid call keeps the full text.
    ''' </summary>
    Public ReadOnly Property Tieu_de_KhoaHoc() As String
        Get
            Dim aTu() As String
            Dim sTuDen As String = ""
            aTu = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If aTu.Length > 0 Then
                For x As Integer = 0 To aTu.Length - 1
                    Select Case x
                        Case 0
                            sTuDen = sTuDen & aTu(0)
                        Case 1
                            sTuDen = sTuDen & ", " & aTu(1)
                        Case 2
                            sTuDen = sTuDen & ", Chuyên ngành: " & aTu(2)
                        Case 3
                            sTuDen = sTuDen & ", Lớp: " & aTu(3)
                    End Select
                Next
                If sTuDen <> "" Then sTuDen = Mid(sTuDen, 1, Len(sTuDen) - 0)
            End If
            Return sTuDen
        End Get
    End Property
    ''' <summary>
    ''' Only Môn thi or Phòng nodes give text, listing the levels from the subject back up to Hệ;
    ''' the Phòng text is not included, and shallower nodes give an empty string.
    ''' </summary>
    Public ReadOnly Property Tieu_de_Lop() As String
        Get
            Dim aTu() As String
            Dim sTuDen As String = ""
            aTu = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If aTu.Length > 3 Then
                sTuDen = " Lớp: " & aTu(3) & ", Chuyên ngành: " & aTu(2) & ", " & aTu(1) & ", " & aTu(0)
            End If
            Return sTuDen
        End Get
    End Property
    ''' <summary>
    ''' Puts the subject first, then its batch, year and Hệ in parentheses, e.g. "Môn thi: X (Đợt
    ''' thi: 1 - Năm: 2024 - Hệ: Y)". It is empty above the subject level.
    ''' </summary>
    Public ReadOnly Property Tieu_de_ten_lop() As String
        Get
            Dim aTu() As String
            Dim sTuDen As String = ""
            aTu = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If aTu.Length > 3 Then
                sTuDen = aTu(3) & " (" & aTu(2) & " - " & aTu(1) & " - " & aTu(0) & ")"
            End If
            Return sTuDen
        End Get
    End Property
End Class
