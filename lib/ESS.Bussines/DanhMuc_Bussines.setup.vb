' Stands in for the maker's catalogue members that the round set-up dialog (frmTS_HinhThucXetTuyen)
' calls: the admission methods (TS_HinhThuc_TuyenSinh) and their links to a round
' (TS_HinhThuc_TuyenSinh_DotTuyen).
Namespace ESS.Bussines
    Partial Public Class DanhMuc_Bussines

        ''' <summary>Every admission method of the catalogue: ID_hinh_thuc_tuyen_sinh, Ten_hinh_thuc.</summary>
        Public Function Load_HinhThucXetTuyen() As DataTable
            Return LibSql.Table("SELECT ID_hinh_thuc_tuyen_sinh, Ten_hinh_thuc FROM TS_HinhThuc_TuyenSinh ORDER BY Ten_hinh_thuc")
        End Function

        ''' <summary>The admission methods of one round: ID_hinh_thuc_tuyen_sinh, Ten_hinh_thuc.</summary>
        Public Function Load_HinhThucXetTuyen_DotTuyen(ByVal ID_dot_tuyen As Integer) As DataTable
            Return LibSql.Table("SELECT a.ID_hinh_thuc_tuyen_sinh, a.Ten_hinh_thuc FROM TS_HinhThuc_TuyenSinh a" &
                                " INNER JOIN TS_HinhThuc_TuyenSinh_DotTuyen b ON a.ID_hinh_thuc_tuyen_sinh = b.ID_hinh_thuc_tuyen_sinh" &
                                " WHERE b.ID_dot_tuyen = @ID_dot_tuyen ORDER BY a.Ten_hinh_thuc",
                                LibSql.P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int))
        End Function

        ''' <summary>
        ''' Links the method named Ten_hinh_thuc to the round, adding it to the catalogue first when no
        ''' method has that name. A method already linked stays linked once. Returns its ID.
        ''' </summary>
        Public Function Them_HinhThucXetTuyen_DotTuyen(ByVal ID_dot_tuyen As Integer, ByVal Ten_hinh_thuc As String) As Integer
            Dim ID As Object = ESSConnect.Connect.ExecuteScalar("SELECT MIN(ID_hinh_thuc_tuyen_sinh) FROM TS_HinhThuc_TuyenSinh WHERE Ten_hinh_thuc = @Ten",
                                                               LibSql.P("@Ten", Ten_hinh_thuc, SqlDbType.NVarChar))
            If ID Is Nothing OrElse IsDBNull(ID) Then
                LibSql.Exec("INSERT INTO TS_HinhThuc_TuyenSinh (Ten_hinh_thuc) VALUES (@Ten)", LibSql.P("@Ten", Ten_hinh_thuc, SqlDbType.NVarChar))
                ID = ESSConnect.Connect.ExecuteScalar("SELECT MAX(ID_hinh_thuc_tuyen_sinh) FROM TS_HinhThuc_TuyenSinh WHERE Ten_hinh_thuc = @Ten",
                                                      LibSql.P("@Ten", Ten_hinh_thuc, SqlDbType.NVarChar))
            End If
            LibSql.Exec("INSERT INTO TS_HinhThuc_TuyenSinh_DotTuyen (ID_dot_tuyen, ID_hinh_thuc_tuyen_sinh)" &
                        " SELECT @ID_dot_tuyen, @ID WHERE NOT EXISTS (SELECT 1 FROM TS_HinhThuc_TuyenSinh_DotTuyen WHERE ID_dot_tuyen = @ID_dot_tuyen AND ID_hinh_thuc_tuyen_sinh = @ID)",
                        LibSql.P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int), LibSql.P("@ID", CInt(ID), SqlDbType.Int))
            Return CInt(ID)
        End Function

        ''' <summary>Unlinks a method from the round; the method stays in the catalogue for other rounds.</summary>
        Public Sub Xoa_HinhThucXetTuyen_DotTuyen(ByVal ID_dot_tuyen As Integer, ByVal ID_hinh_thuc_tuyen_sinh As Integer)
            LibSql.Exec("DELETE FROM TS_HinhThuc_TuyenSinh_DotTuyen WHERE ID_dot_tuyen = @ID_dot_tuyen AND ID_hinh_thuc_tuyen_sinh = @ID",
                        LibSql.P("@ID_dot_tuyen", ID_dot_tuyen, SqlDbType.Int), LibSql.P("@ID", ID_hinh_thuc_tuyen_sinh, SqlDbType.Int))
        End Sub
    End Class
End Namespace
