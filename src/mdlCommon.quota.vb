''' <summary>
''' What the admission-plan screens (frmESS_PhuongAn_XetTuyenSinh, frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan)
''' share beyond mdlCommon.vb: reading one sheet of the .xls their "..." button lists.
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

End Module
