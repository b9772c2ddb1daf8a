' Creates or edits one admission-round row in TS_DotTuyenSinh. The constructor stores the
' requested id. Load fills the he combo, then either reads that row into the controls and sets
' mEdit, or fills in default values. Save validates the input, runs an UPDATE or an INSERT
' depending on mEdit, and tells the caller the outcome through Tag: 1 after a save, 0 after Close.
Imports System.Data.SqlClient
Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.DataAccess
Imports System.Data
Imports System.Drawing.Drawing2D

Public Class frmTS_DotTuyenSinh
    ''' <summary>
    ''' True only when Load found an existing row, and then saving updates that row instead of
    ''' inserting a new one.
    ''' </summary>
    Private mEdit As Boolean=False 
    Private mLoader As Boolean=False
    Private clsDM As New DanhMuc_Bussines
    ''' <summary>
    ''' Zero or less means a new record. Otherwise it is the key used in the load query and in the
    ''' UPDATE WHERE clause.
    ''' </summary>
    Private mID_dot_tuyen As Integer = 0

    Public Sub New(_ID_dot_tuyen As Integer)
        InitializeComponent()
        mID_dot_tuyen = _ID_dot_tuyen
    End Sub

    Private Sub frmTS_HoSoTuyenSinh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The combo must be filled before Load_HoSo sets SelectedValue, or the stored ID_he could
        ' not be selected.
        LoadCombox() 
        If mID_dot_tuyen > 0 Then 
            Dim dtTemp As DataTable = clsDM.DanhMuc_Load("SELECT * FROM TS_DotTuyenSinh where ID_dot_tuyen=" & mID_dot_tuyen)
            If dtTemp.Rows.Count > 0 Then
                Load_HoSo(dtTemp.Rows(0))
                mEdit = True
            Else
                ' No row matched the id, so mEdit stays False and saving inserts a new record.
                cmbID_he.SelectedIndex = 0
                txtNam_tuyen_sinh.Text = Date.Now.Year
                txtTen_dot_tuyen.Text = ""
                dtpTu_ngay.Value = Date.Now
                dtpDen_ngay.Value = Date.Now
                txtTruong_tuyen_sinh.Text = "TRƯỜNG ĐẠI HỌC MẪU"
                txtHoi_dong_thi.Text = "HỘI ĐỒNG TUYỂN SINH"
                txtDiem_thi.Text = """Trường Đại học Mẫu (M1)"
                txtDia_chi_dot_thi.Text = "99 Phố Giả Định, Thành phố Mẫu"
                txtThoi_gian_du_thi.Text = "Đúng  giờ ngày  tháng    năm    "
                txtKhoi_thi_TS.Text = "NV"
            End If 
        Else 
            cmbID_he.SelectedIndex = 0
            txtNam_tuyen_sinh.Text = Date.Now.Year
            txtTen_dot_tuyen.Text = ""
            dtpTu_ngay.Value = Date.Now
            dtpDen_ngay.Value = Date.Now
            txtTruong_tuyen_sinh.Text = "TRƯỜNG ĐẠI HỌC MẪU"
            txtHoi_dong_thi.Text = "HỘI ĐỒNG TUYỂN SINH"
            txtDiem_thi.Text = """Trường Đại học Mẫu (M1)"
            txtThoi_gian_du_thi.Text = "Đúng  giờ ngày  tháng    năm    "
            txtKhoi_thi_TS.Text = "NV"
            mEdit = False
        End If
        mLoader = True
    End Sub
    Private Sub LoadCombox()
        ' Only he rows with isDoi_tuong_SDH = 1 are offered.
        Dim db As DataTable = clsDM.DanhMuc_Load("SELECT ID_he,Ten_he FROM dmHe Where isDoi_tuong_SDH = 1")
        mdlCommon.FillCombo(cmbID_he, db, "ID_he", "Ten_he")
    End Sub
    Private Sub Load_HoSo(ByVal dr As DataRow)
        ' Takes the key from the row itself, so a later UPDATE targets the stored value.
        mID_dot_tuyen = dr("ID_dot_tuyen")
        cmbID_he.SelectedValue = dr("ID_he")
        txtNam_tuyen_sinh.Text = dr("Nam_tuyen_sinh").ToString
        txtTen_dot_tuyen.Text = dr("Ten_dot").ToString
        dtpTu_ngay.Value = dr("Tu_ngay")
        dtpDen_ngay.Value = dr("Den_ngay")
        txtDiem_thi.Text = dr("Dia_diem_TS").ToString
    End Sub
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Tag=0
        Me.Close()
    End Sub
    Private Sub cmdSave_HS_Click(sender As Object, e As EventArgs) Handles cmdSave_HS.Click
        Try 
            Dim nam_tuyen_sinh As Integer
            ' Or evaluates every condition. If any one fails, for example year text "20a4" or an
            ' unchecked date picker, the message is shown and nothing is written.
            If Not Integer.TryParse(txtNam_tuyen_sinh.Text.Trim, nam_tuyen_sinh) Or txtTen_dot_tuyen.Text.Trim = "" Or dtpTu_ngay.Checked = False Or dtpDen_ngay.Checked = False Then
                mdlMsg.Thongbao("Bạn hãy nhập đẩy đủ thông tin của đợt tuyển sinh.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If mEdit Then
                ' Single quotes are doubled, so O'Hara becomes O''Hara inside the N'...' Unicode
                ' literal. isActive is set back to 1 on every update.
                clsDM.Execute("UPDATE TS_DotTuyenSinh SET Nam_tuyen_sinh=" & nam_tuyen_sinh.ToString(Globalization.CultureInfo.InvariantCulture) & " ,Ten_dot=N'" & txtTen_dot_tuyen.Text.Trim.Replace("'", "''") & "',ID_he=" & cmbID_he.SelectedValue.ToString & ",Tu_ngay='" & mdlCommon.ConvertDateSQL(dtpTu_ngay.Value.ToString) & "',Den_ngay='" & mdlCommon.ConvertDateSQL(dtpDen_ngay.Value.ToString) & "',isActive=1 WHERE ID_dot_tuyen=" & mID_dot_tuyen)
                Me.Tag=1
                Me.Close()
            Else
                ' Only the year, he, name and the two dates are written; the other text boxes are
                ' not stored.
                clsDM.Execute("INSERT INTO TS_DotTuyenSinh(Nam_tuyen_sinh, ID_he, Ten_dot, Tu_ngay, Den_ngay, isActive) VALUES (" & nam_tuyen_sinh.ToString(Globalization.CultureInfo.InvariantCulture) & ", " & cmbID_he.SelectedValue.ToString & ", N'" & txtTen_dot_tuyen.Text.Trim.Replace("'", "''") & "', '" & mdlCommon.ConvertDateSQL(dtpTu_ngay.Value.ToString) & "', '" & mdlCommon.ConvertDateSQL(dtpDen_ngay.Value.ToString) & "', 1)")
                Me.Tag=1
                Me.Close()
            End If

        Catch ex As Exception
            ' Tag is set only after Execute returns, so a failed write leaves the form open with
            ' Tag unset.
            mdlMsg.Thongbao("Lỗi " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
