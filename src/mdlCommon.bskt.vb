''' <summary>
''' The list helpers the supplementary-knowledge (BSKT) exam screens call and mdlCommon.vb lacks, and
''' the input the main window gives the two BSKT candidate dialogs that no screen opens.
''' </summary>
Partial Public Module mdlCommon

    ''' <summary>The rows of a grid's data whose Chon box is ticked, as a new table.</summary>
    Public Function GetChonGirdView(ByVal grv As DevExpress.XtraGrid.Views.Grid.GridView) As DataTable
        Dim dv As DataView = TryCast(grv.DataSource, DataView)
        If dv Is Nothing Then dv = CType(grv.DataSource, DataTable).DefaultView
        Dim dt As DataTable = dv.Table.Clone()
        For Each drv As DataRowView In dv
            If Not IsDBNull(drv("Chon")) AndAlso CBool(drv("Chon")) Then dt.ImportRow(drv.Row)
        Next
        Return dt
    End Function

    ''' <summary>The values of one column of a table as a comma list (1,2,3) for an SQL IN (...).</summary>
    Public Function GetTableList(ByVal dt As DataTable, ByVal ColumnName As String) As String
        Dim Items As New List(Of String)
        For Each dr As DataRow In dt.Rows
            If Not IsDBNull(dr(ColumnName)) Then Items.Add(dr(ColumnName).ToString)
        Next
        Return String.Join(",", Items)
    End Function

    ''' <summary>The rows of a table that meet a filter (DataView RowFilter syntax), as a new table.</summary>
    Public Function SelectToTable(ByVal dt As DataTable, ByVal Filter As String) As DataTable
        Return New DataView(dt, Filter, "", DataViewRowState.CurrentRows).ToTable()
    End Function

    ''' <summary>
    ''' A BSKT class the user picks by its code from the list of classes (round, course, class):
    ''' ID_lop_bskt, Ten_lop_hp, ID_dot_tuyen, ID_mon, ID_chuyen_nganh, Ten_mon. Nothing when none fits.
    ''' </summary>
    Public Function ChonLopBSKT() As DataRow
        Dim dt As DataTable = ESSConnect.Connect.SelectTable("SELECT l.ID_lop_bskt, l.Ten_lop_hp, m.ID_dot_tuyen, m.ID_mon, m.ID_chuyen_nganh, d.Ten_mon, t.Ten_dot" &
            " FROM BSKT_Lop l JOIN BSKT_Mon m ON m.ID_mon_bskt = l.ID_mon_bskt JOIN dmMonHoc d ON d.ID_mon = m.ID_mon JOIN TS_DotTuyenSinh t ON t.ID_dot_tuyen = m.ID_dot_tuyen" &
            " ORDER BY t.ID_dot_tuyen DESC, d.Ten_mon, l.Ten_lop_hp")
        If dt.Rows.Count = 0 Then
            Thongbao("Chưa có lớp bổ sung kiến thức nào.")
            Return Nothing
        End If
        Dim lst As New List(Of String)
        For Each dr As DataRow In dt.Rows
            lst.Add(dr("ID_lop_bskt").ToString & ": " & dr("Ten_dot").ToString & " - " & dr("Ten_mon").ToString & " - " & dr("Ten_lop_hp").ToString)
        Next
        Dim rows() As DataRow = dt.Select("ID_lop_bskt = " & frmMain.AskNumber("Chọn lớp bổ sung kiến thức (nhập mã lớp):" & vbCrLf & String.Join(vbCrLf, lst)))
        If rows.Length = 0 Then Return Nothing
        Return rows(0)
    End Function

    ''' <summary>Shows the candidates a dialog returned (record code and name).</summary>
    Public Sub HienThiThiSinhDaChon(ByVal dt As DataTable)
        If dt Is Nothing Then Exit Sub
        Dim lst As New List(Of String)
        For Each dr As DataRow In dt.Rows
            lst.Add(dr("Ma_ho_so").ToString & " - " & dr("Ho_ten").ToString)
        Next
        Thongbao("Đã chọn " & dt.Rows.Count & " thí sinh:" & vbCrLf & String.Join(vbCrLf, lst))
    End Sub

End Module
