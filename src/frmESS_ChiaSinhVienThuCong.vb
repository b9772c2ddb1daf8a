Imports System.Data.SqlClient
Imports ESSConnect

''' <summary>
''' Divides a supplementary-knowledge (BSKT) exam room's candidates by hand (frmESS_ToChucThi_PhanPhong_BSKT,
''' "Xem danh sách phòng và chia sinh viên thủ công"): the left list is the room's candidates, the right
''' list another room of the same subject group; the ticked candidates move between them, keeping their
''' SBD.
''' </summary>
Public Class frmESS_ChiaSinhVienThuCong
    Inherits System.Windows.Forms.Form

    Private mID_dot_thi_phong As Integer
    Private mID_dot_tuyen As Integer
    Private mDot_thi As Integer
    Private mID_mon As Integer
    Private mGroup As Integer

    Friend WithEvents lblPhong As New Label With {.Dock = DockStyle.Top, .Height = 28, .TextAlign = ContentAlignment.MiddleLeft, .Font = New Font("Tahoma", 9.75!, FontStyle.Bold)}
    Friend WithEvents grcPhong As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
    Friend WithEvents grvPhong As New DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents grcPhongDen As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
    Friend WithEvents grvPhongDen As New DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents cmbPhongDen As New ComboBox With {.Dock = DockStyle.Top, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents cmdChuyenDi As New Button With {.Text = "Chuyển sang >>", .Width = 110}
    Friend WithEvents cmdChuyenVe As New Button With {.Text = "<< Chuyển về", .Width = 110}
    Friend WithEvents cmdClose As New Button With {.Text = "Thoát", .Width = 110}

    ''' <summary>
    ''' Keeps the room being divided plus the round, exam turn, subject and group that pick its
    ''' sibling rooms in Load, then builds the whole layout in code.
    ''' </summary>
    Public Sub New(ID_dot_thi_phong As Integer, ID_dot_tuyen As Integer, Dot_thi As Integer, ID_mon As Integer, Group As Integer)
        mID_dot_thi_phong = ID_dot_thi_phong
        mID_dot_tuyen = ID_dot_tuyen
        mDot_thi = Dot_thi
        mID_mon = ID_mon
        mGroup = Group

        Me.Text = "Chia sinh viên thủ công"
        Me.Size = New Size(1000, 600)
        Me.StartPosition = FormStartPosition.CenterScreen
        Dim split As New SplitContainer With {.Dock = DockStyle.Fill, .SplitterDistance = 450}
        Dim pnlNut As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36, .FlowDirection = FlowDirection.RightToLeft}
        ' With RightToLeft flow the first control added sits at the right edge, so the buttons
        ' read "Chuyển sang >>", "<< Chuyển về", "Thoát" from left to right.
        pnlNut.Controls.AddRange(New Control() {cmdClose, cmdChuyenVe, cmdChuyenDi})
        split.Panel1.Controls.Add(grcPhong)
        ' The grid is added before the combo, so the combo docks to the top of Panel2 and the grid
        ' fills the space below it.
        split.Panel2.Controls.Add(grcPhongDen)
        split.Panel2.Controls.Add(cmbPhongDen)
        ' The panel and label are added after the split container, so they take the bottom and top
        ' edges and the Fill split gets what is left.
        Controls.Add(split)
        Controls.Add(pnlNut)
        Controls.Add(lblPhong)
        SetView(grcPhong, grvPhong, "DANH SÁCH THÍ SINH CỦA PHÒNG")
        SetView(grcPhongDen, grvPhongDen, "DANH SÁCH THÍ SINH CỦA PHÒNG CHUYỂN ĐẾN")
    End Sub

    ''' <summary>Gives a list its view and columns: a tick box, then SBD, record code, name and birth date.</summary>
    Private Sub SetView(grc As DevExpress.XtraGrid.GridControl, grv As DevExpress.XtraGrid.Views.Grid.GridView, Caption As String)
        ' The view is bound in both directions and registered with the control; after that the
        ' column definitions below take effect.
        grc.MainView = grv
        grc.ViewCollection.Add(grv)
        grv.GridControl = grc
        grv.OptionsView.ShowGroupPanel = False
        grv.OptionsView.ShowViewCaption = True
        grv.ViewCaption = Caption
        ' Fields and Captions are parallel arrays, matched by index.
        Dim Fields() As String = {"Chon", "SBD", "Ma_ho_so", "Ho_ten", "Ngay_sinh"}
        Dim Captions() As String = {"Chọn", "SBD", "Mã hồ sơ", "Họ tên", "Ngày sinh"}
        For i As Integer = 0 To Fields.Length - 1
            Dim col As New DevExpress.XtraGrid.Columns.GridColumn With {.FieldName = Fields(i), .Caption = Captions(i), .Name = grv.Name & Fields(i), .Visible = True, .VisibleIndex = i}
            ' Only the tick column (index 0) can be edited; the candidate data stays read-only.
            If i > 0 Then col.OptionsColumn.AllowEdit = False
            If Fields(i) = "Ngay_sinh" Then
                col.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                col.DisplayFormat.FormatString = "dd/MM/yyyy"
            End If
            grv.Columns.Add(col)
        Next
    End Sub

    ''' <summary>
    ''' Also called by ChuyenPhong with Nothing arguments to rebuild the combo counts and the left
    ''' list after a move.
    ''' </summary>
    Private Sub frmESS_ChiaSinhVienThuCong_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Lists every room with the same round, exam turn, subject and group, including this
            ' one. The correlated subquery counts each room's candidates.
            Dim dt As DataTable = Connect.SelectTable("SELECT ID_dot_thi_phong, Ten_phong, (SELECT COUNT(*) FROM BSKT_DotThi_ThiSinh t WHERE t.ID_dot_thi_phong = a.ID_dot_thi_phong) AS So_luong" &
                " FROM BSKT_DotThi_Phong a WHERE a.ID_dot_tuyen = @ID_dot_tuyen AND a.Dot_thi = @Dot_thi AND a.ID_mon = @ID_mon AND a.[Group] = @Group ORDER BY a.ID_dot_thi_phong",
                New SqlParameter("@ID_dot_tuyen", mID_dot_tuyen), New SqlParameter("@Dot_thi", mDot_thi), New SqlParameter("@ID_mon", mID_mon), New SqlParameter("@Group", mGroup))
            dt.Columns.Add("Hien_thi", GetType(String))
            For Each dr As DataRow In dt.Rows
                ' For example, room P101 holding 30 candidates shows as "P101 (30 thí sinh)".
                dr("Hien_thi") = dr("Ten_phong").ToString & " (" & dr("So_luong").ToString & " thí sinh)"
                If CInt(dr("ID_dot_thi_phong")) = mID_dot_thi_phong Then lblPhong.Text = "PHÒNG: " & dr("Ten_phong").ToString
            Next
            ' The current room is filtered out of the targets. The filter text holds only an
            ' Integer, so it is always a valid expression.
            Dim dv As New DataView(dt, "ID_dot_thi_phong <> " & mID_dot_thi_phong, "ID_dot_thi_phong", DataViewRowState.CurrentRows)
            FillCombo(cmbPhongDen, dv, "ID_dot_thi_phong", "Hien_thi")
            ' No target starts selected, so PhongDen returns 0 until the user picks a room.
            cmbPhongDen.SelectedIndex = -1
            grcPhong.DataSource = DanhSachThiSinh(mID_dot_thi_phong)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>The candidates placed in a room, by SBD.</summary>
    Private Function DanhSachThiSinh(ID_dot_thi_phong As Integer) As DataTable
        ' CONVERT(BIT,0) adds a Boolean Chon column that starts unticked on every row. ID is the
        ' placement row key that ChuyenPhong updates.
        Return Connect.SelectTable("SELECT CONVERT(BIT,0) AS Chon, a.ID, a.SBD, b.Ma_ho_so, b.Ho_ten, b.Ngay_sinh FROM BSKT_DotThi_ThiSinh a" &
            " JOIN TS_HoSoThiSinh b ON b.ID_thi_sinh = a.ID_thi_sinh WHERE a.ID_dot_thi_phong = @ID_dot_thi_phong ORDER BY a.SBD, b.Ho_ten",
            New SqlParameter("@ID_dot_thi_phong", ID_dot_thi_phong))
    End Function

    ''' <summary>
    ''' 0 stands for "no target room", and both the selector handler and ChuyenPhong test for it.
    ''' </summary>
    Private Function PhongDen() As Integer
        If cmbPhongDen.SelectedValue Is Nothing OrElse cmbPhongDen.SelectedIndex < 0 Then Return 0
        Return CInt(cmbPhongDen.SelectedValue)
    End Function

    Private Sub cmbPhongDen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPhongDen.SelectedIndexChanged
        Try
            ' With no target the right grid is cleared rather than queried for room 0.
            If PhongDen() = 0 Then
                grcPhongDen.DataSource = Nothing
            Else
                grcPhongDen.DataSource = DanhSachThiSinh(PhongDen())
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub cmdChuyenDi_Click(sender As Object, e As EventArgs) Handles cmdChuyenDi.Click
        ' Moves the ticked left-hand candidates into the room chosen in the combo.
        ChuyenPhong(grcPhong, PhongDen())
    End Sub

    Private Sub cmdChuyenVe_Click(sender As Object, e As EventArgs) Handles cmdChuyenVe.Click
        ' Moves the ticked right-hand candidates back into the room this form was opened for.
        ChuyenPhong(grcPhongDen, mID_dot_thi_phong)
    End Sub

    ''' <summary>Moves the ticked candidates of a list into a room, then shows both rooms again.</summary>
    Private Sub ChuyenPhong(grcTu As DevExpress.XtraGrid.GridControl, ID_dot_thi_phong_den As Integer)
        Try
            ' Only the combo can yield 0 here; the room passed from the constructor is used
            ' unchanged.
            If ID_dot_thi_phong_den = 0 Then
                Thongbao("Bạn hãy chọn phòng chuyển đến")
                Exit Sub
            End If
            ' If the right grid has no list loaded, dt is Nothing, and this is reported as "no
            ' candidate chosen".
            Dim dt As DataTable = TryCast(grcTu.DataSource, DataTable)
            Dim dtChon As DataTable = If(dt Is Nothing, Nothing, SelectToTable(dt, "Chon = True"))
            If dtChon Is Nothing OrElse dtChon.Rows.Count = 0 Then
                Thongbao("Bạn hãy chọn sinh viên để chuyển")
                Exit Sub
            End If
            ' Each placement row gets its own UPDATE that changes only the room, so SBD and
            ' candidate stay as they were. If one update fails, the rows already moved stay moved
            ' and the rest are skipped.
            For Each dr As DataRow In dtChon.Rows
                Connect.Execute("UPDATE BSKT_DotThi_ThiSinh SET ID_dot_thi_phong = @ID_dot_thi_phong WHERE ID = @ID",
                                New SqlParameter("@ID_dot_thi_phong", ID_dot_thi_phong_den), New SqlParameter("@ID", CInt(dr("ID"))))
            Next
            ' The target is read before reloading, because Load resets the combo to no selection.
            Dim iPhongDen As Integer = PhongDen()
            frmESS_ChiaSinhVienThuCong_Load(Nothing, Nothing)
            ' Restoring the target fires SelectedIndexChanged, which refills the right grid with
            ' its new contents.
            cmbPhongDen.SelectedValue = iPhongDen
            Thongbao("Chuyển phòng thành công " & dtChon.Rows.Count & " thí sinh")
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
