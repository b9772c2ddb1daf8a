' Shows admission exam rounds and their subjects as a four-level tree (He, year, round, subject)
' and reports which level the user picked. HienThi_ESSTreeView_TuyenSinh loads the rows for the
' current user through Lop_Bussines and passes them to TreeView_Lop, which builds the nodes and
' stores a '#'-joined key path in each node's Tag. On selection, trvLop_AfterSelect splits that
' Tag back into the ID fields, highlights the node and raises TreeNodeSelected_. Handlers then
' read the ID properties and the title properties, which rebuild captions from the selected node's
' FullPath.
Imports ESS.Bussines
Imports ESS.Bussines.Common
Public Class TreeView_TuyenSinhTheoMonThi
#Region "Khai bao bien"
    Private mdt_tuyensinh As DataTable
    Dim mID_dot_tuyen As Integer = 0
    Dim mID_mon As Integer = 0
    Dim mID_phong_thi As Integer = 0
    Dim mID_he As Integer = 0
    Dim mTen_he As String = ""
    Dim mTen_dot As String = ""
    Dim mNam_tuyen_sinh As Integer = 0
    ''' <summary>
    ''' Holds the currently highlighted node; it starts as an unattached node, so the first colour
    ''' reset changes nothing in the tree.
    ''' </summary>
    Dim mNode As New TreeNode
#End Region
#Region "Biến cố"
    ''' <summary>
    ''' Raised only after the ID fields are refreshed, so handlers can read ID_he, Nam_tuyen_sinh
    ''' and ID_dot_tuyen directly.
    ''' </summary>
    Public Event TreeNodeSelected_()
#End Region
    Private Sub trvLop_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles trvTuyenSinh.AfterSelect
        If (e.Node Is Nothing) Then Exit Sub
        Dim arr() As String = Split(e.Node.Tag, "#")
        ' The previous node gets its colour back before mNode moves on; without this, earlier
        ' selections would stay highlighted.
        mNode.BackColor = trvTuyenSinh.BackColor
        mNode = e.Node
        Dim arr_data As New ArrayList
        arr_data = trvTuyenSinh.GetCheckedNodeChildsData()
        mNode.BackColor = Color.DeepSkyBlue
        e.Node.BackColor = Color.FromArgb(100, 0, 102, 204)

        ' Every ID is reset to zero so that picking a shallower node does not keep deeper values
        ' from the previous selection.
        mID_dot_tuyen = 0
        mID_he = 0
        mNam_tuyen_sinh = 0
        mID_mon = 0
        mID_phong_thi = 0
        ' The number of tag parts gives the level: 1 is He, 2 is year, 3 is round, 5 is subject. A
        ' round tag such as 2#N#7 fills he, year and round and leaves mon at 0. A tag that splits
        ' into more than five parts, such as a subject name containing '#', matches no branch and
        ' leaves every ID at zero.
        If arr.Length > 2 Then
            If arr.Length <= 3 Then
                ' Parts are converted to Integer implicitly, so non-numeric text throws here.
                mID_he = arr(0)
                mNam_tuyen_sinh = arr(1)
                mID_dot_tuyen = arr(2)
            ElseIf arr.Length <= 4 Then
                mID_he = arr(0)
                mNam_tuyen_sinh = arr(1)
                mID_dot_tuyen = arr(2)
                mID_mon = arr(3)
            ElseIf arr.Length <= 5 Then
                mID_he = arr(0)
                mNam_tuyen_sinh = arr(1)
                mID_dot_tuyen = arr(2)
                ' Subject nodes also fill mID_mon from the fourth part.
                mID_mon = arr(3)
                Integer.TryParse(arr(4), mID_phong_thi)
            End If
        ElseIf arr.Length >= 1 Then
            mID_he = arr(0)
            If arr.Length >= 2 Then
                mNam_tuyen_sinh = arr(1)
            Else
                mNam_tuyen_sinh = 0
            End If
        End If

        RaiseEvent TreeNodeSelected_()
    End Sub
    Public Sub HienThi_ESSTreeView_TuyenSinh()
        If trvTuyenSinh IsNot Nothing Then
            Dim obj As New Lop_Bussines
            mdt_tuyensinh = obj.Load_Treeview_DanhSachDotTuyenSinh_MonThi(gobjUser.UserID)
            TreeView_Lop(trvTuyenSinh, mdt_tuyensinh)
        End If
    End Sub
    ''' <summary>
    ''' Rows must be ordered by ID_he, Nam_tuyen_sinh and Dot_thi, because a group node opens only
    ''' when a key differs from the previous row; unsorted rows produce repeated group nodes. Zero
    ''' means no previous value, so the first row opens all three groups as long as its keys are
    ''' nonzero.
    ''' </summary>
    Private Sub TreeView_Lop(ByVal trvLop As TreeView, ByVal dtLop As DataTable _
                           , Optional ByVal SelectAll As Boolean = False)
        trvLop.Nodes.Clear()
        Dim drNganh As DataRow
        Dim mKhoa As Integer = 0
        Dim mHe As Integer = 0
        Dim mKhoahoc As Integer = 0
        Dim mLop As Integer = 0
        Dim iCurK As Integer = -1, iCurH As Integer = -1, iCurKH As Integer = -1, iCurCN As Integer = -1, iCurL As Integer = -1, isChecked As Boolean = False
        Dim Node_temp As TreeNode = Nothing
        For Each drNganh In dtLop.Rows
            If mHe <> drNganh("ID_he") Then
                iCurK += 1
                trvLop.Nodes.Add("Hệ: " & drNganh("Ten_he"))
                trvLop.Nodes(iCurK).Tag = drNganh("ID_he")
                trvLop.Nodes(iCurK).ImageIndex = 1
                trvLop.Nodes(iCurK).SelectedImageIndex = 1
                trvLop.Nodes(iCurK).Expand()
                iCurH = -1
                ' Forces a new year node under the new He even when the year repeats the previous
                ' He's year.
                mKhoa = 0
            End If
            If mKhoa <> drNganh("Nam_tuyen_sinh") Then
                iCurH += 1
                trvLop.Nodes(iCurK).Nodes.Add("Năm: " & drNganh("Nam_tuyen_sinh"))
                trvLop.Nodes(iCurK).Nodes(iCurH).Tag = drNganh("ID_he") & "#" & drNganh("Nam_tuyen_sinh")
                trvLop.Nodes(iCurK).Nodes(iCurH).ImageIndex = 1
                trvLop.Nodes(iCurK).Nodes(iCurH).SelectedImageIndex = 1
                iCurKH = -1
                ' Likewise forces a new round node under each new year.
                mKhoahoc = 0
            End If
            ' Rounds are grouped by Dot_thi while the tag carries ID_dot_tuyen. For example, rows
            ' (2,N,1), (2,N,1), (2,N,2) give one He node, one year node and two round nodes
            ' holding two subjects and one subject.
            If mKhoahoc <> drNganh("Dot_thi") Then
                iCurKH += 1
                trvLop.Nodes(iCurK).Nodes(iCurH).Nodes.Add("Đợt thi: " & drNganh("Dot_thi"))
                trvLop.Nodes(iCurK).Nodes(iCurH).Nodes(iCurKH).Tag = drNganh("ID_he") & "#" & drNganh("Nam_tuyen_sinh") & "#" & drNganh("ID_dot_tuyen")
                trvLop.Nodes(iCurK).Nodes(iCurH).Nodes(iCurKH).ImageIndex = 1
                trvLop.Nodes(iCurK).Nodes(iCurH).Nodes(iCurKH).SelectedImageIndex = 1
                iCurCN = -1
                mLop = 0
            End If
            ' Each row adds exactly one subject node under the current round.
            iCurCN += 1
            trvLop.Nodes(iCurK).Nodes(iCurH).Nodes(iCurKH).Nodes.Add("Môn thi: " & drNganh("Ten_mon"))
            ' A subject tag has five parts, ID_he#Nam_tuyen_sinh#ID_dot_tuyen#ID_mon#Ten_mon, e.g.
            ' 2#N#7#15#Toán.
            trvLop.Nodes(iCurK).Nodes(iCurH).Nodes(iCurKH).Nodes(iCurCN).Tag = drNganh("ID_he") & "#" & drNganh("Nam_tuyen_sinh") & "#" & drNganh("ID_dot_tuyen") & "#" & drNganh("ID_mon") & "#" & drNganh("Ten_mon").ToString()
            trvLop.Nodes(iCurK).Nodes(iCurH).Nodes(iCurKH).Nodes(iCurCN).ImageIndex = 1
            trvLop.Nodes(iCurK).Nodes(iCurH).Nodes(iCurKH).Nodes(iCurCN).SelectedImageIndex = 1
            ' These keys are compared against the next row.
            mHe = drNganh("ID_he")
            mKhoa = drNganh("Nam_tuyen_sinh")
            mKhoahoc = drNganh("Dot_thi")

        Next
    End Sub
#Region "Ham thuoc tinh"
    Public Property dt_tuyensinh() As DataTable
        Get
            Return mdt_tuyensinh
        End Get
        Set(ByVal value As DataTable)
            mdt_tuyensinh = value
        End Set
    End Property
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
    ''' <summary>
    ''' Every title property reads trvTuyenSinh.SelectedNode and throws when nothing is selected.
    ''' Splitting FullPath on "\" gives one part per level, so four parts means a subject. A subject
    ''' yields only s(3) with a label. A round or year joins its parts with ", " and prefixes the
    ''' third part with "Chuyên ngành: ". A He node yields "".
    ''' </summary>
    Public ReadOnly Property Tieu_de() As String
        Get
            Dim strRet As String = ""
            Dim s() As String = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If s.Length > 3 Then
                strRet = "Lớp: " & s(3)
            ElseIf s.Length > 1 Then
                For i As Integer = 0 To s.Length - 1
                    If i = 0 Then
                        strRet &= s(0)
                    ElseIf i = 1 Then
                        strRet &= ", " & s(1)
                    ElseIf i = 2 Then
                        strRet &= ", Chuyên ngành: " & s(2)
                    ElseIf i = 3 Then
                        strRet &= ", Lớp: " & s(3)
                    End If
                Next
                If strRet <> "" Then
                    strRet = Mid(strRet, 1, Len(strRet))
                End If
            End If
            Return strRet
        End Get
    End Property

    ''' <summary>
    ''' Joins every level with ", " and then drops the trailing separator, so "Hệ: A\Năm: N" becomes
    ''' "Hệ: A, Năm: N".
    ''' </summary>
    Public ReadOnly Property Tieu_de_chung() As String
        Get
            Dim strRet As String = ""
            Dim s() As String = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If s.Length > 0 Then
                For i As Integer = 0 To s.Length - 1
                    strRet &= s(i) & ", "
                Next
                If strRet <> "" Then
                    strRet = Mid(strRet, 1, Len(strRet) - 2)
                End If
            End If
            Return strRet
        End Get
    End Property

    ''' <summary>
    ''' Uses the same labelled join as Tieu_de but at every depth, so a He node returns its own text
    ''' and a subject node returns all four parts.
    ''' </summary>
    Public ReadOnly Property Tieu_de_KhoaHoc() As String
        Get
            Dim strRet As String = ""
            Dim s() As String = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If s.Length > 0 Then
                For i As Integer = 0 To s.Length - 1
                    If i = 0 Then
                        strRet &= s(0)
                    ElseIf i = 1 Then
                        strRet &= ", " & s(1)
                    ElseIf i = 2 Then
                        strRet &= ", Chuyên ngành: " & s(2)
                    ElseIf i = 3 Then
                        strRet &= ", Lớp: " & s(3)
                    End If
                Next
                If strRet <> "" Then
                    strRet = Mid(strRet, 1, Len(strRet) - 0)
                End If
            End If
            Return strRet
        End Get
    End Property

    ''' <summary>
    ''' Only subject nodes produce text, listing the levels from subject back to He; every other
    ''' level gives "".
    ''' </summary>
    Public ReadOnly Property Tieu_de_Lop() As String
        Get
            Dim strRet As String = ""
            Dim s() As String = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If s.Length > 3 Then
                strRet = " Lớp: " & s(3) & ", Chuyên ngành: " & s(2) & ", " & s(1) & ", " & s(0)
            End If
            Return strRet
        End Get
    End Property
    ''' <summary>
    ''' For example, this returns "Môn thi: X (Đợt thi: 1 - Năm: N - Hệ: A)"; levels above a subject
    ''' give "".
    ''' </summary>
    Public ReadOnly Property Tieu_de_ten_lop() As String
        Get
            Dim strRet As String = ""
            Dim s() As String = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If s.Length > 3 Then
                strRet = s(3) & " (" & s(2) & " - " & s(1) & " - " & s(0) & ")"
            End If
            Return strRet
        End Get
    End Property
#End Region
End Class
