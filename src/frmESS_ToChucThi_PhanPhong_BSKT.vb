' Splits a planned exam sitting, the focused row of grvDanhSach, into rooms, and opens manual
' candidate assignment for a chosen room. The split button gets a room list from a chooser dialog
' and reconciles it with the stored BSKT_DotThi_Phong rows by deleting, inserting and then
' updating them in place. It then writes the room count, and in most branches an average size,
' back to BSKT_DotThi_DuKienMoPhong. Finally it re-runs the focus handler, which loads the rooms
' of the focused plan row into grcDanhSachPhong. Every query is a concatenated SQL string run
' through Connect.SelectTable or Connect.Execute.
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports ESSConnect


Partial Public Class frmESS_ToChucThi_PhanPhong_BSKT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The split handler reads SelectedValue through CInt as the ID_dot_tuyen filter for its room
    ''' queries and for the rows it inserts.
    ''' </summary>
    Friend WithEvents cmbID_dot_tuyen As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Its Text, not SelectedValue, is parsed with CInt as Dot_thi, so non-numeric text raises an
    ''' error that the handler's Catch shows.
    ''' </summary>
    Friend WithEvents cmbDot_thi As System.Windows.Forms.ComboBox

#Region "Chia phòng"
    ''' <summary>
    ''' The candidate total Tong_so is spread over the chosen rooms. Each room but the last takes
    ''' its So_thi_sinh, and the last takes the remainder, so the stored Si_so values always add up
    ''' to Tong_so.
    ''' </summary>
    Private Sub btnChiaPhongTheoTichPhong_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnChiaPhongTheoTichPhong.ItemClick
        Try
            Dim r As DataRow = grvDanhSach.GetFocusedDataRow()
            ' Rows flagged isGen are refused before any dialog opens or any row is written.
            If CBool(r("isGen")) Then
                MessageBox.Show("Đã gen không thể thao tác", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Dim Total As Integer = CInt(r("Tong_so"))
            Dim frm As New frmESS_ToChucThi_XetTuyen_ChonPhong
            frm.StartPosition = FormStartPosition.CenterScreen
            ' This overload takes the total candidate count. The result comes back through Tag
            ' rather than a return value.
            frm.ShowDialog(Total, False)
            ' A Nothing Tag skips every write. Otherwise Tag holds one row per chosen room with
            ' Ten_phong_thi, So_thi_sinh and ID_phong.
            If frm.Tag IsNot Nothing Then
                Dim dt As DataTable = CType(frm.Tag, DataTable)
                Dim total_click As Integer = dt.Rows.Count

                ' The query has no ORDER BY, so below, dt row i is matched to dtOld row i in the
                ' order the server returns the rows.
                Dim dtOld As DataTable = Connect.SelectTable("SELECT * FROM BSKT_DotThi_Phong WHERE ID_dot_tuyen = " _
                    & CInt(cmbID_dot_tuyen.SelectedValue) & " AND Dot_thi = " & CInt(cmbDot_thi.Text) & " AND ID_mon = " & CInt(r("ID_mon")) & " AND [Group] = " & CInt(r("Group")))

                If dtOld.Rows.Count > 0 Then ' nếu đã tồn tại phòng thi trước đó
                    If total_click < dtOld.Rows.Count Then  ''số phòng đã săp xếp trước đó lơn hơn số phòng click
                        Dim total_delete As Integer = dtOld.Rows.Count - total_click
                        Dim total_row_delete As Integer = 0
                        ' The loop walks backwards and removes rows from the end. For example,
                        ' with 5 stored rooms and 3 chosen, rows 4 and 3 are deleted.
                        For i As Integer = dtOld.Rows.Count - 1 To 0 Step -1
                            If total_row_delete < total_delete Then  ' xóa các phòng thừa so với số phòng mới click
                                Connect.Execute("DELETE BSKT_DotThi_Phong WHERE ID_dot_thi_phong = " & CInt(dtOld.Rows(i)("ID_dot_thi_phong")))
                                total_row_delete += 1
                            End If
                        Next
                        ''sắp xếp thí sinh vào phòng
                        dtOld = Connect.SelectTable("SELECT * FROM BSKT_DotThi_Phong WHERE ID_dot_tuyen = " _
                    & CInt(cmbID_dot_tuyen.SelectedValue) & " AND Dot_thi = " & CInt(cmbDot_thi.Text) & " AND ID_mon = " & CInt(r("ID_mon")) & " AND [Group] = " & CInt(r("Group")))

                        Dim ss_max As Integer = CInt(r("Tong_so"))
                        Dim add_ss = 0
                        ' VB "/" divides in floating point and CInt rounds to the nearest integer,
                        ' with halves going to the even number. For example, 100/3 gives 33 and
                        ' 100/8 = 12.5 gives 12.
                        Dim ss_max_new As Integer = CInt(ss_max / dtOld.Rows.Count)
                        For i As Integer = 0 To dt.Rows.Count - 1
                            ' The last room absorbs the rounding. For example, with Tong_so 100
                            ' and picks of 40, 40 and 40, Si_so becomes 40, 40 and 100 - 80 = 20.
                            If i = dt.Rows.Count - 1 Then
                                Connect.Execute("UPDATE BSKT_DotThi_Phong SET Ten_phong = N'" & dt.Rows(i)("Ten_phong_thi").ToString().Replace("'", "''") & "', Si_so = " & (ss_max - add_ss) & ", ID_phong = " & CInt(dt.Rows(i)("ID_phong")) & " WHERE ID_dot_thi_phong = " & CInt(dtOld.Rows(i)("ID_dot_thi_phong")))
                            Else
                                Connect.Execute("UPDATE BSKT_DotThi_Phong SET Ten_phong = N'" & dt.Rows(i)("Ten_phong_thi").ToString().Replace("'", "''") & "', Si_so = " & CInt(dt.Rows(i)("So_thi_sinh")) & ", ID_phong = " & CInt(dt.Rows(i)("ID_phong")) & " WHERE ID_dot_thi_phong = " & CInt(dtOld.Rows(i)("ID_dot_thi_phong")))
                            End If
                            ' add_ss also counts the last row, but only the sum of the earlier
                            ' rows is used for the remainder.
                            add_ss += dt.Rows(i)("So_thi_sinh")
                        Next
                        ' Si_so_max stores the rounded average, not the largest Si_so actually
                        ' written.
                        Connect.Execute("UPDATE BSKT_DotThi_DuKienMoPhong SET Si_so_max = " & ss_max_new & ", So_luong_phong = " & dtOld.Rows.Count & " WHERE ID_dot_thi_du_kien = " & CInt(r("ID_dot_thi_du_kien")))
                    ElseIf total_click > dtOld.Rows.Count Then  ''số phòng click lơn hơn số phòng đã sắp xếp
                        Dim total_insert As Integer = total_click - dtOld.Rows.Count

                        For i As Integer = 0 To total_insert - 1
                            ' The new rows are placeholders with Si_so 1 and no ID_phong. After
                            ' the reload, the update loop below overwrites their name, size and
                            ' room.
                            Connect.Execute("INSERT INTO BSKT_DotThi_Phong(ID_dot_tuyen, Dot_thi, ID_mon, Ten_phong, Si_so, [Group]) VALUES (" & CInt(cmbID_dot_tuyen.SelectedValue) & "," & CInt(cmbDot_thi.Text) & ", " & CInt(r("ID_mon")) & ", N'" & dt.Rows(i)("Ten_phong_thi").ToString().Replace("'", "''") & "'," & 1 & "," & CInt(r("Group")) & ")")

                        Next
                        ''sắp xếp thí sinh vào phòng
                        dtOld = Connect.SelectTable("SELECT * FROM BSKT_DotThi_Phong WHERE ID_dot_tuyen = " _
                    & CInt(cmbID_dot_tuyen.SelectedValue) & " AND Dot_thi = " & CInt(cmbDot_thi.Text) & " AND ID_mon = " & CInt(r("ID_mon")) & " AND [Group] = " & CInt(r("Group")))

                        Dim ss_max As Integer = CInt(r("Tong_so"))
                        Dim add_ss = 0
                        ' This reloads the table so it now holds total_click rows. That lets
                        ' dtOld.Rows(i) line up with dt.Rows(i) for every chosen room.
                        Dim ss_max_new As Integer = CInt(ss_max / dtOld.Rows.Count)
                        For i As Integer = 0 To dt.Rows.Count - 1
                            If i = dt.Rows.Count - 1 Then
                                ' The remainder rule here is the same as in the delete branch.
                                Connect.Execute("UPDATE BSKT_DotThi_Phong SET Ten_phong = N'" & dt.Rows(i)("Ten_phong_thi").ToString().Replace("'", "''") & "', Si_so = " & (ss_max - add_ss) & ", ID_phong = " & CInt(dt.Rows(i)("ID_phong")) & " WHERE ID_dot_thi_phong = " & CInt(dtOld.Rows(i)("ID_dot_thi_phong")))
                            Else
                                Connect.Execute("UPDATE BSKT_DotThi_Phong SET Ten_phong = N'" & dt.Rows(i)("Ten_phong_thi").ToString().Replace("'", "''") & "', Si_so = " & CInt(dt.Rows(i)("So_thi_sinh")) & ", ID_phong = " & CInt(dt.Rows(i)("ID_phong")) & " WHERE ID_dot_thi_phong = " & CInt(dtOld.Rows(i)("ID_dot_thi_phong")))
                            End If
                            add_ss += dt.Rows(i)("So_thi_sinh")
                        Next
                        Connect.Execute("UPDATE BSKT_DotThi_DuKienMoPhong SET Si_so_max = " & ss_max_new & ", So_luong_phong = " & dtOld.Rows.Count & " WHERE ID_dot_thi_du_kien = " & CInt(r("ID_dot_thi_du_kien")))
                    Else
                        ' When the counts match, the last room also takes whatever Tong_so has
                        ' left, and Si_so_max is left unchanged.
                        Dim add_ss = 0
                        For i As Integer = 0 To dt.Rows.Count - 1
                            If i = dt.Rows.Count - 1 Then
                                Connect.Execute("UPDATE BSKT_DotThi_Phong SET Ten_phong = N'" & dt.Rows(i)("Ten_phong_thi").ToString().Replace("'", "''") & "', Si_so = " & (CInt(r("Tong_so")) - add_ss) & ", ID_phong = " & CInt(dt.Rows(i)("ID_phong")) & " WHERE ID_dot_thi_phong = " & CInt(dtOld.Rows(i)("ID_dot_thi_phong")))
                            Else
                                Connect.Execute("UPDATE BSKT_DotThi_Phong SET Ten_phong = N'" & dt.Rows(i)("Ten_phong_thi").ToString().Replace("'", "''") & "', Si_so = " & CInt(dt.Rows(i)("So_thi_sinh")) & ", ID_phong = " & CInt(dt.Rows(i)("ID_phong")) & " WHERE ID_dot_thi_phong = " & CInt(dtOld.Rows(i)("ID_dot_thi_phong")))
                            End If
                            add_ss += dt.Rows(i)("So_thi_sinh")
                        Next
                        ' Only the room count is refreshed, because the number of rooms did not
                        ' change.
                        Connect.Execute("UPDATE BSKT_DotThi_DuKienMoPhong SET So_luong_phong = " & dtOld.Rows.Count & " WHERE ID_dot_thi_du_kien = " & CInt(r("ID_dot_thi_du_kien")))
                    End If
                Else ''nếu không tồn tại phòng thi trước đó
                    ' Rows inserted here are keyed by the combo box values, as the lookup above is.
                    Dim Total_ss As Integer = CInt(r("Tong_so"))
                    Dim add_ss = 0
                    ' If the dialog returns no rows, dividing by zero gives infinity and CInt
                    ' throws. The Catch then shows the message, and no row has been inserted.
                    Dim ss_max_new As Integer = CInt(Total_ss / total_click)
                    For i As Integer = 0 To dt.Rows.Count - 1
                        If i = dt.Rows.Count - 1 Then
                            Connect.Execute("INSERT INTO BSKT_DotThi_Phong(ID_dot_tuyen, Dot_thi, ID_mon, Ten_phong, Si_so, [Group], ID_phong) VALUES (" & CInt(cmbID_dot_tuyen.SelectedValue) & ", " & CInt(cmbDot_thi.Text) & ", " & CInt(r("ID_mon")) & ", N'" & dt.Rows(i)("Ten_phong_thi").ToString().Replace("'", "''") & "'," & (Total_ss - add_ss) & "," & CInt(r("Group")) & ", " & CInt(dt.Rows(i)("ID_phong")) & ")")
                        Else
                            Connect.Execute("INSERT INTO BSKT_DotThi_Phong(ID_dot_tuyen, Dot_thi, ID_mon, Ten_phong, Si_so, [Group], ID_phong) VALUES (" & CInt(cmbID_dot_tuyen.SelectedValue) & ", " & CInt(cmbDot_thi.Text) & ", " & CInt(r("ID_mon")) & ", N'" & dt.Rows(i)("Ten_phong_thi").ToString().Replace("'", "''") & "'," & CInt(dt.Rows(i)("So_thi_sinh")) & "," & CInt(r("Group")) & "," & CInt(dt.Rows(i)("ID_phong")) & ")")
                        End If
                        add_ss += dt.Rows(i)("So_thi_sinh")
                    Next
                    ' So_luong_phong takes the number of chosen rooms, matching the rows just
                    ' inserted.
                    Connect.Execute("UPDATE BSKT_DotThi_DuKienMoPhong SET Si_so_max = " & ss_max_new & ", So_luong_phong = " & total_click & " WHERE ID_dot_thi_du_kien = " & CInt(r("ID_dot_thi_du_kien")))
                End If

                MessageBox.Show("Thành công", "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The grid cell is set in memory so the plan list shows the new count without
                ' querying it again.
                grvDanhSach.SetRowCellValue(grvDanhSach.FocusedRowHandle, "So_luong_phong", total_click)
                ' The handler ignores both arguments, so passing Nothing only reloads the room
                ' grid for the focused plan row.
                grvDanhSach_FocusedRowChanged(Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the rooms of the focused plan row. Here the keys come from the row itself, not from
    ''' the combo boxes that the split handler uses.
    ''' </summary>
    Private Sub grvDanhSach_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles grvDanhSach.FocusedRowChanged
        Try
            If IsNothing(grvDanhSach.GetFocusedDataRow) Then Exit Sub
            Dim IDDotTuyen = CInt(grvDanhSach.GetFocusedDataRow()("ID_dot_tuyen"))
            Dim IDDotThi = CInt(grvDanhSach.GetFocusedDataRow()("Dot_thi"))
            ' ID_mon is placed into the SQL as a quoted, escaped string, while Group is converted
            ' with CInt.
            Dim IDMon As String = grvDanhSach.GetFocusedDataRow()("ID_mon")
            Dim Group As String = grvDanhSach.GetFocusedDataRow()("Group")
            ' Chon starts false for a check column. isGen is 1 when a BSKT_ToChucThi_PhongThi row
            ' with ID_phong_thi > 0 is joined. So_luong counts the candidates already placed in
            ' each room. The ORDER BY strips 'P ' and sorts numerically, so 'P 10' comes after 'P
            ' 9'. A name that does not convert makes the query fail and the Catch shows the error.
            Dim dt As DataTable = Connect.SelectTable(" SELECT CONVERT(BIT,0) AS Chon, dbo.ConvertToTimeSpan(a.Gio_bat_dau_code) Gio_bat_dau_code , dbo.ConvertToTimeSpan(a.Gio_ket_thuc_code) Gio_ket_thuc_code , a.*, b.So_phong, c.ID_phong_thi, 
 CONVERT( bit, IIf(ISNULL(c.ID_phong_thi, 0) > 0, 1, 0)) As isGen,(SELECT COUNT(ID_thi_sinh) FROM BSKT_DotThi_ThiSinh WHERE ID_dot_thi_phong = a.ID_dot_thi_phong) AS So_luong 
 FROM BSKT_DotThi_Phong a LEFT JOIN 
 dmPhongHoc b ON b.ID_phong = a.ID_phong LEFT JOIN 
 BSKT_ToChucThi_PhongThi c ON a.ID_dot_thi_phong = c.ID_dot_thi_phong
 WHERE a.ID_dot_tuyen = " & IDDotTuyen & " AND a.Dot_thi = " & IDDotThi & " And a.ID_mon = '" & IDMon.Replace("'", "''") & "' AND a.[Group] = " & CInt(Group) & "
 ORDER BY CONVERT(INT, REPLACE(a.Ten_phong,'P ',''))")
            ' Replacing the DataSource discards any Chon ticks from the previous load.
            grcDanhSachPhong.DataSource = dt
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "Chia thủ công"
    ''' <summary>
    ''' Opens manual assignment for the focused room, passing its room, campaign, sitting, subject
    ''' and group keys. Nothing happens when no room row is focused.
    ''' </summary>
    Private Sub btnChiaThuCong_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnChiaThuCong.ItemClick
        Try
            If IsNothing(grvDanhSachPhong.GetFocusedDataRow) Then Exit Sub
            Dim r As DataRow = grvDanhSachPhong.GetFocusedDataRow()
            ' CInt on ID_mon needs a numeric value here, unlike the string use in the focus
            ' handler.
            Dim frm As frmESS_ChiaSinhVienThuCong = New frmESS_ChiaSinhVienThuCong(CInt(r("ID_dot_thi_phong")), CInt(r("ID_dot_tuyen")), CInt(r("Dot_thi")), CInt(r("ID_mon")), CInt(r("Group")))
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.ShowDialog()
        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown here, unlike the
            ' message-only boxes in the other handlers.
            MessageBox.Show(ex.ToString())
        End Try
    End Sub
#End Region

End Class
