' Shows admission batches for the current user as a three-level tree (system, year, exam round)
' and gives the hosting form the fields of the selected node. HienThi_ESSTreeView_TuyenSinh loads
' a DataTable and passes it to TreeView_Lop, which stores each node's keys in its Tag as
' '#'-separated text. When a node is selected, trvLop_AfterSelect unpacks that Tag into the
' private fields and then raises TreeNodeSelected_, so handlers can read ID_he, Nam_tuyen_sinh,
' Dot_thi and the other properties at that point. The title properties instead read the selected
' node's FullPath or Tag each time they are called.
Imports ESS.Objects
Imports System.ComponentModel
Public Class TreeView_TuyenSinh
    ''' <summary>
    ''' Last table loaded by HienThi_ESSTreeView_TuyenSinh or assigned through dt_tuyensinh;
    ''' assigning it does not rebuild the tree.
    ''' </summary>
    Private mdt_tuyensinh As DataTable

    ''' <summary>
    ''' Raised at the end of each selection, after the selection fields have been refreshed.
    ''' </summary>
    Public Event TreeNodeSelected_()    'Tuy biến sự kiện
    Private mDot_thi As Integer = 0
    Private mID_he As Integer = 0
    Private mID_dot_tuyen As Integer = 0
    Private mTen_he As String = ""
    Private mNam_tuyen_sinh As Integer = 0
    Private mDia_diem_TS As String = ""
    ''' <summary>
    ''' Node currently highlighted; it starts as a detached node, so the first colour reset touches
    ''' nothing in the tree.
    ''' </summary>
    Private mNode As New TreeNode


    Private Sub trvLop_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvTuyenSinh.AfterSelect
        If e.Node Is Nothing Then Exit Sub
        ' The number of Tag parts gives the level: 2 for a system node, 3 for a year node and 6
        ' for an exam-round node, as written by TreeView_Lop.
        Dim arr() As String = Split(CType(e.Node.Tag, String), "#")
        ' Restore the previously highlighted node before tracking the new one, so only one node
        ' stays coloured.
        mNode.BackColor = trvTuyenSinh.BackColor
        mNode = e.Node
        mNode.BackColor = Color.DeepSkyBlue

        e.Node.BackColor = Color.FromArgb(100, 0, 102, 204)

        ' Clear the previous selection's values so a shallower node does not keep a deeper node's
        ' year or round.
        mDot_thi = 0
        mID_he = 0
        mTen_he = ""
        mNam_tuyen_sinh = 0

        ' System node, e.g. '5#A' gives ID_he 5 and Ten_he 'A', with year and round left at 0.
        If arr.Length <= 2 Then
            If arr.Length >= 1 Then
                ' String parts are converted to Integer implicitly when they are assigned.
                mID_he = arr(0)
            End If
            If arr.Length >= 2 Then
                mTen_he = arr(1)
            Else
                mTen_he = ""
            End If
            mID_dot_tuyen = 0
        ElseIf arr.Length <= 3 Then
            If arr.Length >= 1 Then
                mID_he = arr(0)
            End If
            If arr.Length >= 2 Then
                mNam_tuyen_sinh = arr(1)
            Else
                mNam_tuyen_sinh = 0
            End If
            If arr.Length >= 3 Then
                mTen_he = arr(2)
            Else
                mTen_he = ""
            End If
            mID_dot_tuyen = 0
        Else
            ' Exam-round node: parts 0 to 4 hold ID_he, year, round, Ten_he and ID_dot_tuyen; the
            ' sixth part, the location, is read later by Dia_diem_TS.
            If arr.Length >= 4 Then
                mID_he = arr(0)
                mNam_tuyen_sinh = arr(1)
                mDot_thi = arr(2)
                If arr.Length >= 4 Then
                    mTen_he = arr(3)
                Else
                    mTen_he = ""
                End If

                If arr.Length >= 5 Then
                    mID_dot_tuyen = arr(4)
                Else
                    mID_dot_tuyen = 0
                End If
            End If
        End If
        RaiseEvent TreeNodeSelected_()

    End Sub

    ''' <summary>
    ''' Does nothing when the tree control is absent; otherwise it reloads the rows for
    ''' gobjUser.UserID and rebuilds the whole tree.
    ''' </summary>
    Public Sub HienThi_ESSTreeView_TuyenSinh()
        If trvTuyenSinh IsNot Nothing Then
            Dim objLop As New ESS.Bussines.Lop_Bussines
            mdt_tuyensinh = objLop.Load_Treeview_DanhSachDotTuyenSinh(gobjUser.UserID)

            TreeView_Lop(Me.trvTuyenSinh, mdt_tuyensinh)
        End If
    End Sub
    ''' <summary>
    ''' Builds the tree in one pass and relies on grouped rows: all rows of one ID_He, and within it
    ''' of one year, must be consecutive, because a new group starts whenever a row differs from the
    ''' previous one. Each idx counter holds the index of the last node added at its level, since
    ''' Nodes.Add appends. E.g. rows (1,2020,r1), (1,2020,r2), (1,2021,r1), (2,2020,r1) give system
    ''' 1 with years 2020 (two rounds) and 2021, then system 2.
    ''' </summary>
    Private Sub TreeView_Lop(ByVal trvLop As Windows.Forms.TreeView, ByVal dtLop As DataTable, Optional ByVal SelectAll As Boolean = False)
        trvLop.Nodes.Clear()
        Dim Lop As DataRow

        Dim Nam As Integer = 0
        Dim ID_He_truoc As Integer = 0
        Dim idxTrue As Integer = -1
        Dim idxTrue_Nam As Integer = -1
        Dim idxTrue_dot_thi As Integer = -1
        Dim bolAuto As Boolean = False
        Dim ndAuto_Lop As TreeNode = Nothing

        For Each Lop In dtLop.Rows
            ' Same system as the previous row: add a round under the current year, or first open a
            ' new year.
            If ID_He_truoc = Lop("ID_He") Then

' This point is also reached by the jump from a new system node, where Nam was reset to 0, so a
' non-zero year opens a new year node.
NAM:            If Nam = Lop!Nam_tuyen_sinh Then
' Reached by the jump after a new year node with idxTrue_dot_thi reset to 0, so the round added
' here sits at that index; '- location' is appended only when Dia_diem_TS is non-empty.
NOT_NAM:            trvLop.Nodes.Item(idxTrue).Nodes.Item(idxTrue_Nam).Nodes.Add("Đợt thi: " & Lop("Dot_thi") & IIf(Lop("Dia_diem_TS").ToString <> "", "- " & Lop("Dia_diem_TS").ToString(), ""))
                    trvLop.Nodes.Item(idxTrue).Nodes.Item(idxTrue_Nam).Nodes.Item(idxTrue_dot_thi).Tag = Lop("ID_he") & "#" & Lop("Nam_tuyen_sinh") & "#" & Lop("Dot_thi") & "#" & Lop("Ten_he").ToString & "#" & Lop("ID_dot_tuyen").ToString & "#" & Lop("Dia_diem_TS").ToString
                    trvLop.Nodes.Item(idxTrue).Nodes.Item(idxTrue_Nam).Nodes.Item(idxTrue_dot_thi).ImageIndex = 1
                    trvLop.Nodes.Item(idxTrue).Nodes.Item(idxTrue_Nam).Nodes.Item(idxTrue_dot_thi).SelectedImageIndex = 1
                    idxTrue_dot_thi = idxTrue_dot_thi + 1
                Else
                    ' New year under the current system; the round counter restarts at 0 before
                    ' the jump back that adds this row's round.
                    idxTrue_Nam = idxTrue_Nam + 1
                    trvLop.Nodes.Item(idxTrue).Nodes.Add("Năm: " & Lop("Nam_tuyen_sinh"))
                    trvLop.Nodes.Item(idxTrue).Nodes.Item(idxTrue_Nam).Tag = Lop("ID_he").ToString & "#" & Lop("Nam_tuyen_sinh") & "#" & Lop("Ten_he").ToString
                    trvLop.Nodes.Item(idxTrue).Nodes.Item(idxTrue_Nam).ImageIndex = 1
                    trvLop.Nodes.Item(idxTrue).Nodes.Item(idxTrue_Nam).SelectedImageIndex = 1
                    idxTrue_dot_thi = 0
                    GoTo NOT_NAM
                End If

            Else

                ' New system: add its node expanded, reset year tracking, then jump to add this
                ' row's year and round.
                idxTrue = idxTrue + 1
                trvLop.Nodes.Add("Hệ: " & Lop("Ten_he"))
                trvLop.Nodes.Item(idxTrue).Tag = Lop("ID_he") & "#" & Lop("Ten_he").ToString
                trvLop.Nodes.Item(idxTrue).ImageIndex = 1
                trvLop.Nodes.Item(idxTrue).SelectedImageIndex = 1
                trvLop.Nodes(idxTrue).Expand()
                idxTrue_Nam = -1
                Nam = 0
                GoTo NAM
            End If

            ' Keep this row's keys to compare with the next row.
            ID_He_truoc = CType(Lop("ID_he"), Integer)
            Nam = CType(Lop("Nam_tuyen_sinh"), Integer)


        Next

    End Sub

    Private Sub TreeView_TuyenSinh_TreeNodeSelected_() Handles Me.TreeNodeSelected_

    End Sub
    Public Property dt_tuyensinh() As DataTable
        Get
            Return mdt_tuyensinh
        End Get
        Set(ByVal value As DataTable)
            mdt_tuyensinh = value
        End Set
    End Property
    ''' <summary>
    ''' These read-only values reflect the last AfterSelect; they are 0 or empty before any
    ''' selection.
    ''' </summary>
    Public ReadOnly Property ID_dot_tuyen() As Integer
        Get
            Return mID_dot_tuyen
        End Get
    End Property
    Public ReadOnly Property ID_he() As Integer
        Get
            Return mID_he
        End Get
    End Property
    Public ReadOnly Property Ten_he() As String
        Get
            Return mTen_he
        End Get
    End Property
    Public ReadOnly Property Nam_tuyen_sinh() As Integer
        Get
            Return mNam_tuyen_sinh
        End Get
    End Property
    Public ReadOnly Property Dot_thi() As Integer
        Get
            Return mDot_thi
        End Get
    End Property
    ''' <summary>
    ''' Every title property reads SelectedNode without a check, so a node must be selected first.
    ''' Tieu_de joins the path segments with ', ', e.g. 'Hệ: A\Năm: 2020\Đợt thi: 1' gives 'Hệ: A,
    ''' Năm: 2020, Đợt thi: 1'; a top-level node alone gives an empty string.
    ''' </summary>
    Public ReadOnly Property Tieu_de() As String
        Get
            Dim str As String = ""
            Dim arr() As String
            arr = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            ' Four or more segments give only the fourth segment, prefixed with 'Lớp: '.
            If arr.Length > 3 Then
                str = "Lớp: " & arr(3)
            ElseIf arr.Length > 1 Then
                For int As Integer = 0 To arr.Length - 1
                    Select Case int
                        Case 0
                            str = str & arr(0)
                        Case 1
                            str &= ", " & arr(1)
                        Case 2
                            str &= ", " & arr(2)
                        Case 3
                            str &= ", Lớp: " & arr(3)
                    End Select
                Next
                If str <> "" Then
                    str = Mid(str, 1, Len(str))
                End If
            End If
            Return str
        End Get
    End Property
    ''' <summary>
    ''' Joins every segment except the last, i.e. the selected node's ancestors, then drops the
    ''' trailing ', '; the example above gives 'Hệ: A, Năm: 2020', and a top-level node gives an
    ''' empty string.
    ''' </summary>
    Public ReadOnly Property Tieu_de_chung() As String
        Get
            Dim str As String = ""
            Dim arr() As String
            arr = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If arr.Length > 0 Then
                For int As Integer = 0 To arr.Length - 2
                    str &= arr(int) & ", "
                Next
                If str <> "" Then
                    str = Mid(str, 1, Len(str) - 2)
                End If
            End If
            Return str
        End Get
    End Property
    ''' <summary>
    ''' Joins the same way as Tieu_de, but a top-level node returns its single segment, e.g. 'Hệ:
    ''' A'.
    ''' </summary>
    Public ReadOnly Property Tieu_de_KhoaHoc() As String
        Get
            Dim str As String = ""
            Dim arr() As String
            arr = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If arr.Length > 0 Then
                For int As Integer = 0 To arr.Length - 1
                    Select Case int
                        Case 0
                            str = str & arr(0)
                        Case 1
                            str &= ", " & arr(1)
                        Case 2
                            str &= ", " & arr(2)
                        Case 3
                            str &= ", Lớp: " & arr(3)
                    End Select
                Next
                If str <> "" Then
                    str = Mid(str, 1, Len(str) - 0)
                End If
            End If
            Return str
        End Get
    End Property
    ''' <summary>
    ''' Only exam-round tags have a sixth part, so every other node gives an empty location.
    ''' </summary>
    Public ReadOnly Property Dia_diem_TS() As String
        Get
            Dim str As String = ""
            Dim arr() As String

            arr = Split(CType(trvTuyenSinh.SelectedNode.Tag, String), "#")
            If arr.Length >= 6 Then
                str = arr(5)
            End If
            Return str
        End Get
    End Property
    ''' <summary>
    ''' Needs at least four path segments, otherwise returns an empty string; the segments are
    ''' listed from the deepest back to the root.
    ''' </summary>
    Public ReadOnly Property Tieu_de_Lop() As String
        Get
            Dim str As String = ""
            Dim arr() As String
            arr = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If arr.Length > 3 Then
                str = " Lớp: " & arr(3) & ", Chuyên ngành: " & arr(2) & ", " & arr(1) & ", " & arr(0)
            End If
            Return str
        End Get
    End Property
    ''' <summary>
    ''' Same four-segment condition, formatted as the fourth segment followed by the first three in
    ''' reverse order inside brackets.
    ''' </summary>
    Public ReadOnly Property Tieu_de_ten_lop() As String
        Get
            Dim str As String = ""
            Dim arr() As String
            arr = Split(trvTuyenSinh.SelectedNode.FullPath, "\")
            If arr.Length > 3 Then
                str = arr(3) & " (" & arr(2) & " - " & arr(1) & " - " & arr(0) & ")"
            End If
            Return str
        End Get
    End Property

End Class
