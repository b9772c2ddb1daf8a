Imports ESS.Bussines
Imports DevExpress
Imports DevExpress.XtraEditors
Imports System.Data.OleDb
Imports ESSReports
Imports ESSUtility
Imports ESS.Objects
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports ESS.DataAccess
Imports System.Data.SqlClient

Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the unlocked results for the chosen round, plan and method. It then admits every
    ''' first-choice applicant whose total reaches the major's cutoff, storing the score details and
    ''' a running admitted count per quota.
    ''' </summary>
    Private Sub cmdCheck_Diem_Click(sender As Object, e As EventArgs) Handles cmdCheck_Diem.Click
        Try

        Catch ex As Exception

        End Try
        Dim dtTmp As DataTable
        ' strSql is reassigned before each statement and is read at once by the Execute or
        ' LoadDanhMuc call that follows it. No statement text from one step carries into the next,
        ' so each query can be read in isolation when it is changed.
        Dim strSql As String
        ' All four selections must be filled in; otherwise nothing is cleared or admitted.
        If cmbDot_tuyen.Text.Trim = "" Or cmbNam_tuyen_sinh.Text.Trim = "" Or cmbPhuong_An.Text.Trim = "" Or cmbLoai_Tuyen.Text.Trim = "" Then Exit Sub
        strSql = ""
        ' The guard above exits when the plan text is empty. Past it, this zero default is always
        ' replaced by the plan number converted from the combo text, and that number goes into
        ' every delete, reset and quota query below.
        Dim intPhuongAn As Integer = 0
        ' SelectedValue must convert to Integer. This runs outside the Try, so a failed conversion
        ' throws to the caller before any delete.
        Dim intID_Dot_Tuyen_sinh As Integer = cmbDot_tuyen.SelectedValue
        ' This ID appears in the delete, the reset and the quota query, so all three act on the
        ' same method's quotas. The same ID then picks exactly one of the branches below, so one
        ' click runs one method's formula.
        Dim intID_HinhThuc_Tuyen_sinh As Integer = cmbLoai_Tuyen.SelectedValue
        ' The plan text must be numeric. Like the conversions above, this runs outside the Try, so
        ' a bad value throws before any delete.
        If cmbPhuong_An.Text.Trim <> "" Then intPhuongAn = cmbPhuong_An.Text
        ' Results are cleared only for unlocked quotas (Lock=0) of the chosen method, plan and
        ' round, so locked quotas keep their admitted rows. This delete must run before the
        ' inserts below. Otherwise a rerun would find the earlier rows and the NOT IN filter would
        ' skip those applicants, while the count restarts from zero.
        strSql = "DELETE TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu In (Select ID_chi_tieu FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & intID_HinhThuc_Tuyen_sinh & " And Phuong_An=" & intPhuongAn & " AND  ID_dot_tuyen=" & intID_Dot_Tuyen_sinh & ")"
        ' The delete reaches detail rows only through the ID_chi_tieu of the matching quotas. An
        ' applicant's rows stored under another plan, round or method are kept, and so are rows
        ' under locked quotas of this selection.
        mclsDM.Execute(strSql)
        ' Resetting So_thi_sinh_trung_tuyen to 0 is what lets each quota's counter start from
        ' zero, because the SELECT below reads the rows after this update. Chi_tieu, the quota,
        ' keeps its value.
        strSql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen Set So_thi_sinh_trung_tuyen=0 WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & intID_HinhThuc_Tuyen_sinh & " And Phuong_An=" & intPhuongAn & " AND  ID_dot_tuyen=" & intID_Dot_Tuyen_sinh
        ' Locked quotas are left out here exactly as in the delete. A locked quota therefore keeps
        ' both its admitted rows and the count that describes them, and the two never drift apart
        ' because of this step.
        mclsDM.Execute(strSql)
        ' The delete and reset above run outside this Try, so their exceptions reach the caller.
        ' Any exception after this point ends the remaining majors and is shown by the Catch.
        Try
            ' Only unlocked quotas are read, so locked quotas get no new admissions in this run.
            ' Each row supplies the Ma_nganh, ID_chi_tieu, Diem_chuan and counter values that the
            ' chosen branch uses for that major.
            strSql = "Select * FROM TS_PhuongAnTuyenSinh_LoaiTuyen WHERE Lock=0 And ID_hinh_thuc_tuyen_sinh=" & intID_HinhThuc_Tuyen_sinh & " And Phuong_An=" & intPhuongAn & " AND  ID_dot_tuyen=" & intID_Dot_Tuyen_sinh
            ' dt is a DataView, so dt(i) returns a DataRowView over the quota rows as re-read
            ' after the reset.
            Dim dt = mclsDM.LoadDanhMuc(strSql).DefaultView
            ' The method shows no message when it finishes. If there are no unlocked quotas, every
            ' branch loop runs zero times and the click ends silently once the clear and reset
            ' have run.
            Dim i As Integer
            ' The method ID selects the registration flag and the score formula. 1 uses
            ' Dang_ky_lop_12 and 2 uses Dang_ky_5_ky. 6 and 7 use the Gioi and Kha flags with
            ' Diem_12. 3 uses Dang_ky_hoc_ba, and 4 and 5 use the Gioi and Kha flags over
            ' TS_HoSoThiSinh. Any other ID admits nobody once the clear has run.
            If intID_HinhThuc_Tuyen_sinh = 1 Then
                ' There is one pass per quota row, so each major of this method is filled on its
                ' own. The NOT IN filter and the counter both key on that quota's ID_chi_tieu, and
                ' the applicant query matches only registrations whose Ma_nganh_1 is this major.
                For i = 0 To dt.Count - 1
                    ' A major whose cutoff text is empty or "0" is skipped, so after the reset it
                    ' has no admitted rows and a count of 0. A null cutoff also gives empty text,
                    ' so the Double conversion below never sees DBNull.
                    If dt(i)("Diem_chuan").ToString.Trim <> "" Then
                        ' The zero test compares text, so it skips only a cutoff whose text form
                        ' is exactly "0". Any other non-empty text goes on to the Double
                        ' conversion on the next line.
                        If dt(i)("Diem_chuan").ToString.Trim <> "0" Then
                            ' Past both checks the cutoff is neither empty nor "0", so the
                            ' conversion receives a real value. For example, a stored 18.5 becomes
                            ' 18.5, and applicants are compared against it with no rounding.
                            Dim inDiemChuan As Double = dt(i)("Diem_chuan")
                            ' No quota cap applies here: every row at or above the cutoff is
                            ' admitted, so the descending order only fixes the insert order.
                            ' Tong_diem = Diem_chenh_to_hop + Diem_1 + Diem_khu_vuc +
                            ' Diem_uu_tien, with each null taken as 0. Example: 0.25 + 22.5 + 0.5
                            ' + 1 = 24.25. Only first choices for this major and round with
                            ' ID_nguon_du_lieu=2 are read. The year text must convert with CInt;
                            ' if it fails, the run ends in the outer Catch.
                            strSql = "Select * FROM (Select DISTINCT b.ID_Register AS Ma_ho_so,ID_hoc_luc,b.Diem_xettotnghiep_THPT," _
                                    + "isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong," _
                                    + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1," _
                                    + "isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                                    + " FROM TS_DH_Dangky_nguyenvong a" _
                                    + " INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                                    + " LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                                    + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID" _
                                    + " INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID " _
                                    + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " And f.Ma_nganh=a.Ma_nganh_1 " _
                                    + "WHERE Dang_ky_lop_12=1 AND ID_dot_TuyenSinh=" & intID_Dot_Tuyen_sinh & " AND ID_nguon_du_lieu=2 AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & dt(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND b.ID_Register not in (SELECT Ma_ho_so FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu") & ")) a " & "ORDER BY Tong_diem DESC"
                            ' DISTINCT drops only rows that are equal in every selected column.
                            ' Two first-choice rows of one record for this major therefore both
                            ' come back if they differ in any column, such as To_hop_mon_1 or
                            ' Diem_1.
                            Dim dt_Detail = mclsDM.LoadDanhMuc(strSql)
                            ' This value is read after the reset, so it starts at 0 for every
                            ' unlocked quota.
                            Dim intSTTTT As Integer = dt(i)("So_thi_sinh_trung_tuyen")
                            ' Each qualifying row costs three statements: the subject query, the
                            ' insert and the counter update. For example, 3 qualifying applicants
                            ' give 3 subject queries, 3 inserts and 3 updates for this quota. Rows
                            ' below the cutoff cost nothing.
                            For j As Integer = 0 To dt_Detail.Rows.Count - 1
                                Dim Not_Exists_In_68 As Boolean = False
                                ' The cutoff is inclusive and uses the unrounded sum, while the
                                ' stored Tong_diem is rounded to 2 decimals. Example: 23.996 fails
                                ' a cutoff of 24, yet it would be stored as 24.
                                If inDiemChuan <= dt_Detail.Rows(j)("Tong_diem") Then
                                    ' The counter grows before its row is written. The first
                                    ' admitted applicant is therefore followed by an update that
                                    ' stores 1, and the third by one that stores 3.
                                    intSTTTT = intSTTTT + 1
                                    ' This reads the applicant's averages for the subjects listed
                                    ' in the combination's comma-separated ID_tohopmon. There is
                                    ' no ORDER BY, so the order of the parts in Diem_chi_tiet
                                    ' follows whatever order the server returns.
                                    strSql = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a" _
                                         + " INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba" _
                                         + " INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_1=c.ID AND a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) " _
                                         + "WHERE a.ID_HSXT_Hocba=N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "' AND Ma_nganh_1= N'" & dt(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "'"
                                    ' This string is reset for each applicant, so subject parts
                                    ' never carry over from the previous row.
                                    Dim str_Tbc_mon As String = ""
                                    ' The subject averages only fill Diem_chi_tiet. Admission for
                                    ' this method was already decided by Tong_diem, so an
                                    ' applicant with no subject rows is still admitted.
                                    Dim Drtbc As DataTable = mclsDM.LoadDanhMuc(strSql)
                                    ' With no subject rows this loop does not run, and
                                    ' Diem_chi_tiet is stored as an empty string.
                                    For k_m As Integer = 0 To Drtbc.Rows.Count - 1
                                        ' A subject average of exactly 10 is written as "10".
                                        ' Other averages get 2 decimals through FormatNumber,
                                        ' which follows the current culture. Example: 8.5, 10 and
                                        ' 7.25 give "8.50 | 10 | 7.25".
                                        Dim str_Diem As String = Math.Round((Drtbc.Rows(k_m)("TBCM")), 2).ToString
                                        ' Rounding comes before the test, so 9.996 also rounds to
                                        ' 10 and is written "10". A value of 9.994 becomes "9.99".
                                        If Math.Round((Drtbc.Rows(k_m)("TBCM")), 2) = 10 Then
                                            str_Diem = 10
                                        Else
                                            str_Diem = FormatNumber(Math.Round((Drtbc.Rows(k_m)("TBCM")), 2), 2).ToString
                                        End If
                                        ' The first part goes in bare and each later part gets a "
                                        ' | " prefix, so three subjects give two separators.
                                        If str_Tbc_mon.Trim = "" Then
                                            str_Tbc_mon = str_Diem
                                        Else
                                            str_Tbc_mon = str_Tbc_mon & " | " & str_Diem
                                        End If
                                    Next
                                    ' Numeric values go into the SQL text through ConvertNumberSQL,
                                    ' with a period as decimal separator. Nguyen_vong is always 1
                                    ' because only first choices are read.
                                    strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt(i)("ID_chi_tieu") & ",N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "',1," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_khuvuc")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_doituong")) & "," _
                                    & ConvertNumberSQL(Math.Round((dt_Detail.Rows(j)("Tong_diem")), 2)) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_chenh_to_hop")) & "," _
                                    & dt_Detail.Rows(j)("To_hop_mon_1") & ",'" _
                                    & str_Tbc_mon & "')"
                                    ' Each Execute stands alone. If a later insert fails, the rows
                                    ' already inserted for this major and for earlier majors
                                    ' remain in the table.
                                    mclsDM.Execute(strSql)
                                    ' The count is written after every insert, so the stored
                                    ' number matches the rows inserted so far even if a later step
                                    ' throws.
                                    strSql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & intSTTTT & " WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu")
                                    ' The update names one quota by ID_chi_tieu, so this row
                                    ' leaves the counters of other quotas untouched.
                                    mclsDM.Execute(strSql)
                                End If
                            Next
                        End If
                    End If
                Next
            ElseIf intID_HinhThuc_Tuyen_sinh = 2 Then
                'Dang_ky_5_ky
                For i = 0 To dt.Count - 1
                    ' Method 2 keeps method 1's skip rule. An empty or "0" cutoff leaves the quota
                    ' with no rows and, after the reset, a count of 0.
                    If dt(i)("Diem_chuan").ToString.Trim <> "" Then
                        If dt(i)("Diem_chuan").ToString.Trim <> "0" Then
                            ' The cutoff converts implicitly to Double. A value that cannot
                            ' convert throws, and the outer Catch then ends this major and all
                            ' later ones.
                            Dim inDiemChuan As Double = dt(i)("Diem_chuan")
                            ' This follows the same steps as method 1, but selects applicants with
                            ' Dang_ky_5_ky=1.
                            strSql = "Select * FROM (Select DISTINCT b.ID_Register AS Ma_ho_so,ID_hoc_luc,b.Diem_xettotnghiep_THPT," _
                                    + "isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0) Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0) Diem_uu_tien_doituong," _
                                    + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1," _
                                    + "isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                                    + " FROM TS_DH_Dangky_nguyenvong a" _
                                    + " INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                                    + " LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                                    + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID" _
                                    + " INNER JOIN TS_DH_Tohopmon e On a.To_hop_mon_1=e.ID " _
                                    + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " And f.Ma_nganh=a.Ma_nganh_1 " _
                                    + "WHERE Dang_ky_5_ky=1 AND ID_dot_TuyenSinh=" & intID_Dot_Tuyen_sinh & " AND ID_nguon_du_lieu=2 AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & dt(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND b.ID_Register not in (SELECT Ma_ho_so FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu") & ")) a " & "ORDER BY Tong_diem DESC"
                            ' Only the registration flag differs from method 1. Each method has
                            ' its own quotas, so a record flagged for both methods can be admitted
                            ' under each of them.
                            Dim dt_Detail = mclsDM.LoadDanhMuc(strSql)
                            Dim intSTTTT As Integer = dt(i)("So_thi_sinh_trung_tuyen")
                            For j As Integer = 0 To dt_Detail.Rows.Count - 1
                                Dim Not_Exists_In_68 As Boolean = False
                                ' As in method 1, the test uses the unrounded server sum Tong_diem
                                ' and is inclusive.
                                If inDiemChuan <= dt_Detail.Rows(j)("Tong_diem") Then
                                    intSTTTT = intSTTTT + 1
                                    ' These averages only fill Diem_chi_tiet; they play no part in
                                    ' the cutoff test above.
                                    strSql = "SELECT TBCM FROM TS_DH_Diemthanhphan_monhoc a" _
                                         + " INNER JOIN TS_DH_Dangky_nguyenvong b ON a.ID_HSXT_Hocba=b.ID_HSXT_Hocba" _
                                         + " INNER JOIN TS_DH_Tohopmon c ON b.To_hop_mon_1=c.ID AND a.ID_mon in (SELECT ID_ FROM dbo.SplitString(c.ID_tohopmon ,',')) " _
                                         + "WHERE a.ID_HSXT_Hocba=N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "' AND Ma_nganh_1= N'" & dt(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "'"
                                    Dim str_Tbc_mon As String = ""
                                    Dim Drtbc As DataTable = mclsDM.LoadDanhMuc(strSql)
                                    For k_m As Integer = 0 To Drtbc.Rows.Count - 1
                                        Dim str_Diem As String = Math.Round((Drtbc.Rows(k_m)("TBCM")), 2).ToString
                                        ' Math.Round uses banker's rounding by default, so a
                                        ' midpoint such as 8.125 rounds to 8.12, not 8.13, before
                                        ' it is formatted or compared with 10.
                                        If Math.Round((Drtbc.Rows(k_m)("TBCM")), 2) = 10 Then
                                            str_Diem = 10
                                        Else
                                            str_Diem = FormatNumber(Math.Round((Drtbc.Rows(k_m)("TBCM")), 2), 2).ToString
                                        End If
                                        If str_Tbc_mon.Trim = "" Then
                                            str_Tbc_mon = str_Diem
                                        Else
                                            str_Tbc_mon = str_Tbc_mon & " | " & str_Diem
                                        End If
                                    Next
                                    ' The inserted columns and their value order match method 1
                                    ' exactly. Only the set of admitted applicants differs,
                                    ' through the registration flag.
                                    strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt(i)("ID_chi_tieu") & ",N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "',1," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_khuvuc")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_doituong")) & "," _
                                    & ConvertNumberSQL(Math.Round((dt_Detail.Rows(j)("Tong_diem")), 2)) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_chenh_to_hop")) & "," _
                                    & dt_Detail.Rows(j)("To_hop_mon_1") & ",'" _
                                    & str_Tbc_mon & "')"
                                    mclsDM.Execute(strSql)
                                    strSql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & intSTTTT & " WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu")
                                    mclsDM.Execute(strSql)
                                End If
                            Next
                        End If
                    End If
                Next
            ElseIf intID_HinhThuc_Tuyen_sinh = 6 Then
                ' Method 6 walks its own unlocked quotas and skips a quota whose cutoff is empty
                ' or "0", as the earlier methods do.
                For i = 0 To dt.Count - 1
                    If dt(i)("Diem_chuan").ToString.Trim <> "" Then
                        If dt(i)("Diem_chuan").ToString.Trim <> "0" Then
                            Dim inDiemChuan As Double = dt(i)("Diem_chuan")
                            ' Diem_12 adds Diem_tong_ket_12, Diem_chenh_to_hop and one third of
                            ' the area and priority points. Example with decimal columns: 8.4 + 0
                            ' + 0.75/3 + 1.5/3 = 9.15. There is no inner join to TS_DH_Tohopmon
                            ' here, so an applicant is not dropped for lacking a matching
                            ' combination row, unlike in methods 1 and 2.
                            strSql = "Select * FROM (Select DISTINCT b.ID_Register AS Ma_ho_so,ID_hoc_luc,b.Diem_xettotnghiep_THPT," _
                                    + "isnull(Diem_tong_ket_12,0) Diem,isnull(Diem_khu_vuc,0)/3 Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0)/3 Diem_uu_tien_doituong," _
                                    + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1 ," _
                                    + "isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem," _
                                    + "isnull(Diem_chenh_to_hop,0)+isnull(Diem_tong_ket_12,0)+isnull(Diem_khu_vuc,0)/3+isnull(d.Diem_uu_tien,0)/3 AS Diem_12 " _
                                    + " FROM TS_DH_Dangky_nguyenvong a" _
                                    + " INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                                    + " LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                                    + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID" _
                                    + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " And f.Ma_nganh=a.Ma_nganh_1 " _
                                + "WHERE Dang_ky_hoc_luc_lop_12_Gioi=1 And ID_dot_TuyenSinh=" & intID_Dot_Tuyen_sinh & " And ID_nguon_du_lieu=2 And Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & dt(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND b.ID_Register not in (SELECT Ma_ho_so FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu") & ")) a " & "ORDER BY Tong_diem DESC"
                            ' With decimal columns the stored parts add up to Diem_12, because
                            ' Diem is Diem_tong_ket_12 and the area and priority values are
                            ' already divided by 3. Example: Diem 7.9, Diem_chenh_to_hop 0.1, area
                            ' 0.3/3 = 0.1 and priority 0 give Diem_12 = 8.1.
                            Dim dt_Detail = mclsDM.LoadDanhMuc(strSql)
                            Dim intSTTTT As Integer = dt(i)("So_thi_sinh_trung_tuyen")

                            ' Every row is tested, so ordering by Tong_diem never hides a
                            ' qualifier. Example: a row with Tong_diem 26 and Diem_12 8.9 fails a
                            ' cutoff of 9, while a later row with a lower Tong_diem and Diem_12
                            ' 9.2 passes.
                            For j As Integer = 0 To dt_Detail.Rows.Count - 1
                                Dim Not_Exists_In_68 As Boolean = False
                                ' Methods 6 and 7 test the cutoff against Diem_12, not Tong_diem.
                                ' Tong_diem still sets the row order, so the insert order need not
                                ' follow Diem_12.
                                If inDiemChuan <= dt_Detail.Rows(j)("Diem_12") Then
                                    ' Only rows that pass the Diem_12 test raise the counter, so
                                    ' the counter equals the rows inserted for this quota so far.
                                    intSTTTT = intSTTTT + 1
                                    ' Tong_diem is stored as Diem_12 rounded to 2 decimals, and
                                    ' Diem_chi_tiet is left empty.
                                    strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt(i)("ID_chi_tieu") & ",N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "',1," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_khuvuc")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_doituong")) & "," _
                                    & ConvertNumberSQL(Math.Round((dt_Detail.Rows(j)("Diem_12")), 2)) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_chenh_to_hop")) & "," _
                                    & dt_Detail.Rows(j)("To_hop_mon_1") & ",'')"
                                    ' No subject query runs for methods 6 and 7, so each admitted
                                    ' applicant costs one insert and one counter update.
                                    mclsDM.Execute(strSql)
                                    strSql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & intSTTTT & " WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu")
                                    mclsDM.Execute(strSql)
                                End If
                            Next
                        End If
                    End If
                Next
            ElseIf intID_HinhThuc_Tuyen_sinh = 7 Then

                ' Method 7 repeats method 6 over its own quotas. The Gioi and Kha flags are
                ' separate columns, so a record with both set is read by both methods.
                For i = 0 To dt.Count - 1
                    If dt(i)("Diem_chuan").ToString.Trim <> "" Then
                        If dt(i)("Diem_chuan").ToString.Trim <> "0" Then
                            Dim inDiemChuan As Double = dt(i)("Diem_chuan")
                            ' This follows the same steps as method 6, but selects applicants with
                            ' Dang_ky_hoc_luc_lop_12_Kha=1.
                            strSql = "Select * FROM (Select DISTINCT b.ID_Register AS Ma_ho_so,ID_hoc_luc,b.Diem_xettotnghiep_THPT," _
                                    + "isnull(Diem_tong_ket_12,0) Diem,isnull(Diem_khu_vuc,0)/3 Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0)/3 Diem_uu_tien_doituong," _
                                    + "isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1 ," _
                                    + "isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem," _
                                    + "isnull(Diem_chenh_to_hop,0)+isnull(Diem_tong_ket_12,0)+isnull(Diem_khu_vuc,0)/3+isnull(d.Diem_uu_tien,0)/3 AS Diem_12 " _
                                    + " FROM TS_DH_Dangky_nguyenvong a" _
                                    + " INNER JOIN TS_HS_Xettuyenhocba b On a.ID_HSXT_Hocba=b.ID_Register" _
                                    + " LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                                    + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID" _
                                + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " And f.Ma_nganh=a.Ma_nganh_1 " _
                                + "WHERE Dang_ky_hoc_luc_lop_12_Kha=1 And ID_dot_TuyenSinh=" & intID_Dot_Tuyen_sinh & " And ID_nguon_du_lieu=2 And Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & dt(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND b.ID_Register not in (SELECT Ma_ho_so FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu") & ")) a " & "ORDER BY Tong_diem DESC"
                            ' The combination table is not joined here either, so records without
                            ' a matching combination row are still read and tested.
                            Dim dt_Detail = mclsDM.LoadDanhMuc(strSql)
                            Dim intSTTTT As Integer = dt(i)("So_thi_sinh_trung_tuyen")

                            For j As Integer = 0 To dt_Detail.Rows.Count - 1
                                Dim Not_Exists_In_68 As Boolean = False
                                ' The test is inclusive on Diem_12, so a Diem_12 of 9.15 against a
                                ' cutoff of 9.15 admits the applicant.
                                If inDiemChuan <= dt_Detail.Rows(j)("Diem_12") Then
                                    intSTTTT = intSTTTT + 1
                                    ' As in method 6, ID_to_hop_mon is written unquoted from
                                    ' To_hop_mon_1 and Diem_chi_tiet gets an empty literal.
                                    strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt(i)("ID_chi_tieu") & ",N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "',1," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_khuvuc")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_doituong")) & "," _
                                    & ConvertNumberSQL(Math.Round((dt_Detail.Rows(j)("Diem_12")), 2)) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_chenh_to_hop")) & "," _
                                    & dt_Detail.Rows(j)("To_hop_mon_1") & ",'')"
                                    mclsDM.Execute(strSql)
                                    strSql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & intSTTTT & " WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu")
                                    mclsDM.Execute(strSql)
                                End If
                            Next
                        End If
                    End If
                Next
            ElseIf intID_HinhThuc_Tuyen_sinh = 3 Then
                ' Method 3 reads records from TS_HoSoThiSinh, matched to registrations through
                ' Ma_ho_so, rather than from TS_HS_Xettuyenhocba.
                For i = 0 To dt.Count - 1
                    If dt(i)("Diem_chuan").ToString.Trim <> "" Then
                        If dt(i)("Diem_chuan").ToString.Trim <> "0" Then
                            Dim inDiemChuan As Double = dt(i)("Diem_chuan")
                            ' Methods 3 to 5 read TS_HoSoThiSinh, filter the round on
                            ' TS_dotTuyenSinh_ID and have no ID_nguon_du_lieu filter. Area and
                            ' priority points are scaled by 4/3, e.g. 0.75 becomes 1.0. The
                            ' Tong_diem computed here only sets the read order; it is recomputed
                            ' in code below.
                            strSql = "Select * FROM (Select DISTINCT Ma_ho_so,isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0)*4/3 Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0)*4/3 Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                                    + " FROM TS_DH_Dangky_nguyenvong a" _
                                    + " INNER JOIN TS_HoSoThiSinh b On a.ID_HSXT_Hocba=b.Ma_ho_so" _
                                    + " LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                                    + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID" _
                                    + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " And f.Ma_nganh=a.Ma_nganh_1 " _
                                    + "WHERE Dang_ky_hoc_ba=1 AND TS_dotTuyenSinh_ID=" & intID_Dot_Tuyen_sinh & " AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & dt(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND b.Ma_ho_so not in (SELECT Ma_ho_so FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu") & ")) a " & "ORDER BY Tong_diem DESC"
                            ' The Diem and Tong_diem read here only seed each row. Both are
                            ' overwritten below before the cutoff test, so for this method the
                            ' Diem_1 value never reaches the stored row.
                            Dim dt_Detail = mclsDM.LoadDanhMuc(strSql)

                            Dim intSTTTT As Integer = dt(i)("So_thi_sinh_trung_tuyen")

                            ' Every returned row gets a coefficient query, qualifying or not,
                            ' because the total must be recomputed before the cutoff can be
                            ' checked. A major with 40 first-choice applicants therefore runs 40
                            ' coefficient queries even if few pass.
                            For j As Integer = 0 To dt_Detail.Rows.Count - 1
                                'tính điểm thành phần
                                strSql = "select a.ID_mon,a.He_so,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon,ID_he_so_mon from TS_DH_GroupTohopmon_HeSoMon a " _
                                + "join TS_DH_GroupTohopmon d on  d.ID=a.TS_DH_GroupToHopMon_ID " _
                                + "join TS_DH_Dangky_nguyenvong b on d.ID_tohopmon = b.To_hop_mon_1 " _
                                + "join TS_DH_Nganhxettuyen c on b.Ma_nganh_1 = c.ma_nganh AND c.Group_tohopmon = d.Group_tohopmon " _
                                + "join TS_DH_MonhocTHPT g on g.ID = a.ID_mon " _
                                + "LEFT JOIN TS_DH_Diemthanhphan_monhoc h ON a.ID_mon=h.ID_mon AND h.ID_HSXT_Hocba = b.ID_HSXT_Hocba " _
                                + "WHERE b.ID_HSXT_HocBa=N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "'"
                                ' Coefficient rows come from the combination group whose
                                ' Group_tohopmon matches the major. The LEFT JOIN gives TBCM 0 for
                                ' a subject with no score row.
                                Dim dtDiem_thanh_phan As DataTable = mclsDM.LoadDanhMuc(strSql)
                                ' The sum starts at 0 for each applicant. With no coefficient rows
                                ' it stays 0, and the total becomes only the scaled area and
                                ' priority points.
                                Dim Diem_Thanh_Phan As Double = 0
                                Dim Str_Diem_thanh_phan As String = ""
                                Dim str_Tohopmon As String = ""
                                For k_m As Integer = 0 To dtDiem_thanh_phan.Rows.Count - 1
                                    ' The text check skips a null isMonNK, which could not pass
                                    ' the Boolean test on the next line. Such a subject is then
                                    ' summed like an ordinary one.
                                    If dtDiem_thanh_phan.Rows(k_m)("isMonNK").ToString <> "" Then
                                        ' For a subject flagged isMonNK, TBCM becomes the weighted
                                        ' average of its sub-scores. Example: 7 with He_so_sub 2
                                        ' and 9 with He_so_sub 1 give (14 + 9) / 3 = 7.67. If
                                        ' there are no sub-rows, or the coefficients sum to 0, the
                                        ' TBCM from the query stays.
                                        If dtDiem_thanh_phan.Rows(k_m)("isMonNK") Then
                                            ' dem_d collects TBCM times He_so_sub and dem_he_so
                                            ' collects the weights, for the weighted average
                                            ' below.
                                            Dim dem_d As Double = 0
                                            Dim dem_he_so As Double = 0
                                            ' The inner join keeps only sub-subjects that have a
                                            ' score row for this record. A sub-subject without a
                                            ' score adds neither score nor weight, so the average
                                            ' is taken over the scored ones alone.
                                            strSql = "SELECT isnull(TBCM,0) TBCM,He_so_sub FROM TS_DH_GroupTohopmon_HeSoMon_SUB_NangKhieu a" _
                                                   + " INNER JOIN TS_DH_Diemthanhphan_monhoc b ON a.ID_mon=b.ID_mon" _
                                                   + " WHERE ID_he_so_mon=" & dtDiem_thanh_phan.Rows(k_m)("ID_he_so_mon") & " AND ID_HSXT_Hocba=N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "'"
                                            Dim dt_nk As DataTable = mclsDM.LoadDanhMuc(strSql)
                                            For kNK As Integer = 0 To dt_nk.Rows.Count - 1
                                                dem_d = dem_d + (dt_nk.Rows(kNK)("TBCM") * dt_nk.Rows(kNK)("He_so_sub"))
                                                dem_he_so = dem_he_so + dt_nk.Rows(kNK)("He_so_sub")
                                            Next
                                            If dem_he_so > 0 Then
                                                ' This changes only the in-memory row; the stored
                                                ' subject score is untouched.
                                                dtDiem_thanh_phan.Rows(k_m)("TBCM") = Math.Round(dem_d / dem_he_so, 2)
                                            End If
                                        End If
                                    End If
                                    ' Diem_Thanh_Phan is the sum of TBCM times He_so. Example: 8 ×
                                    ' 2 + 7 × 1 + 9 × 1 = 32.
                                    Diem_Thanh_Phan = Diem_Thanh_Phan + (dtDiem_thanh_phan.Rows(k_m)("TBCM") * dtDiem_thanh_phan.Rows(k_m)("He_so"))
                                    If str_Tohopmon.Trim = "" Then
                                        str_Tohopmon = dtDiem_thanh_phan.Rows(k_m)("Ten_mon").ToString.Trim
                                    Else
                                        str_Tohopmon = str_Tohopmon & " | " & dtDiem_thanh_phan.Rows(k_m)("Ten_mon").ToString.Trim
                                    End If
                                    If Str_Diem_thanh_phan.Trim = "" Then
                                        ' Each part of Str_Diem_thanh_phan is the weighted
                                        ' product, not the raw average, formatted with 2 decimals
                                        ' and joined with " | ". Example: "16.00 | 7.00 | 9.00".
                                        Str_Diem_thanh_phan = FormatNumber(Math.Round((dtDiem_thanh_phan.Rows(k_m)("TBCM") * dtDiem_thanh_phan.Rows(k_m)("He_so")), 2), 2).ToString
                                    Else
                                        Str_Diem_thanh_phan = Str_Diem_thanh_phan & " | " & FormatNumber(Math.Round((dtDiem_thanh_phan.Rows(k_m)("TBCM") * dtDiem_thanh_phan.Rows(k_m)("He_so")), 2), 2).ToString
                                    End If
                                Next
                                ' Storing the sum into the in-memory row makes the insert below
                                ' write the weighted subject sum as Diem.
                                dt_Detail.Rows(j)("Diem") = Diem_Thanh_Phan
                                ' For this method the query total is replaced by the weighted
                                ' subject sum plus the 4/3-scaled area and priority points.
                                ' Diem_chenh_to_hop is still stored but is not added here.
                                ' Example: subject sum 32, area 0.75 becomes 1.0, priority 1.5
                                ' becomes 2.0, so the total is 35.
                                dt_Detail.Rows(j)("Tong_diem") = dt_Detail.Rows(j)("Diem_uu_tien_khuvuc") + dt_Detail.Rows(j)("Diem_uu_tien_doituong") + Diem_Thanh_Phan
                                ' The inclusive test uses the recomputed total. For example, 35
                                ' passes a cutoff of 35 while 34.99 does not.
                                If inDiemChuan <= dt_Detail.Rows(j)("Tong_diem") Then
                                    intSTTTT = intSTTTT + 1
                                    ' Here ID_to_hop_mon is written as a quoted N'' string,
                                    ' whereas methods 1, 2, 6 and 7 write it unquoted.
                                    ' Diem_chi_tiet holds the weighted parts.
                                    strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt(i)("ID_chi_tieu") & ",N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "',1," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_khuvuc")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_doituong")) & "," _
                                    & ConvertNumberSQL(Math.Round((dt_Detail.Rows(j)("Tong_diem")), 2)) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_chenh_to_hop")) & ",N'" _
                                    & dt_Detail.Rows(j)("To_hop_mon_1") & "','" _
                                    & Str_Diem_thanh_phan & "')"
                                    mclsDM.Execute(strSql)
                                    strSql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & intSTTTT & " WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu")
                                    mclsDM.Execute(strSql)
                                End If
                            Next
                        End If
                    End If
                Next
            ElseIf intID_HinhThuc_Tuyen_sinh = 4 Then
                ' Method 4 repeats method 3's flow over its own quotas; only the flag in the
                ' applicant query differs.
                For i = 0 To dt.Count - 1
                    If dt(i)("Diem_chuan").ToString.Trim <> "" Then
                        If dt(i)("Diem_chuan").ToString.Trim <> "0" Then
                            Dim inDiemChuan As Double = dt(i)("Diem_chuan")
                            ' This follows the same steps as method 3, but selects applicants with
                            ' Dang_ky_hoc_luc_lop_12_Gioi=1.
                            strSql = "Select * FROM (Select DISTINCT Ma_ho_so,isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0)*4/3 Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0)*4/3 Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                                    + " FROM TS_DH_Dangky_nguyenvong a" _
                                    + " INNER JOIN TS_HoSoThiSinh b On a.ID_HSXT_Hocba=b.Ma_ho_so" _
                                    + " LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                                    + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID" _
                                    + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " And f.Ma_nganh=a.Ma_nganh_1 " _
                                + "WHERE Dang_ky_hoc_luc_lop_12_Gioi=1 AND TS_dotTuyenSinh_ID=" & intID_Dot_Tuyen_sinh & " AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & dt(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND b.Ma_ho_so not in (SELECT Ma_ho_so FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu") & ")) a " & "ORDER BY Tong_diem DESC"
                            ' The 4/3 scaling is done in SQL, so the stored area and priority
                            ' values are already scaled. For example, a priority of 1.5 is stored
                            ' as 2.0.
                            Dim dt_Detail = mclsDM.LoadDanhMuc(strSql)

                            Dim intSTTTT As Integer = dt(i)("So_thi_sinh_trung_tuyen")

                            ' There is one coefficient query per returned row. The coefficient
                            ' rows depend on the registration's combination and the major's
                            ' Group_tohopmon, not on the method.
                            For j As Integer = 0 To dt_Detail.Rows.Count - 1
                                'tính điểm thành phần
                                strSql = "select a.ID_mon,a.He_so,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon,ID_he_so_mon from TS_DH_GroupTohopmon_HeSoMon a " _
                                   + "join TS_DH_GroupTohopmon d on  d.ID=a.TS_DH_GroupToHopMon_ID " _
                                   + "join TS_DH_Dangky_nguyenvong b on d.ID_tohopmon = b.To_hop_mon_1 " _
                                   + "join TS_DH_Nganhxettuyen c on b.Ma_nganh_1 = c.ma_nganh AND c.Group_tohopmon = d.Group_tohopmon " _
                                   + "join TS_DH_MonhocTHPT g on g.ID = a.ID_mon " _
                                   + "LEFT JOIN TS_DH_Diemthanhphan_monhoc h ON a.ID_mon=h.ID_mon AND h.ID_HSXT_Hocba = b.ID_HSXT_Hocba " _
                                   + "WHERE b.ID_HSXT_HocBa=N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "'"
                                Dim dtDiem_thanh_phan As DataTable = mclsDM.LoadDanhMuc(strSql)
                                Dim Diem_Thanh_Phan As Double = 0
                                Dim Str_Diem_thanh_phan As String = ""
                                Dim str_Tohopmon As String = ""
                                For k_m As Integer = 0 To dtDiem_thanh_phan.Rows.Count - 1
                                    If dtDiem_thanh_phan.Rows(k_m)("isMonNK").ToString <> "" Then
                                        ' A flagged subject takes the weighted average of its
                                        ' sub-scores in place of its own TBCM, by the same rule as
                                        ' method 3.
                                        If dtDiem_thanh_phan.Rows(k_m)("isMonNK") Then
                                            Dim dem_d As Double = 0
                                            Dim dem_he_so As Double = 0
                                            strSql = "SELECT isnull(TBCM,0) TBCM,He_so_sub FROM TS_DH_GroupTohopmon_HeSoMon_SUB_NangKhieu a" _
                                                   + " INNER JOIN TS_DH_Diemthanhphan_monhoc b ON a.ID_mon=b.ID_mon" _
                                                   + " WHERE ID_he_so_mon=" & dtDiem_thanh_phan.Rows(k_m)("ID_he_so_mon") & " AND ID_HSXT_Hocba=N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "'"
                                            Dim dt_nk As DataTable = mclsDM.LoadDanhMuc(strSql)
                                            For kNK As Integer = 0 To dt_nk.Rows.Count - 1
                                                dem_d = dem_d + (dt_nk.Rows(kNK)("TBCM") * dt_nk.Rows(kNK)("He_so_sub"))
                                                dem_he_so = dem_he_so + dt_nk.Rows(kNK)("He_so_sub")
                                            Next
                                            If dem_he_so > 0 Then
                                                ' Only the in-memory TBCM changes, so both the sum
                                                ' and the Diem_chi_tiet part below use the sub-score
                                                ' average.
                                                dtDiem_thanh_phan.Rows(k_m)("TBCM") = Math.Round(dem_d / dem_he_so, 2)
                                            End If
                                        End If
                                    End If
                                    ' Example with He_so 2: a sub-score average of 7.67 adds 15.34
                                    ' to the sum.
                                    Diem_Thanh_Phan = Diem_Thanh_Phan + (dtDiem_thanh_phan.Rows(k_m)("TBCM") * dtDiem_thanh_phan.Rows(k_m)("He_so"))
                                    If str_Tohopmon.Trim = "" Then
                                        str_Tohopmon = dtDiem_thanh_phan.Rows(k_m)("Ten_mon").ToString.Trim
                                    Else
                                        str_Tohopmon = str_Tohopmon & " | " & dtDiem_thanh_phan.Rows(k_m)("Ten_mon").ToString.Trim
                                    End If
                                    If Str_Diem_thanh_phan.Trim = "" Then
                                        ' Each part is the rounded weighted product with two
                                        ' decimals, so the same subject appears as "15.34".
                                        Str_Diem_thanh_phan = FormatNumber(Math.Round((dtDiem_thanh_phan.Rows(k_m)("TBCM") * dtDiem_thanh_phan.Rows(k_m)("He_so")), 2), 2).ToString
                                    Else
                                        Str_Diem_thanh_phan = Str_Diem_thanh_phan & " | " & FormatNumber(Math.Round((dtDiem_thanh_phan.Rows(k_m)("TBCM") * dtDiem_thanh_phan.Rows(k_m)("He_so")), 2), 2).ToString
                                    End If
                                Next
                                dt_Detail.Rows(j)("Diem") = Diem_Thanh_Phan
                                ' This is the same recomputation as method 3: the weighted subject
                                ' sum plus the scaled area and priority points, without
                                ' Diem_chenh_to_hop.
                                dt_Detail.Rows(j)("Tong_diem") = dt_Detail.Rows(j)("Diem_uu_tien_khuvuc") + dt_Detail.Rows(j)("Diem_uu_tien_doituong") + Diem_Thanh_Phan
                                ' This is an inclusive comparison with the recomputed total, which
                                ' leaves out Diem_chenh_to_hop.
                                If inDiemChuan <= dt_Detail.Rows(j)("Tong_diem") Then
                                    intSTTTT = intSTTTT + 1
                                    ' ID_to_hop_mon is again written as a quoted N'' literal, as
                                    ' in method 3, and Diem_chi_tiet holds the weighted parts.
                                    strSql = "INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (" & dt(i)("ID_chi_tieu") & ",N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "',1," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_khuvuc")) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_uu_tien_doituong")) & "," _
                                    & ConvertNumberSQL(Math.Round((dt_Detail.Rows(j)("Tong_diem")), 2)) & "," _
                                    & ConvertNumberSQL(dt_Detail.Rows(j)("Diem_chenh_to_hop")) & ",N'" _
                                    & dt_Detail.Rows(j)("To_hop_mon_1") & "','" _
                                    & Str_Diem_thanh_phan & "')"
                                    mclsDM.Execute(strSql)
                                    strSql = "UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=" & intSTTTT & " WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu")
                                    mclsDM.Execute(strSql)
                                End If
                            Next
                        End If
                    End If
                Next
            ElseIf intID_HinhThuc_Tuyen_sinh = 5 Then
                ' Method 5 follows method 4 step by step, reading records flagged
                ' Dang_ky_hoc_luc_lop_12_Kha=1.
                For i = 0 To dt.Count - 1
                    If dt(i)("Diem_chuan").ToString.Trim <> "" Then
                        If dt(i)("Diem_chuan").ToString.Trim <> "0" Then
                            Dim inDiemChuan As Double = dt(i)("Diem_chuan")
                            strSql = "Select * FROM (Select DISTINCT Ma_ho_so,isnull(Diem_1,0) Diem,isnull(Diem_khu_vuc,0)*4/3 Diem_uu_tien_khuvuc,isnull(d.Diem_uu_tien,0)*4/3 Diem_uu_tien_doituong,isnull(Diem_chenh_to_hop,0) Diem_chenh_to_hop,a.To_hop_mon_1,isnull(Diem_chenh_to_hop,0)+isnull(Diem_1,0)+isnull(Diem_khu_vuc,0)+isnull(d.Diem_uu_tien,0) Tong_diem " _
                                    + " FROM TS_DH_Dangky_nguyenvong a" _
                                    + " INNER JOIN TS_HoSoThiSinh b On a.ID_HSXT_Hocba=b.Ma_ho_so" _
                                    + " LEFT JOIN STU_KhuVuc c On b.ID_khu_vuc=c.ID_kv" _
                                    + " LEFT JOIN TS_DH_DoiTuongUuTien d On b.TS_DoiTuongUuTien_ID=d.ID" _
                                    + " LEFT JOIN TS_DH_NganhTuyenSinh_ToHopMon f On a.To_hop_mon_1=f.ID_ToHopMon And f.Nam_tuyen_sinh=" & CInt(cmbNam_tuyen_sinh.Text.Trim()) & " And f.Ma_nganh=a.Ma_nganh_1 " _
                                    + "WHERE Dang_ky_hoc_luc_lop_12_Kha=1 AND TS_dotTuyenSinh_ID=" & intID_Dot_Tuyen_sinh & " AND Nguyen_vong_1=1 And a.Ma_nganh_1=N'" & dt(i)("Ma_nganh").ToString.Trim.Replace("'", "''") & "' AND b.Ma_ho_so not in (SELECT Ma_ho_so FROM TS_PhuongAn_TuyenSinh_ChiTiet WHERE ID_chi_tieu=" & dt(i)("ID_chi_tieu") & ")) a " & "ORDER BY Tong_diem DESC"
                            Dim dt_Detail = mclsDM.LoadDanhMuc(strSql)
                            Dim intSTTTT As Integer = dt(i)("So_thi_sinh_trung_tuyen")

                            ' The per-applicant work below matches methods 3 and 4. It loads the
                            ' coefficient rows, replaces flagged subjects with their sub-score
                            ' averages, and then forms the weighted sum.
                            For j As Integer = 0 To dt_Detail.Rows.Count - 1
                                'tính điểm thành phần
                                strSql = "select a.ID_mon,a.He_so,isMonNK,isnull(TBCM,0) AS TBCM,Ten_mon,ID_he_so_mon from TS_DH_GroupTohopmon_HeSoMon a " _
                                   + "join TS_DH_GroupTohopmon d on  d.ID=a.TS_DH_GroupToHopMon_ID " _
                                   + "join TS_DH_Dangky_nguyenvong b on d.ID_tohopmon = b.To_hop_mon_1 " _
                                   + "join TS_DH_Nganhxettuyen c on b.Ma_nganh_1 = c.ma_nganh AND c.Group_tohopmon = d.Group_tohopmon " _
                                   + "join TS_DH_MonhocTHPT g on g.ID = a.ID_mon " _
                                   + "LEFT JOIN TS_DH_Diemthanhphan_monhoc h ON a.ID_mon=h.ID_mon AND h.ID_HSXT_Hocba = b.ID_HSXT_Hocba " _
                                   + "WHERE b.ID_HSXT_HocBa=N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "'"
                                Dim dtDiem_thanh_phan As DataTable = mclsDM.LoadDanhMuc(strSql)
                                Dim Diem_Thanh_Phan As Double = 0
                                Dim Str_Diem_thanh_phan As String = ""
                                Dim str_Tohopmon As String = ""
                                For k_m As Integer = 0 To dtDiem_thanh_phan.Rows.Count - 1
                                    If dtDiem_thanh_phan.Rows(k_m)("isMonNK").ToString <> "" Then
                                        If dtDiem_thanh_phan.Rows(k_m)("isMonNK") Then
                                            Dim dem_d As Double = 0
                                            Dim dem_he_so As Double = 0
                                            strSql = "SELECT isnull(TBCM,0) TBCM,He_so_sub FROM TS_DH_GroupTohopmon_HeSoMon_SUB_NangKhieu a" _
                                                   + " INNER JOIN TS_DH_Diemthanhphan_monhoc b ON a.ID_mon=b.ID_mon" _
                                                   + " WHERE ID_he_so_mon=" & dtDiem_thanh_phan.Rows(k_m)("ID_he_so_mon") & " AND ID_HSXT_Hocba=N'" & dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim.Replace("'", "''") & "'"
                                            Dim dt_nk As DataTable = mclsDM.LoadDanhMuc(strSql)
                                            For kNK As Integer = 0 To dt_nk.Rows.Count - 1
                                                dem_d = dem_d + (dt_nk.Rows(kNK)("TBCM") * dt_nk.Rows(kNK)("He_so_sub"))
                                                dem_he_so = dem_he_so + dt_nk.Rows(kNK)("He_so_sub")
                                            Next
                                            If dem_he_so > 0 Then
                                                dtDiem_thanh_phan.Rows(k_m)("TBCM") = Math.Round(dem_d / dem_he_so, 2)
                                            End If
                                        End If
                                    End If
                                    Diem_Thanh_Phan = Diem_Thanh_Phan + (dtDiem_thanh_phan.Rows(k_m)("TBCM") * dtDiem_thanh_phan.Rows(k_m)("He_so"))
                                    If str_Tohopmon.Trim = "" Then
                                        str_Tohopmon = dtDiem_thanh_phan.Rows(k_m)("Ten_mon").ToString.Trim
                                    Else
                                        str_Tohopmon = str_Tohopmon & " | " & dtDiem_thanh_phan.Rows(k_m)("Ten_mon").ToString.Trim
                                    End If
                                    If Str_Diem_thanh_phan.Trim = "" Then
                                        Str_Diem_thanh_phan = FormatNumber(Math.Round((dtDiem_thanh_phan.Rows(k_m)("TBCM") * dtDiem_thanh_phan.Rows(k_m)("He_so")), 2), 2).ToString
                                    Else
                                        Str_Diem_thanh_phan = Str_Diem_thanh_phan & " | " & FormatNumber(Math.Round((dtDiem_thanh_phan.Rows(k_m)("TBCM") * dtDiem_thanh_phan.Rows(k_m)("He_so")), 2), 2).ToString
                                    End If
                                Next
                                dt_Detail.Rows(j)("Diem") = Diem_Thanh_Phan
                                ' Example: an area value of 0.5 is scaled by 4/3 to about 0.6667.
                                ' With priority 0 and a subject sum of 27, the total is about
                                ' 27.6667, which is tested unrounded and stored as 27.67.
                                dt_Detail.Rows(j)("Tong_diem") = dt_Detail.Rows(j)("Diem_uu_tien_khuvuc") + dt_Detail.Rows(j)("Diem_uu_tien_doituong") + Diem_Thanh_Phan
                                If inDiemChuan <= dt_Detail.Rows(j)("Tong_diem") Then
                                    intSTTTT = intSTTTT + 1
                                    ' Here the values are passed as SqlParameter objects to
                                    ' ESSConnect.Connect.Execute instead of being joined into the
                                    ' text. The record code is therefore trimmed but not
                                    ' quote-doubled, and Tong_diem is still rounded to 2 decimals
                                    ' before it is bound.
                                    ESSConnect.Connect.Execute("INSERT INTO TS_PhuongAn_TuyenSinh_ChiTiet (ID_chi_tieu,Ma_ho_so,Nguyen_vong,Diem,Diem_Uu_tien_khuvuc,Diem_Uu_tien_doituong,Tong_diem,Diem_chenh_to_hop,ID_to_hop_mon,Diem_chi_tiet) VALUES (@ID_chi_tieu,@Ma_ho_so,1,@Diem,@Diem_Uu_tien_khuvuc,@Diem_Uu_tien_doituong,@Tong_diem,@Diem_chenh_to_hop,@ID_to_hop_mon,@Diem_chi_tiet)",
                                        New SqlParameter("@ID_chi_tieu", dt(i)("ID_chi_tieu")), New SqlParameter("@Ma_ho_so", dt_Detail.Rows(j)("Ma_ho_so").ToString.Trim), New SqlParameter("@Diem", dt_Detail.Rows(j)("Diem")),
                                        New SqlParameter("@Diem_Uu_tien_khuvuc", dt_Detail.Rows(j)("Diem_uu_tien_khuvuc")), New SqlParameter("@Diem_Uu_tien_doituong", dt_Detail.Rows(j)("Diem_uu_tien_doituong")),
                                        New SqlParameter("@Tong_diem", Math.Round((dt_Detail.Rows(j)("Tong_diem")), 2)), New SqlParameter("@Diem_chenh_to_hop", dt_Detail.Rows(j)("Diem_chenh_to_hop")),
                                        New SqlParameter("@ID_to_hop_mon", dt_Detail.Rows(j)("To_hop_mon_1")), New SqlParameter("@Diem_chi_tiet", Str_Diem_thanh_phan))
                                    ' The counter and the quota ID are bound as parameters in the
                                    ' same way, and the running number written matches what the
                                    ' other branches write.
                                    ESSConnect.Connect.Execute("UPDATE TS_PhuongAnTuyenSinh_LoaiTuyen SET So_thi_sinh_trung_tuyen=@So_thi_sinh_trung_tuyen WHERE ID_chi_tieu=@ID_chi_tieu",
                                        New SqlParameter("@So_thi_sinh_trung_tuyen", intSTTTT), New SqlParameter("@ID_chi_tieu", dt(i)("ID_chi_tieu")))
                                End If
                            Next
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' Only the message is shown. It gives no sign of which major or applicant was being
            ' processed when the failure happened.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

End Class
