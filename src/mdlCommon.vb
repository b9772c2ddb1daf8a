Imports System.Data.SqlClient
Imports System.Configuration

''' <summary>
''' The program's globals and the helpers the screens share. Report helpers are in
''' mdlCommon.Reports.vb.
''' </summary>
Partial Public Module mdlCommon

    ''' <summary>The signed-in user, loaded at start from the user the settings name.</summary>
    Public gobjUser As New NguoiDung
    ''' <summary>The function whose rights and log entries the open screen uses.</summary>
    Public gFunctionID As Integer
    ''' <summary>The admissions subsystem, under which its log entries are written and read (frmESS_TraLog).</summary>
    Public Const ID_phan_he As Integer = 32

    Public Enum LoaiSuKien
        Xem = 0
        Them = 1
        Sua = 2
        Xoa = 3
    End Enum

    ''' <summary>
    ''' Reads the user named in the settings and fills the globals the screens read. Sign-in is
    ''' not rebuilt: the settings name the user.
    ''' </summary>
    Public Sub LoadUser(ByVal UserName As String)
        Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT UserID, UserName, FullName, ID_dv FROM SYS_NguoiDung WHERE UserName = @UserName", New SqlParameter("@UserName", UserName))
        If dt.Rows.Count = 0 Then Throw New ApplicationException("Không có người dùng " & UserName)
        Dim dr As DataRow = dt.Rows(0)
        gobjUser = New NguoiDung With {.UserID = dr("UserID"), .UserName = dr("UserName").ToString, .FullName = dr("FullName").ToString, .ID_dv = IIf(IsDBNull(dr("ID_dv")), 0, dr("ID_dv"))}
        gTieu_de_ten_bo = ConfigurationManager.AppSettings("TieuDeTenBo")
        gTieu_de_ten_truong = ConfigurationManager.AppSettings("TieuDeTenTruong")
    End Sub

    ''' <summary>Binds a combo to a table: the first column is the value, the second (or the first) the text.</summary>
    Public Sub FillCombo(ByVal cmb As ComboBox, ByVal dt As DataTable)
        FillCombo(cmb, dt, dt.Columns(0).ColumnName, dt.Columns(IIf(dt.Columns.Count > 1, 1, 0)).ColumnName)
    End Sub

    Public Sub FillCombo(ByVal cmb As ComboBox, ByVal dt As DataTable, ByVal ValueMember As String, ByVal DisplayMember As String)
        FillCombo(cmb, dt.DefaultView, ValueMember, DisplayMember)
    End Sub

    Public Sub FillCombo(ByVal cmb As ComboBox, ByVal dv As DataView, ByVal ValueMember As String, ByVal DisplayMember As String)
        cmb.DataSource = Nothing
        cmb.DisplayMember = DisplayMember
        cmb.ValueMember = ValueMember
        cmb.DataSource = dv
    End Sub

    ''' <summary>Fills a combo with the admission years that have rounds, newest first.</summary>
    Public Sub FillComboNam(ByVal cmb As ComboBox)
        Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT DISTINCT Nam_tuyen_sinh FROM TS_DotTuyenSinh ORDER BY Nam_tuyen_sinh DESC")
        FillCombo(cmb, dt)
    End Sub

    ''' <summary>Fills a combo with the rounds (TS_DotTuyenSinh) of the system and year the other two combos show.</summary>
    Public Sub FillComboDotTuyen(ByVal cmb As ComboBox, ByVal cmbID_he As ComboBox, ByVal cmbNam_tuyen_sinh As ComboBox)
        Dim ID_he As Integer = If(cmbID_he.SelectedValue Is Nothing, 0, CInt(cmbID_he.SelectedValue))
        Dim Nam As Integer = If(cmbNam_tuyen_sinh.SelectedValue IsNot Nothing, CInt(cmbNam_tuyen_sinh.SelectedValue), If(IsNumeric(cmbNam_tuyen_sinh.Text), CInt(cmbNam_tuyen_sinh.Text), 0))
        FillCombo(cmb, ESSConnect.Connect.SelectTable("SELECT ID_dot_tuyen, Ten_dot FROM TS_DotTuyenSinh WHERE ID_he = @ID_he AND Nam_tuyen_sinh = @Nam_tuyen_sinh ORDER BY ID_dot_tuyen",
                                                      New SqlParameter("@ID_he", ID_he), New SqlParameter("@Nam_tuyen_sinh", Nam)))
    End Sub

    ''' <summary>Empties the combo that has the focus (the screens call it on the Delete key).</summary>
    Public Sub HandleCombo_Delkey(ByVal frm As Form)
        Dim ctl As Control = frm.ActiveControl
        While TypeOf ctl Is ContainerControl AndAlso CType(ctl, ContainerControl).ActiveControl IsNot Nothing
            ctl = CType(ctl, ContainerControl).ActiveControl
        End While
        If TypeOf ctl Is ComboBox Then
            ' Under Mono one -1 on a bound combo lands on the first row; the second clears it.
            CType(ctl, ComboBox).SelectedIndex = -1
            CType(ctl, ComboBox).SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Lays the items of right-to-left tool strips out from the right, as Windows does; Mono's tool
    ''' strip ignores RightToLeft and would put them under the inputs on the left.
    ''' </summary>
    Public Sub AlignRightToLeftToolStrips(ByVal ctl As Control)
        If TypeOf ctl Is ToolStrip AndAlso ctl.RightToLeft = RightToLeft.Yes Then
            For Each item As ToolStripItem In CType(ctl, ToolStrip).Items
                item.Alignment = ToolStripItemAlignment.Right
            Next
        End If
        For Each child As Control In ctl.Controls
            AlignRightToLeftToolStrips(child)
        Next
    End Sub

    Public Sub SetErrPro(ByVal ctl As Control, ByVal errPro As ErrorProvider, ByVal strMessage As String, ByVal Align As ErrorIconAlignment)
        errPro.SetIconAlignment(ctl, Align)
        errPro.SetError(ctl, strMessage)
    End Sub

    ''' <summary>A date the user typed or the code formatted, as ISO text for the SQL the screens build.</summary>
    Public Function ConvertDateSQL(ByVal strDate As String) As String
        Return CDate(strDate).ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A number for the SQL the screens build, with a period as decimal separator whatever the regional settings; an empty value is NULL.</summary>
    Public Function ConvertNumberSQL(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return "NULL"
        Return Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The rows a grid shows, with its filter and order.</summary>
    Public Function GetFilteredDataView(ByVal grc As DevExpress.XtraGrid.GridControl) As DataView
        Dim dv As DataView = TryCast(grc.DataSource, DataView)
        If dv Is Nothing Then dv = CType(grc.DataSource, DataTable).DefaultView
        Return New DataView(dv.Table, dv.RowFilter, dv.Sort, dv.RowStateFilter)
    End Function

    ''' <summary>Asks where to save a file; tests set it to answer without a dialog.</summary>
    Public AskSaveFileName As Func(Of String, String) =
        Function(filter As String)
            Using dlg As New SaveFileDialog With {.Filter = filter}
                If dlg.ShowDialog() = DialogResult.OK Then Return dlg.FileName
            End Using
            Return ""
        End Function

    ''' <summary>Writes what a grid shows into an Excel file the user names.</summary>
    Public Sub ExportToExcel(ByVal grc As DevExpress.XtraGrid.GridControl)
        Dim FileName As String = AskSaveFileName("Excel (*.xlsx)|*.xlsx")
        If FileName = "" Then Exit Sub
        grc.ExportToXlsx(FileName)
        Thongbao("Xuất dữ liệu ra Excel thành công!")
    End Sub

    ''' <summary>Lays out a grid the way the screens show lists: read-only columns sized to their text.</summary>
    Public Sub FormatGridControl(ByVal grc As DevExpress.XtraGrid.GridControl, ByVal ColumnsEdit() As String)
        Dim grv As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(grc.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
        If grv Is Nothing Then Exit Sub
        For Each col As DevExpress.XtraGrid.Columns.GridColumn In grv.Columns
            col.OptionsColumn.AllowEdit = ColumnsEdit IsNot Nothing AndAlso Array.IndexOf(ColumnsEdit, col.FieldName) >= 0
        Next
    End Sub

    ''' <summary>The signed-in user's rights on a function (its own row, or the row for all functions, 0).</summary>
    Private Function Quyen(ByVal ID_chuc_nang As Integer) As DataRow
        Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT Them, Sua, Xoa FROM SYS_NguoiDung_Quyen WHERE UserID = @UserID AND ID_chuc_nang IN (0, @ID_chuc_nang) ORDER BY ID_chuc_nang DESC",
                                                             New SqlParameter("@UserID", gobjUser.UserID), New SqlParameter("@ID_chuc_nang", ID_chuc_nang))
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    Public Function CheckQuyen(ByVal ID_chuc_nang As Integer) As Boolean
        Return Quyen(ID_chuc_nang) IsNot Nothing
    End Function

    ''' <summary>Disables a screen's add, edit, plan and delete commands that the user's rights on the open function do not allow; a command the screen switched off stays off.</summary>
    Public Sub SetQuyenTruyCap(ByVal cmdThem As Object, ByVal cmdSua As Object, ByVal cmdKeHoach As Object, ByVal cmdXoa As Object)
        Dim dr As DataRow = Quyen(gFunctionID)
        Dim Them As Boolean = dr IsNot Nothing AndAlso CBool(dr("Them"))
        Dim Sua As Boolean = dr IsNot Nothing AndAlso CBool(dr("Sua"))
        Dim Xoa As Boolean = dr IsNot Nothing AndAlso CBool(dr("Xoa"))
        If cmdThem IsNot Nothing Then cmdThem.Enabled = cmdThem.Enabled AndAlso Them
        If cmdSua IsNot Nothing Then cmdSua.Enabled = cmdSua.Enabled AndAlso Sua
        If cmdKeHoach IsNot Nothing Then cmdKeHoach.Enabled = cmdKeHoach.Enabled AndAlso (Them Or Sua)
        If cmdXoa IsNot Nothing Then cmdXoa.Enabled = cmdXoa.Enabled AndAlso Xoa
    End Sub

    ''' <summary>Writes a user event into the log that frmESS_TraLog shows.</summary>
    Public Sub SaveLog(ByVal ID_chuc_nang As Integer, ByVal Loai As LoaiSuKien, ByVal Noi_dung As String)
        ESSConnect.Connect.Execute("INSERT INTO SYS_SuKienNguoiDung (UserName, Chuc_nang, ID_phan_he, May_tram, Noi_dung, Thoi_diem) VALUES (@UserName, @Chuc_nang, @ID_phan_he, @May_tram, @Noi_dung, @Thoi_diem)",
                                   New SqlParameter("@UserName", gobjUser.UserName), New SqlParameter("@Chuc_nang", ID_chuc_nang), New SqlParameter("@ID_phan_he", ID_phan_he),
                                   New SqlParameter("@May_tram", Environment.MachineName), New SqlParameter("@Noi_dung", Noi_dung), New SqlParameter("@Thoi_diem", Now))
    End Sub

End Module

''' <summary>The signed-in user (gobjUser).</summary>
Public Class NguoiDung
    Public Property UserID As Integer
    Public Property UserName As String = ""
    Public Property FullName As String = ""
    Public Property ID_dv As Integer
    Public Property ID_Bomon As Integer
    Public Property ID_khoa As Integer
End Class
