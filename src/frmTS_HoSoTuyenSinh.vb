' Shows one candidate admission record in a dialog and saves edits to it. On load the lookup
' combos are filled first, then the full record is re-read from TS_HoSoThiSinh by the ID_thi_sinh
' in the row passed in. Choosing a province refills the district combo, so the province must be
' set before the district. Saving runs only if the record was found, writes the fields in one
' UPDATE and the ethnicity in a second, parameterised UPDATE, then closes with Tag set to 1.
Imports ESS.Bussines
Public Class frmTS_HoSoTuyenSinh
    ''' <summary>
    ''' Only ID_thi_sinh is read from this row; every other field is re-queried from the database.
    ''' </summary>
    Dim drHoSo As DataRow
    ''' <summary>
    ''' Set True only when the record is found on load; the save handler does nothing while it is
    ''' False.
    ''' </summary>
    Dim mEdit As Boolean = False
    Dim mLoader As Boolean = False
    Dim clsDM As New DanhMuc_Bussines
    Dim mID_thi_sinh As Integer = 0
    Public Sub New(ByVal _drHoSo As DataRow)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.        
        drHoSo = _drHoSo
    End Sub
    Private Sub frmTS_HoSoTuyenSinh_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Combos are filled before Load_HoSo so that setting SelectedValue can match an existing
        ' item.
        LoadComBox()
        If Not drHoSo Is Nothing Then
            mID_thi_sinh = drHoSo("ID_thi_sinh")
            Dim dtHoSo As DataTable = clsDM.DanhMuc_Load("SELECT * FROM TS_HoSoThiSinh where ID_thi_sinh=" & mID_thi_sinh)
            If dtHoSo.Rows.Count > 0 Then
                Call Load_HoSo(dtHoSo.Rows(0))
                mEdit = True
            End If
        Else
            mEdit = False
        End If

        mLoader = True
    End Sub
    Private Sub Load_HoSo(ByVal dr As DataRow)
        mID_thi_sinh = dr("ID_thi_sinh")
        txtMa_ho_so.Text = dr("Ma_ho_so").ToString
        txtHo_ten.Text = dr("Ho_ten").ToString
        dtmNgay_sinh.Value = dr("Ngay_sinh")
        ' ID_gioi_tinh 0 checks optNam, any other value optNu; on save, any state other than optNam
        ' checked is written as 1.
        If dr("ID_gioi_tinh") = 0 Then
            optNam.Checked = True
        Else
            optNu.Checked = True
        End If
        If dr("ID_dan_toc").ToString <> "" Then
            cmbID_dan_toc.SelectedValue = dr("ID_dan_toc")
        End If
        If dr("ID_khu_vuc").ToString <> "" Then
            cmbMa_kv.SelectedValue = dr("ID_khu_vuc")
        Else
            cmbMa_kv.SelectedIndex = -1
        End If

        If dr("Ma_tinh_tt").ToString <> "" Then
            ' A province change fires cmbID_tinh_SelectedIndexChanged, which fills cmbID_huyen
            ' with that province's districts.
            cmbID_tinh.SelectedValue = dr("Ma_tinh_tt")
        Else
            cmbID_tinh.SelectedIndex = -1
        End If

        ' Must run after the province is set, or the district code would have no list to match.
        If dr("Ma_huyen_tt").ToString <> "" Then
            cmbID_huyen.SelectedValue = dr("Ma_huyen_tt")
        Else
            cmbID_huyen.SelectedIndex = -1
        End If

        txtCMND.Text = dr("CMND").ToString
        txt_Dia_chi_tt.Text = dr("Dia_chi_tt").ToString
        txtDien_thoai_DD.Text = dr("Dien_thoai_di_dong").ToString
        txtEmail.Text = dr("Email").ToString

    End Sub
    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        ' Tag is 0 on this exit and 1 after a successful save, so the two outcomes can be told
        ' apart.
        Me.Tag = 0
        Me.Close()
    End Sub
    Private Sub LoadComBox()
        ' The district combo is not filled here; only a province selection loads it.
        Dim dt As DataTable = clsDM.LoadDanhMuc("SELECT * FROM DM_Tinh")
        FillCombo(cmbID_tinh, dt, "Ma_tinh", "Ten_tinh")
        Dim dtDT As DataTable = clsDM.LoadDanhMuc("SELECT * FROM STU_DanToc")
        FillCombo(cmbID_dan_toc, dtDT, "ID_dan_toc", "Dan_toc")
        Dim dtkv As DataTable = clsDM.LoadDanhMuc("SELECT * FROM STU_KhuVuc")
        FillCombo(cmbMa_kv, dtkv, "ID_kv", "Ten_kv")

    End Sub
    Private Sub cmdSave_HS_Click(sender As Object, e As EventArgs) Handles cmdSave_HS.Click
        Try
            ' With no row passed in, or no matching record, the click has no effect.
            If mEdit = True Then
                Dim gt As Integer = 0
                Dim tinh As String = ""
                Dim huyen As String = ""
                Dim khuvuc As Integer = 0
                Dim email As String = ""
                Dim dantoc As Object = DBNull.Value

                If optNam.Checked = True Then
                    gt = 0
                Else
                    gt = 1
                End If
                ' An empty selection saves an empty province or district code, area 0 and no ethnicity.
                If cmbID_tinh.Text <> "" Then
                    tinh = cmbID_tinh.SelectedValue
                End If
                If cmbID_huyen.Text <> "" Then
                    huyen = cmbID_huyen.SelectedValue
                End If

                If cmbMa_kv.Text <> "" Then
                    khuvuc = cmbMa_kv.SelectedValue
                End If
                If cmbID_dan_toc.Text <> "" Then
                    ' Stays DBNull.Value when nothing is chosen, so the second UPDATE can store
                    ' NULL.
                    dantoc = CInt(cmbID_dan_toc.SelectedValue)
                End If
                If txtEmail.Text <> "" Then
                    email = txtEmail.Text
                End If

                ' Text fields are trimmed and single quotes doubled, so O'Neil is sent as O''Neil.
                ' The birth date is written month/day/year, so 5 March 2004 becomes '3/5/2004'.
                clsDM.Execute("UPDATE TS_HoSoThiSinh SET Ho_ten=N'" & txtHo_ten.Text.Trim().Replace("'", "''") & "' ,Ma_ho_so=N'" & txtMa_ho_so.Text.Trim().Replace("'", "''") & "' ,ID_gioi_tinh=" & gt & " ,ID_khu_vuc=" & khuvuc & " ,Ngay_sinh='" & dtmNgay_sinh.Value.Month & "/" & dtmNgay_sinh.Value.Day & "/" & dtmNgay_sinh.Value.Year & "' ,Dia_chi_tt=N'" & txt_Dia_chi_tt.Text.Trim().Replace("'", "''") & "' ,Dien_thoai_di_dong=N'" & txtDien_thoai_DD.Text.Trim().Replace("'", "''") & "' ,Ma_tinh_tt=N'" & tinh.Replace("'", "''") & "' ,Email=N'" & email.Replace("'", "''") & "' ,Ma_huyen_tt=N'" & huyen.Replace("'", "''") & "' ,CMND=N'" & txtCMND.Text.Trim().Replace("'", "''") & "' WHERE ID_thi_sinh=" & mID_thi_sinh)
                ' Ethnicity is written in its own parameterised statement so that DBNull can be
                ' stored as NULL.
                ESSConnect.Connect.Execute("UPDATE TS_HoSoThiSinh SET ID_dan_toc=@ID_dan_toc WHERE ID_thi_sinh=@ID_thi_sinh", New SqlClient.SqlParameter("@ID_dan_toc", SqlDbType.Int) With {.Value = dantoc}, New SqlClient.SqlParameter("@ID_thi_sinh", mID_thi_sinh))
                Me.Tag = 1
                Me.Close()
            End If
        Catch ex As Exception
            ' On any error the message is shown, and the form stays open with Tag unchanged.
            Thongbao("Lỗi " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbID_tinh_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_tinh.SelectedIndexChanged
        ' An empty province text leaves the current district list as it is.
        If cmbID_tinh.Text <> "" Then
            'Load Ma_huyen
            Dim dtHuyen As DataTable = clsDM.LoadDanhMuc("SELECT * FROM DM_Huyen WHERE Ma_tinh='" & cmbID_tinh.SelectedValue.ToString.Replace("'", "''") & "'")
            FillCombo(cmbID_huyen, dtHuyen, "Ma_huyen", "Ten_huyen")
        End If
    End Sub
End Class
