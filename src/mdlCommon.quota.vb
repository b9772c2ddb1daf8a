Imports System.Data.SqlClient

''' <summary>
''' What the admission-plan screens (frmESS_PhuongAn_XetTuyenSinh, frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan)
''' share beyond mdlCommon.vb: reading one sheet of the .xls their "..." button lists, the lower grid
''' of candidates and their enrolment confirmation, and the lists they print.
''' </summary>
Partial Module mdlCommon

    ''' <summary>
    ''' The rows of sheet Sheet (a name the Jet schema lists, ending in "$") of an Excel file, read
    ''' as the screens open it (Jet 4.0, header row = column names). Every cell comes back as text,
    ''' so an ID number typed as a number matches the CMND text it is compared with.
    ''' </summary>
    Public Function DocSheet(ByVal FileName As String, ByVal Sheet As String) As DataTable
        Dim dt As New DataTable
        Dim cn As New ADODB.Connection
        cn.Open("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & FileName & ";Extended Properties=""Excel 8.0;HDR=YES;""")
        Try
            Dim rs As New ADODB.Recordset
            rs.Open("SELECT * FROM [" & Sheet & "]", cn)
            For f As Integer = 0 To rs.Fields.Count - 1
                dt.Columns.Add(rs.Fields(f).Name, GetType(String))
            Next
            While Not rs.EOF
                Dim dr As DataRow = dt.NewRow()
                For f As Integer = 0 To rs.Fields.Count - 1
                    Dim v As Object = rs.Fields(f).Value
                    If v IsNot Nothing AndAlso Not IsDBNull(v) Then dr(f) = v.ToString().Trim()
                Next
                dt.Rows.Add(dr)
                rs.MoveNext()
            End While
            rs.Close()
        Finally
            cn.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' The sheet chosen in cmbChonFile (once the screen has loaded, Loader, and a file is picked with
    ''' "...") loaded into dt_Excel (see DocSheet), its columns listed in cmbCot for the ID-number column.
    ''' </summary>
    Public Sub ChonSheet(ByVal frm As Form, ByVal Loader As Boolean, ByVal xlsFileName As String, ByVal cmbChonFile As ComboBox, ByRef dt_Excel As DataTable, ByVal cmbCot As ComboBox)
        If Loader = False Or cmbChonFile.SelectedIndex < 0 Or xlsFileName.Trim = "" Then Exit Sub
        Try
            frm.Cursor = Cursors.WaitCursor
            dt_Excel = DocSheet(xlsFileName, cmbChonFile.Text)
            cmbCot.Items.Clear()
            For Each col As DataColumn In dt_Excel.Columns
                cmbCot.Items.Add(col.ColumnName)
            Next
            If dt_Excel.Columns.Contains("CMTND") Then cmbCot.SelectedItem = dt_Excel.Columns("CMTND").ColumnName
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Finally
            frm.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>Candidates shown in the lower grid, none ticked (column Chon); with BaoKhiRong, says so when there is none.</summary>
    Public Sub HienDanhSachChon(ByVal dt As DataTable, ByVal grc As DevExpress.XtraGrid.GridControl, Optional ByVal BaoKhiRong As Boolean = False)
        dt.Columns.Add("Chon", GetType(Boolean))
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("Chon") = False
        Next
        grc.DataSource = dt.DefaultView
        If BaoKhiRong AndAlso dt.Rows.Count = 0 Then Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
    End Sub

    ''' <summary>
    ''' Sets Da_nhap_hoc of the candidates ticked in the lower grid's rows (DataSource) and shows the
    ''' grid again (HienLai); says ChuaChon when none is ticked.
    ''' </summary>
    Public Sub XacNhanNhapHoc(ByVal DataSource As Object, ByVal Da_nhap_hoc As Boolean, ByVal ChuaChon As String, ByVal HienLai As Action)
        Try
            Dim dv As DataView = DataSource
            Dim IsExistUpdate As Boolean = False
            If dv IsNot Nothing Then
                For i As Integer = 0 To dv.Count - 1
                    If dv(i)("Chon") Then
                        ESSConnect.Connect.Execute("UPDATE TS_PhuongAn_TuyenSinh_ChiTiet SET Da_nhap_hoc=@Da_nhap_hoc WHERE ID_chi_tieu=@ID_chi_tieu AND ID_thi_sinh=@ID_thi_sinh",
                                                   New SqlParameter("@Da_nhap_hoc", Da_nhap_hoc), New SqlParameter("@ID_chi_tieu", dv(i)("ID_chi_tieu")), New SqlParameter("@ID_thi_sinh", dv(i)("ID_thi_sinh")))
                        IsExistUpdate = True
                    End If
                Next
            End If
            If IsExistUpdate Then
                HienLai()
                Thongbao("Cập nhật thành công!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao(ChuaChon, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>The title of the plan's lists.</summary>
    Public Function TieuDePhuongAn(ByVal Phuong_an As String, ByVal Nam As String) As String
        Return "PHƯƠNG ÁN TUYỂN SINH " & Phuong_an & "  NĂM " & Nam
    End Function

    ''' <summary>A list printed from its button: the report TaoBaoCao makes, previewed; nothing while the plan is not chosen (ChuaChon); an error is said.</summary>
    Public Sub InBaoCao(ByVal ChuaChon As Boolean, ByVal TaoBaoCao As Func(Of DevExpress.XtraReports.UI.XtraReport))
        Try
            If ChuaChon Then Exit Sub
            PrintXtraReport(TaoBaoCao(), False)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Module
