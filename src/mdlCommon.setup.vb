Imports System.Data.SqlClient

''' <summary>
''' What the main window needs to open the candidate-record screen (frmTS_HoSoTuyenSinh), which takes
''' the candidate's row.
''' </summary>
Partial Module mdlCommon

    ''' <summary>The candidate record with the code typed in (Ma_ho_so), or Nothing when there is none.</summary>
    Public Function HoSoThiSinh_TheoMa(ByVal Ma_ho_so As String) As DataRow
        Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT * FROM TS_HoSoThiSinh WHERE Ma_ho_so = @Ma_ho_so", New SqlParameter("@Ma_ho_so", If(Ma_ho_so, "").Trim))
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

End Module
