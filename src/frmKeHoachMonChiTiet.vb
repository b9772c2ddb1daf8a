' Two forms for a plan of courses. The first pushes a lecturer or a room chosen on one plan row
' down to every class of the current enrolment round that matches that row's course and major. It
' writes the value into both the class table and its events table. Each call reloads the round's
' class list, filters it in memory and sends one SQL batch per matched class. The second form is a
' modal dialog that shows a plan table in a grid, lets the user edit weekly theory and practice
' periods, keeps running totals, and on save hands the table back through dtKH with OK set to
' True.
Imports ESS.Bussines
Imports ESSConnect

Partial Public Class frmKeHoachMonChiTietList_New
    Inherits System.Windows.Forms.Form
#Region "Declaration"
    Dim _khTuan As KeHoachTuan_BLL
#End Region

#Region "Methods_Update_GiaoVien_Phong"
    Private Sub UpdateGiaoVienChoLopTinChiSuKien(dr As DataRow)
        Try
            _khTuan = New KeHoachTuan_BLL(mID_kh)
            ' Loads every class of the open round once. Matching by course and major is then done in
            ' memory with DataTable.Select.
            Dim sqlLocLTC As String = " Select ltc.ID_lop_bskt,mtc.ID_mon, mtc.ID_chuyen_nganh " _
                & " FROM BSKT_Mon mtc " _
                & " JOIN BSKT_Lop ltc ON ltc.ID_mon_bskt = mtc.ID_mon_bskt " _
                & " AND mtc.ID_dot_tuyen = " & mID_dot_tuyen
            Dim dtLocLTC = Connect.SelectTable(sqlLocLTC)

            ' These values are read from the plan row with implicit conversion from Object, so a
            ' DBNull in any of them throws. The empty Catch then swallows the error and no class
            ' is updated.
            Dim _id_chuyen_nganh As Integer = dr("ID_chuyen_nganh")
            Dim _id_mon As Integer = dr("ID_mon")
            Dim _id_kh_mon As Integer = dr("ID_kh_mon")
            Dim _id_gv As Integer = CInt(dr("ID_cb"))

            Dim drHoc() As DataRow
            ' For course 7 and major 3 the filter text is "ID_mon = 7 AND (ID_chuyen_nganh =
            ' '3')". When nothing matches, the loop below does not run and nothing is written.
            drHoc = dtLocLTC.Select("ID_mon = " & _id_mon & " AND (ID_chuyen_nganh = " & "'" & _id_chuyen_nganh & "'" & ")")
            For i As Integer = 0 To drHoc.Count - 1
                Dim _id_lop_bskt As Integer = drHoc(i)("ID_lop_bskt")
                ' The guard is evaluated by the server. With lecturer 5 and class 12 the batch
                ' becomes "IF 5 > 0 BEGIN UPDATE ... END", and both the events and the class row
                ' get lecturer 5. With lecturer 0 the test "IF 0 > 0" fails, so a blank lecturer
                ' never overwrites an existing assignment.
                Connect.Execute(" IF " & _id_gv & " > 0 " _
                                & " BEGIN " _
                                & "     UPDATE BSKT_Sukiens SET ID_cb = " & _id_gv & " WHERE ID_lop_bskt = " & _id_lop_bskt _
                                & "     UPDATE BSKT_Lop SET ID_cb = " & _id_gv & " WHERE ID_lop_bskt = " & _id_lop_bskt _
                                & " END ")
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same path as the lecturer update above, but copies the row's room into the
    ''' matched classes and their events.
    ''' </summary>
    Private Sub UpdatePhongHocChoLopTinChiSuKien(dr As DataRow)
        Try
            _khTuan = New KeHoachTuan_BLL(mID_kh)
            Dim sqlLocLTC As String = " Select ltc.ID_lop_bskt,mtc.ID_mon, mtc.ID_chuyen_nganh " _
                & " FROM BSKT_Mon mtc " _
                & " JOIN BSKT_Lop ltc ON ltc.ID_mon_bskt = mtc.ID_mon_bskt " _
                & " AND mtc.ID_dot_tuyen = " & mID_dot_tuyen
            Dim dtLocLTC = Connect.SelectTable(sqlLocLTC)

            Dim _id_chuyen_nganh As Integer = dr("ID_chuyen_nganh")
            Dim _id_mon As Integer = dr("ID_mon")
            Dim _id_kh_mon As Integer = dr("ID_kh_mon")
            ' A DBNull room throws here and is swallowed by the Catch. A room id of 0 or less
            ' passes this point but is skipped by the SQL guard below.
            Dim _id_phong As Integer = dr("ID_phong_hoc")

            Dim drHoc() As DataRow
            drHoc = dtLocLTC.Select("ID_mon = " & _id_mon & " AND (ID_chuyen_nganh = " & "'" & _id_chuyen_nganh & "'" & ")")
            For i As Integer = 0 To drHoc.Count - 1
                Dim _id_lop_bskt As Integer = drHoc(i)("ID_lop_bskt")
                Connect.Execute(" IF " & _id_phong & " > 0 " _
                                & " BEGIN " _
                                & "     UPDATE BSKT_Sukiens SET ID_phong = " & _id_phong & " WHERE ID_lop_bskt = " & _id_lop_bskt _
                                & "     UPDATE BSKT_Lop SET ID_phong = " & _id_phong & " WHERE ID_lop_bskt = " & _id_lop_bskt _
                                & " END ")
            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region
End Class


''' <summary>
''' Dialog for entering weekly theory and practice periods per course. The caller passes the table
''' in, reads OK after the dialog closes, and takes the edited table from dtKH.
''' </summary>
Public Class frmKeHoachMonChiTietXepTiet
    Inherits System.Windows.Forms.Form
#Region "Khai báo các biến"

    Dim Loader As Boolean = False

    ''' <summary>
    ''' Only cmdSave sets this to True, so closing through the Exit button or the window's close box
    ''' reports False.
    ''' </summary>
    Private mOK As Boolean = False
    Private mdtKH As DataTable
    ''' <summary>
    ''' Stores the table before the modal loop starts, because the Load handler binds the grid to
    ''' mdtKH.
    ''' </summary>
    Public Sub ShowDialog(dtKH As DataTable)
        Me.mdtKH = dtKH
        MyBase.ShowDialog()
    End Sub
    ''' <summary>
    ''' Runs after DataSource is set, so Clear removes any columns already on the grid. Only these
    ''' six columns remain, bound to the table by DataPropertyName. Only the two weekly-period
    ''' columns are left editable.
    ''' </summary>
    Private Sub FormatDataGridView(ByVal grdView As DataGridView)
        Try
            grdView.Columns.Clear()
            grdView.AllowUserToOrderColumns = False
            ' STT
            Dim griSTT = New DataGridViewTextBoxColumn
            With griSTT
                .Name = "STT_mon"
                .DataPropertyName = "STT_mon"
                .HeaderText = "STT"
                .Width = 40
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ReadOnly = True
            End With
            grdView.Columns.Add(griSTT)

            ' TEN Mon
            Dim txtTen = New DataGridViewTextBoxColumn
            With txtTen
                .Name = "Ten_mon"
                .DataPropertyName = "Ten_mon"
                .HeaderText = "Tên học phần"
                .Width = 300
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdView.Columns.Add(txtTen)

            ' Tong so ly thuyet
            Dim tong_so_ly_thuyet = New DataGridViewTextBoxColumn
            With tong_so_ly_thuyet
                .Name = "Tong_so_ly_thuyet"
                .DataPropertyName = "Tong_so_ly_thuyet"
                .HeaderText = "Lý thuyết"
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdView.Columns.Add(tong_so_ly_thuyet)

            ' Tong so thuc hanh
            Dim tong_so_thuc_hanh = New DataGridViewTextBoxColumn
            With tong_so_thuc_hanh
                .Name = "Tong_so_thuc_hanh"
                .DataPropertyName = "Tong_so_thuc_hanh"
                .HeaderText = "Thực hành"
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdView.Columns.Add(tong_so_thuc_hanh)

            ' so tiet ly thuyet
            Dim so_tiet_ly_thuyet = New DataGridViewTextBoxColumn
            With so_tiet_ly_thuyet
                .Name = "So_tiet_ly_thuyet"
                .DataPropertyName = "So_tiet_ly_thuyet"
                .HeaderText = "Số tiết LT / tuần"
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                ' This column and the practice one below are the only cells the user can change.
                ' CellEndEdit recomputes the totals from them.
                .ReadOnly = False

            End With
            grdView.Columns.Add(so_tiet_ly_thuyet)

            ' so tiet thuc hanh
            Dim So_tiet_thuc_hanh = New DataGridViewTextBoxColumn
            With So_tiet_thuc_hanh
                .Name = "So_tiet_thuc_hanh"
                .DataPropertyName = "So_tiet_thuc_hanh"
                .HeaderText = "Số tiết TH / tuần"
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = False
            End With
            grdView.Columns.Add(So_tiet_thuc_hanh)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
#End Region 'Khai báo các biến

    Private Sub frmLapKeHoachNamCreate_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' The DataSource is assigned before the grid is set up and its columns are rebuilt.
        ' CellEndEdit and cmdSave later rely on it being a DataView.
        Me.grdViewMonChiTiet.DataSource = mdtKH.DefaultView
        SetUpDataGridView(grdViewMonChiTiet)
        FormatDataGridView(grdViewMonChiTiet)
    End Sub
    Private Sub frmLapKeHoachNamCreate_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Fills the whole client area with a vertical gradient at 90 degrees, running from
        ' gBgColor1 to gBgColor2.
        Using backBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
            e.Graphics.FillRectangle(backBrush, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub
    Private Sub grdViewMonChiTiet_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdViewMonChiTiet.CellEndEdit
        Try
            ' DataSource is the DataView set in Load. Its late-bound Table property gives the
            ' underlying table, so every row is summed, including any the view hides.
            Dim dtView As DataTable = grdViewMonChiTiet.DataSource.Table
            Dim numTongLT As Integer
            Dim numTongTH As Integer
            For i As Integer = 0 To dtView.Rows.Count - 1
                ' Prefixing "0" turns blank or DBNull cells into "0", and "4" becomes "04", which
                ' is 4. Rows holding 2, blank and 3 total 5. Text that is not a number makes CInt
                ' throw, and the message is shown instead.
                numTongLT += CInt("0" & dtView.Rows(i)("So_tiet_ly_thuyet").ToString)
                numTongTH += CInt("0" & dtView.Rows(i)("So_tiet_thuc_hanh").ToString)
            Next
            lblTong_ly_thuyet.Text = numTongLT
            lblTong_thuc_hanh.Text = numTongTH
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        ' Commits a cell that is still in edit mode, so its value reaches the table before the
        ' table is handed back.
        Me.grdViewMonChiTiet.EndEdit()
        ' Assigns the same table the dialog was given, since the grid edits it in place through
        ' its DataView.
        Me.dtKH = Me.grdViewMonChiTiet.DataSource.Table

        Me.OK = True
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Me.OK = False
        Me.Close()
    End Sub
    ''' <summary>
    ''' Read by the caller after ShowDialog returns to tell a save from a cancel.
    ''' </summary>
    Public Property OK As Boolean
        Set(ByVal value As Boolean)
            mOK = value
        End Set
        Get
            Return mOK
        End Get
    End Property


    ''' <summary>
    ''' Holds the table given to ShowDialog and, after a save, the table the grid edited.
    ''' </summary>
    Public Property dtKH() As DataTable
        Get
            Return mdtKH
        End Get
        Set(ByVal Value As DataTable)
            mdtKH = Value
        End Set
    End Property

End Class
