Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.DataAccess
Partial Public Class frmTS_ToChucThiTheoMonThi_DongTui_ThuCong
    Inherits System.Windows.Forms.Form

#Region "Đóng túi thi"
#Region "Đóng túi thi tự động"

    ''' <summary>
    ''' Deals candidates room by room into bags 1..tong_so_tui, taking up to SoSV_LanChia_TuiThi
    ''' from a room into one bag before moving to the next bag. It then writes each candidate's bag
    ''' and code through objDanhSach. dt_dsthi needs Tui_so, ID_phong_thi, So_bao_danh, ID_thi_TS
    ''' and ID_thi_TS_chi_tiet; dt_phong needs So_thi_sinh. Any exception, including a
    ''' SoSvMotTui_Max of zero in the Mod, is shown by Thongbao and not rethrown. Update calls
    ''' already made are not undone here.
    ''' </summary>
    Public Sub DongTuiThi_Automatic(ByVal dt_phong As DataTable, ByVal dt_dsthi As DataTable, ByVal ID_thi As Integer, ByVal SoSvMotTui_Max As Integer,
                                   ByVal SoSV_LanChia_TuiThi As Integer, ByVal So_phach_tu As Integer, ByVal Tien_to As String)
        Try


            ' Mảng lưu số phòng để phát túi số thứ tự đánh vào cột tui_so
            Dim strTui_so As String = "#"
            Dim ran_tui As New Random()

            Dim tui As Integer = 0
            Dim sTuisoThi, sTongThiSinhTrongTui, so_du, tong_so_tui, stt_dstrong_tui, stt_dstrong_tui_dau, stt_dstrong_tui_cuoi, tui_so_thu, SoPhongThi As Integer
            Dim lst_dstrong_tui As DataTable
            Dim SoSVMot_Tui_temp As Integer
            Dim dong_du_kt As Boolean
            Dim Vong_while, Vong_for As Integer


            If Not dt_phong.Columns.Contains("Tui_so") Then
                dt_phong.Columns.Add("Tui_so", GetType(String))
            End If


            ' Bỏ thời gian với phòng thi
            For k = 0 To dt_phong.Rows.Count - 1
                Dim co_suffle As Boolean = False
                Vong_while = 1
                SoPhongThi = 0
                Vong_for = 0
                ' Gives up after 3 * room count + 1 draws; a row that gets no unused number keeps
                ' whatever Tui_so it had.
                While Vong_for <= (dt_phong.Rows.Count * 3)

                    ' Random.Next excludes its upper bound, so this draws from 1 to the room
                    ' count. strTui_so keeps "#n#" markers of numbers already drawn, so each row
                    ' gets a number not used before. Each row stores the whole string so far, not
                    ' only its own number.
                    SoPhongThi = ran_tui.Next(1, dt_phong.Rows.Count + 1)
                    If strTui_so.IndexOf("#" & SoPhongThi.ToString & "#") < 0 Then
                        strTui_so = strTui_so & SoPhongThi & "#"
                        dt_phong.Rows(k)("Tui_so") = strTui_so
                        co_suffle = True
                        Exit While
                    End If
                    Vong_for += 1
                End While
            Next


            sTongThiSinhTrongTui = dt_dsthi.Rows.Count
            tong_so_tui = 0
            stt_dstrong_tui = 0

            dt_dsthi.DefaultView.Sort = "ID_phong_thi,So_bao_danh"
            For i = 0 To dt_dsthi.DefaultView.Count - 1
                ' Clearing Tui_so to 0 first keeps bag numbers left from a previous run out of the
                ' per-bag counts.
                dt_dsthi.DefaultView(i)("Tui_so") = 0 'Reset data
            Next

            lst_dstrong_tui = dt_dsthi.Clone
            so_du = sTongThiSinhTrongTui Mod SoSvMotTui_Max
            ' Subtracting the remainder first makes the division exact, so converting the Double
            ' result of / to Integer never rounds. For 95 candidates at 30 per bag, so_du is 5 and
            ' 90/30 is 3; one partial bag makes 4 bags, the last holding 5.
            tong_so_tui = (sTongThiSinhTrongTui - so_du) / SoSvMotTui_Max
            If so_du > 0 Then
                tong_so_tui += 1
            End If

            dong_du_kt = True
            ' Chạy theo từng phòng
            '-----------------------------------------
            ' Chạy theo từng phòng thi                 '
            '-----------------------------------------
            For i = 0 To dt_phong.Rows.Count - 1
                'Chạy tổng số thí sinh/ tổng số tui/1 phòng
                For tui = 1 To tong_so_tui
                    'Trong phòng thi sẽ chia cho bao nhiêu tứi thi
                    'Phòng thi 1 ở tui 1
                    'Phòng thi 2 ở tui 2
                    'Phòng thi 3 ở tui 3

                    dt_dsthi.DefaultView.RowFilter = "1=1"
                    ' The DataView re-evaluates this filter as Tui_so values change, so Count
                    ' below tracks how full the bag is while rows are being assigned.
                    dt_dsthi.DefaultView.RowFilter = "Tui_so=" & tui
                    SoSVMot_Tui_temp = SoSvMotTui_Max
                    '------------------------------------------
                    ' Chạy tui dư:
                    ' Nếu còn đầy đủ mới add vào tui
                    '------------------------------------------
                    If tui = tong_so_tui And (so_du > 0) Then
                        ' The last bag's target is only the remainder when the total doesn't
                        ' divide evenly; every other bag targets SoSvMotTui_Max.
                        SoSVMot_Tui_temp = so_du
                    End If
                    ' The view counts rows already marked with this bag; a bag at its target is
                    ' skipped for this room.
                    If dt_dsthi.DefaultView.Count >= SoSVMot_Tui_temp Then
                        Continue For
                    End If
                    ' sTuisoThi starts at 0, the default of an uninitialized Integer local.
                    If sTuisoThi <= dt_phong.Rows(i)("So_thi_sinh") Then

                        ' Nếu sv table phòng hiện tại đang chạy + sĩ số > số thí sinh / phòng mà mình quy định => phải set sĩ số phòng thi
                        tui_so_thu = sTuisoThi
                        ' A full chunk of SoSV_LanChia_TuiThi goes into this bag only while the
                        ' room still has that many left; otherwise the else branch takes the rest
                        ' of the room.
                        If dt_phong.Rows(i)("So_thi_sinh") - sTuisoThi >= SoSV_LanChia_TuiThi Then
                            'Neu so sinh vien trong phong lon hon so sinh vien chia 1 phong
                            stt_dstrong_tui_dau = tui_so_thu + stt_dstrong_tui
                            ' A row index is the offset of the room's first row plus the number
                            ' already placed from that room. The offset is stt_dstrong_tui, the
                            ' sum of the sizes of rooms already finished, and the placed count is
                            ' sTuisoThi. This relies on dt_dsthi.Rows holding each room's
                            ' candidates contiguously in dt_phong order, with So_thi_sinh matching
                            ' the row counts. For rooms of 40 and 35 with a chunk of 10, room 2's
                            ' second chunk is rows 50..59.
                            stt_dstrong_tui_cuoi = tui_so_thu + stt_dstrong_tui + SoSV_LanChia_TuiThi - 1

                            For j = stt_dstrong_tui_dau To stt_dstrong_tui_cuoi
                                dt_dsthi.Rows(j)("Tui_so") = tui
                                Dim dr As DataRow = lst_dstrong_tui.NewRow
                                ' Tui_so is set on the source row before copying, so the copy
                                ' carries the bag number. ItemArray copies values, so later edits
                                ' to dt_dsthi don't reach lst_dstrong_tui.
                                dr.ItemArray = dt_dsthi.Rows(j).ItemArray
                                lst_dstrong_tui.Rows.Add(dr)
                                lst_dstrong_tui.AcceptChanges()

                                sTuisoThi = sTuisoThi + 1
                                ' Stops once the bag reaches its target; the count already
                                ' includes the row just assigned.
                                If dt_dsthi.DefaultView.Count = SoSVMot_Tui_temp Then
                                    Exit For
                                End If

                            Next


                        Else
                            'Nếu số sinh viên trong phòng còn ít hơn số SV chia vào tui thì cộng dồn vào tui
                            stt_dstrong_tui_dau = tui_so_thu + stt_dstrong_tui
                            stt_dstrong_tui_cuoi = dt_phong.Rows(i)("So_thi_sinh") + stt_dstrong_tui - 1
                            For j = stt_dstrong_tui_dau To stt_dstrong_tui_cuoi
                                If j < dt_dsthi.Rows.Count Then
                                    dt_dsthi.Rows(j)("Tui_so") = tui
                                    Dim dr As DataRow = lst_dstrong_tui.NewRow
                                    dr.ItemArray = dt_dsthi.Rows(j).ItemArray
                                    lst_dstrong_tui.Rows.Add(dr)
                                    lst_dstrong_tui.AcceptChanges()

                                    sTuisoThi = sTuisoThi + 1
                                End If
                            Next
                            'Nếu hết nhay sang phòng tiếp theo để tiếp tục chia
                            If sTuisoThi = dt_phong.Rows(i)("So_thi_sinh") Then

                                ' The room is finished: its size is added to the row offset and
                                ' the placed count resets. Leaving the bag loop then moves on to
                                ' the next room.
                                stt_dstrong_tui = stt_dstrong_tui + sTuisoThi
                                sTuisoThi = 0
                                Exit For
                            End If
                        End If

                        'Nếu sĩ số phòng lên tới số thí sinh của max / 1 tui thì tính xem bằng 1,2 3,4,5
                        If sTuisoThi <= dt_phong.Rows(i)("So_thi_sinh") Then
                            If tui = tong_so_tui Then
                                ' Setting tui to 0 makes Next restart at bag 1, so a room with
                                ' candidates left keeps dealing chunks round-robin over all bags.
                                tui = 0
                            End If
                        Else
                            'Nếu slect đủ số dòng thi thì thoát khỏi vòng for ( tui)
                            Exit For
                        End If
                    End If


                Next
            Next

            dt_dsthi.DefaultView.RowFilter = "1=1"
            ' Leaves dt_dsthi's view sorted by bag for the caller; Tui_so holds each candidate's
            ' bag, with 0 for a candidate not placed.
            dt_dsthi.DefaultView.Sort = "Tui_so,So_bao_danh"
            lst_dstrong_tui.DefaultView.Sort = "Tui_so,So_bao_danh"

            'Tinh so phach thi
            Dim SoKitu_Tui As Integer = lst_dstrong_tui.DefaultView.Count.ToString.Length
            Dim SoKitu_SoPhachTu As Integer = IIf(So_phach_tu > lst_dstrong_tui.DefaultView.Count, So_phach_tu + lst_dstrong_tui.DefaultView.Count - 1, So_phach_tu).ToString.Length
            'Set so ky tu
            If SoKitu_SoPhachTu > SoKitu_Tui Then
                SoKitu_Tui = SoKitu_SoPhachTu
            End If

            Dim m As Integer = 0
            For j = 0 To lst_dstrong_tui.DefaultView.Count - 1
                Dim So_phach_thi As String = ""
                ' Adding 100000 makes the number six digits, and Substring(6 - SoKitu_Tui) keeps
                ' its last SoKitu_Tui digits as zero padding. With So_phach_tu 1, m 0 and width 3,
                ' 100001 becomes "001", so prefix "A" gives "A001". The width fits the highest
                ' code, and a width above 6 makes Substring throw.
                So_phach_thi = Tien_to & (100000 + (m + So_phach_tu)).ToString.Substring(6 - SoKitu_Tui)
                ' Rows are taken in the view's Tui_so, So_bao_danh order, so codes ascend through
                ' bag 1 first.
                objDanhSach.Update_TS_ToChucThi_GanPhong_SoPhach(lst_dstrong_tui.DefaultView(j)("ID_thi_TS"), lst_dstrong_tui.DefaultView(j)("ID_thi_TS_chi_tiet"), lst_dstrong_tui.DefaultView(j)("Tui_so"), So_phach_thi)
                ' When the code reaches the row count it wraps: m and So_phach_tu become 0, and
                ' the increment below makes the next code 1. With So_phach_tu 5 and 10 rows the
                ' codes are 5..10, then 1..4, so every number from 1 to the count is used once.
                If (m + So_phach_tu) = lst_dstrong_tui.DefaultView.Count Then
                    m = 0
                    So_phach_tu = 0
                End If
                m = m + 1
            Next

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Deals the same way as DongTuiThi_Automatic, but candidates within each room are ordered by
    ''' two random keys. Rows the dealing leaves at Tui_so 0 are then placed first-fit.
    ''' SoPhach_Rondom and SBD_Rondom are added to dt_dsthi, so a table that already has them makes
    ''' Columns.Add throw before anything is written.
    ''' </summary>
    Public Sub DongTuiThi_Automatic_RonDom(ByVal dt_phong As DataTable, ByVal dt_dsthi As DataTable, ByVal ID_thi As Integer, ByVal SoSvMotTui_Max As Integer,
                                   ByVal SoSV_LanChia_TuiThi As Integer, ByVal So_phach_tu As Integer, ByVal Tien_to As String)
        Try


            ' Mảng lưu số phòng để phát túi số thứ tự đánh vào cột tui_so
            Dim so_sv_old As Integer = SoSvMotTui_Max
            Dim strTui_so As String = "#"
            Dim ran_tui As New Random()

            Dim tui As Integer = 0
            Dim sTuisoThi, sTongThiSinhTrongTui, so_du, tong_so_tui, stt_dstrong_tui, stt_dstrong_tui_dau, stt_dstrong_tui_cuoi, tui_so_thu, SoPhongThi As Integer
            Dim lst_dsthi, lst_dstrong_tui As DataTable
            Dim SoSVMot_Tui_temp As Integer
            Dim dong_du_kt As Boolean
            Dim Vong_while, Vong_for As Integer


            If Not dt_phong.Columns.Contains("Tui_so") Then
                dt_phong.Columns.Add("Tui_so", GetType(String))
            End If


            ' Bỏ thời gian với phòng thi
            For k = 0 To dt_phong.Rows.Count - 1
                Dim co_suffle As Boolean = False
                Vong_while = 1
                SoPhongThi = 0
                Vong_for = 0
                While Vong_for <= (dt_phong.Rows.Count * 3)

                    SoPhongThi = ran_tui.Next(1, dt_phong.Rows.Count + 1)
                    If strTui_so.IndexOf("#" & SoPhongThi.ToString & "#") < 0 Then
                        strTui_so = strTui_so & SoPhongThi & "#"
                        dt_phong.Rows(k)("Tui_so") = strTui_so
                        co_suffle = True
                        Exit While
                    End If
                    Vong_for += 1
                End While
            Next


            sTongThiSinhTrongTui = dt_dsthi.Rows.Count
            tong_so_tui = 0
            stt_dstrong_tui = 0

            Dim i As Integer
            Dim ran As New Random()
            dt_dsthi.Columns.Add("SoPhach_Rondom", GetType(String))
            dt_dsthi.Columns.Add("SBD_Rondom", GetType(String))


            Dim RD_1 As Integer = 0
            Dim RD_2 As Integer = 0

            For i = 0 To dt_dsthi.DefaultView.Count - 1

                ' Keys run from 1 to room count + 999 and are stored as String, so sorting orders
                ' them as text ("10" before "9"). Rows with equal first keys are ordered by the
                ' second.
                RD_1 = ran_tui.Next(1, dt_phong.Rows.Count + 1000)
                RD_2 = ran_tui.Next(1, dt_phong.Rows.Count + 1000)
                dt_dsthi.DefaultView(i)("SoPhach_Rondom") = RD_1
                dt_dsthi.DefaultView(i)("SBD_Rondom") = RD_2
                dt_dsthi.DefaultView(i)("Tui_so") = 0 'Reset data
            Next

            dt_dsthi.DefaultView.Sort = "ID_phong_thi,SBD_Rondom,SoPhach_Rondom"

            ' ToTable copies the rows in sorted order, so dt.Rows(j) follows room, then random
            ' key. Bag numbers set below live only in dt and lst_dstrong_tui, not in dt_dsthi.
            Dim dt = dt_dsthi.DefaultView.ToTable
            lst_dsthi = dt.Clone
            lst_dstrong_tui = dt.Clone
            Dim b As DataRow
            Dim j1 As Integer


            so_du = sTongThiSinhTrongTui Mod SoSvMotTui_Max
            tong_so_tui = (sTongThiSinhTrongTui - so_du) / SoSvMotTui_Max
            If so_du > 0 Then
                tong_so_tui += 1
            End If

            dong_du_kt = True
            ' Chạy theo từng phòng
            '-----------------------------------------
            ' Chạy theo từng phòng thi                 '
            '-----------------------------------------
            For i = 0 To dt_phong.Rows.Count - 1
                'Chạy tổng số thí sinh/ tổng số tui/1 phòng
                For tui = 1 To tong_so_tui
                    'Trong phòng thi sẽ chia cho bao nhiêu tứi thi
                    'Phòng thi 1 ở tui 1
                    'Phòng thi 2 ở tui 2
                    'Phòng thi 3 ở tui 3

                    dt.DefaultView.RowFilter = "1=1"
                    dt.DefaultView.RowFilter = "Tui_so=" & tui
                    SoSVMot_Tui_temp = SoSvMotTui_Max
                    '------------------------------------------
                    ' Chạy tui dư:
                    ' Nếu còn đầy đủ mới add vào tui
                    '------------------------------------------
                    If tui = tong_so_tui And (so_du > 0) Then
                        SoSVMot_Tui_temp = so_du
                    End If
                    If dt.DefaultView.Count > SoSVMot_Tui_temp Then
                        Continue For
                    End If
                    If sTuisoThi <= dt_phong.Rows(i)("So_thi_sinh") Then

                        ' Nếu sv table phòng hiện tại đang chạy + sĩ số > số thí sinh / phòng mà mình quy định => phải set sĩ số phòng thi
                        tui_so_thu = sTuisoThi
                        If dt_phong.Rows(i)("So_thi_sinh") - sTuisoThi >= SoSV_LanChia_TuiThi Then
                            'Neu so sinh vien trong phong lon hon so sinh vien chia 1 phong
                            stt_dstrong_tui_dau = tui_so_thu + stt_dstrong_tui
                            stt_dstrong_tui_cuoi = tui_so_thu + stt_dstrong_tui + SoSV_LanChia_TuiThi - 1

                            For j = stt_dstrong_tui_dau To stt_dstrong_tui_cuoi

                                ' Checking before assigning means a full bag receives no further
                                ' row from this chunk.
                                If dt.DefaultView.Count = SoSVMot_Tui_temp Then
                                    Exit For
                                End If
                                dt.Rows(j)("Tui_so") = tui
                                b = lst_dstrong_tui.NewRow
                                b.ItemArray = dt.Rows(j).ItemArray
                                lst_dstrong_tui.Rows.Add(b)
                                lst_dstrong_tui.AcceptChanges()

                                sTuisoThi = sTuisoThi + 1

                            Next


                        Else
                            'Nếu số sinh viên trong phòng còn ít hơn số SV chia vào tui thì cộng dồn vào tui
                            stt_dstrong_tui_dau = tui_so_thu + stt_dstrong_tui
                            stt_dstrong_tui_cuoi = dt_phong.Rows(i)("So_thi_sinh") + stt_dstrong_tui - 1
                            For j = stt_dstrong_tui_dau To stt_dstrong_tui_cuoi
                                If j < dt.Rows.Count Then

                                    If dt.DefaultView.Count = SoSVMot_Tui_temp Then
                                        Exit For
                                    End If
                                    dt.Rows(j)("Tui_so") = tui

                                    b = lst_dstrong_tui.NewRow
                                    b.ItemArray = dt.Rows(j).ItemArray
                                    lst_dstrong_tui.Rows.Add(b)
                                    lst_dstrong_tui.AcceptChanges()

                                    sTuisoThi = sTuisoThi + 1
                                End If
                            Next
                            'Nếu hết nhay sang phòng tiếp theo để tiếp tục chia
                            If sTuisoThi = dt_phong.Rows(i)("So_thi_sinh") Then

                                stt_dstrong_tui = stt_dstrong_tui + sTuisoThi
                                sTuisoThi = 0
                                Exit For
                            End If
                        End If

                        'Nếu sĩ số phòng lên tới số thí sinh của max / 1 tui thì tính xem bằng 1,2 3,4,5
                        If sTuisoThi <= dt_phong.Rows(i)("So_thi_sinh") Then
                            If tui = tong_so_tui Then
                                tui = tong_so_tui
                            End If
                        Else
                            'Nếu slect đủ số dòng thi thì thoát khỏi vòng for ( tui)
                            Exit For
                        End If
                    End If


                Next

            Next
            'Kiem tra cac dong thieu 
            dt.DefaultView.RowFilter = "1=1"
            dt.DefaultView.RowFilter = "Tui_so=0"
            dt.DefaultView.Sort = "SBD_Rondom,SoPhach_Rondom"
            Dim du_lieu_thieu As DataTable = dt.DefaultView.ToTable
            Dim dr_temp As DataRow

            For i = 0 To du_lieu_thieu.Rows.Count - 1
                For j1 = 1 To tong_so_tui

                    'Check tui nao con trong thi add
                    lst_dstrong_tui.DefaultView.RowFilter = "Tui_so=" & j1
                    ' First-fit uses the full SoSvMotTui_Max, so the last bag can take more than
                    ' so_du here. A row for which every bag is full gets no bag, is not added, and
                    ' receives no code.
                    If lst_dstrong_tui.DefaultView.Count < SoSvMotTui_Max Then
                        du_lieu_thieu.Rows(i)("Tui_so") = j1
                        dr_temp = lst_dstrong_tui.NewRow
                        dr_temp.ItemArray = du_lieu_thieu.Rows(i).ItemArray
                        lst_dstrong_tui.Rows.Add(dr_temp)
                        lst_dstrong_tui.AcceptChanges()
                        ' The filter is reset only when a row was placed; the reset before sorting
                        ' below covers the other case.
                        lst_dstrong_tui.DefaultView.RowFilter = "1=1"
                        Exit For
                    End If

                Next
            Next
            dt.DefaultView.RowFilter = "1=1"
            dt.DefaultView.Sort = "Tui_so"


            lst_dstrong_tui.DefaultView.RowFilter = "1=1"
            ' Within a bag, codes follow the random keys, not So_bao_danh.
            lst_dstrong_tui.DefaultView.Sort = "Tui_so,SoPhach_Rondom,SBD_Rondom"

            'Tinh so phach thi
            Dim SoKitu_Tui As Integer = lst_dstrong_tui.DefaultView.Count.ToString.Length
            Dim SoKitu_SoPhachTu As Integer = IIf(So_phach_tu > lst_dstrong_tui.DefaultView.Count, So_phach_tu + lst_dstrong_tui.DefaultView.Count - 1, So_phach_tu).ToString.Length
            'Set so ky tu
            If SoKitu_SoPhachTu > SoKitu_Tui Then
                SoKitu_Tui = SoKitu_SoPhachTu
            End If

            Dim m As Integer = 0
            For j = 0 To lst_dstrong_tui.DefaultView.Count - 1
                Dim So_phach_thi As String = ""
                So_phach_thi = Tien_to & (100000 + (m + So_phach_tu)).ToString.Substring(6 - SoKitu_Tui)
                objDanhSach.Update_TS_ToChucThi_GanPhong_SoPhach(lst_dstrong_tui.DefaultView(j)("ID_thi_TS"), lst_dstrong_tui.DefaultView(j)("ID_thi_TS_chi_tiet"), lst_dstrong_tui.DefaultView(j)("Tui_so"), So_phach_thi)
                If (m + So_phach_tu) = lst_dstrong_tui.DefaultView.Count Then
                    m = 0
                    So_phach_tu = 0
                End If
                m = m + 1
            Next

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Works like DongTuiThi_Automatic_RonDom, but bags are numbered from Tu_tui, rooms are visited
    ''' in a random order, and codes do not wrap. STT_Phong and Tui_so are added to dt_phong when
    ''' missing.
    ''' </summary>
    Public Sub DongTuiThi_Automatic_ZENRITIX(ByVal dt_phong As DataTable, ByVal dt_dsthi As DataTable, ByVal ID_thi As Integer, ByVal SoSvMotTui_Max As Integer,
                                  ByVal SoSV_LanChia_TuiThi As Integer, ByVal So_phach_tu As Integer, ByVal Tien_to As String, ByVal Tu_tui As Integer)
        Try

            ' Mảng lưu số phòng để phát túi số thứ tự đánh vào cột tui_so
            Dim so_sv_old As Integer = SoSvMotTui_Max
            Dim strTui_so As String = "#"
            Dim ran_tui As New Random()

            Dim tui As Integer = 0
            Dim sTuisoThi, sTongThiSinhTrongTui, so_du, tong_so_tui, stt_dstrong_tui, stt_dstrong_tui_dau, stt_dstrong_tui_cuoi, tui_so_thu, SoPhongThi As Integer
            Dim lst_dsthi, lst_dstrong_tui As DataTable
            Dim SoSVMot_Tui_temp As Integer
            Dim dong_du_kt As Boolean
            Dim Vong_while, Vong_for As Integer


            If Not dt_phong.Columns.Contains("Tui_so") Then
                dt_phong.Columns.Add("Tui_so", GetType(String))
            End If
            If Not dt_phong.Columns.Contains("STT_Phong") Then
                dt_phong.Columns.Add("STT_Phong", GetType(String))
            End If


            ' Bỏ thời gian với phòng thi
            For k = 0 To dt_phong.Rows.Count - 1
                Dim co_suffle As Boolean = False
                Vong_while = 1
                SoPhongThi = 0
                Vong_for = 0
                While Vong_for <= (dt_phong.Rows.Count * 10)

                    ' Draws from Tu_tui to Tu_tui + room count - 1, with up to 10 * room count + 1
                    ' tries per row.
                    SoPhongThi = ran_tui.Next(Tu_tui, Tu_tui + dt_phong.Rows.Count)
                    If strTui_so.IndexOf("#" & SoPhongThi.ToString & "#") < 0 Then
                        strTui_so = strTui_so & SoPhongThi & "#"
                        dt_phong.Rows(k)("Tui_so") = strTui_so
                        ' Padding to two digits keeps the text sort on STT_Phong numeric only
                        ' while the numbers stay below 100.
                        dt_phong.Rows(k)("STT_Phong") = IIf(SoPhongThi >= 10, SoPhongThi.ToString, "0" & SoPhongThi)
                        co_suffle = True
                        Exit While
                    End If
                    Vong_for += 1
                End While
            Next
            dt_phong.DefaultView.Sort = "STT_Phong"

            ' dt_new holds the rooms in their random order; dt_phong's own rows keep their order.
            Dim dt_new As DataTable = dt_phong.DefaultView.ToTable

            sTongThiSinhTrongTui = dt_dsthi.Rows.Count
            tong_so_tui = 0
            stt_dstrong_tui = 0


            Dim i, j As Integer
            Dim ran As New Random()
            dt_dsthi.Columns.Add("SoPhach_Rondom", GetType(String))
            dt_dsthi.Columns.Add("SBD_Rondom", GetType(String))


            Dim RD_1 As Integer = 0
            Dim RD_2 As Integer = 0

            For i = 0 To dt_dsthi.DefaultView.Count - 1

                RD_1 = ran_tui.Next(1, dt_phong.Rows.Count + 100)
                RD_2 = ran_tui.Next(1, dt_phong.Rows.Count + 100)
                dt_dsthi.DefaultView(i)("SoPhach_Rondom") = RD_1
                dt_dsthi.DefaultView(i)("SBD_Rondom") = RD_2
                dt_dsthi.DefaultView(i)("Tui_so") = 0 'Reset data
            Next

            ' Sorted by the random keys only, so the rows of lst_dsthi_New are no longer grouped
            ' by room. The room index ranges below take consecutive slices of this shuffled list.
            dt_dsthi.DefaultView.Sort = "SoPhach_Rondom,SBD_Rondom"
            Dim lst_dsthi_New = dt_dsthi.DefaultView.ToTable
            lst_dsthi = lst_dsthi_New.Clone
            lst_dstrong_tui = lst_dsthi_New.Clone

            so_du = sTongThiSinhTrongTui Mod SoSvMotTui_Max
            tong_so_tui = (sTongThiSinhTrongTui - so_du) / SoSvMotTui_Max
            If so_du > 0 Then
                tong_so_tui += 1
            End If

            dong_du_kt = True
            ' Chạy theo từng phòng
            '-----------------------------------------
            ' Chạy theo từng phòng thi                 '
            '-----------------------------------------
            For i = 0 To dt_new.Rows.Count - 1
                'Chạy tổng số thí sinh/ tổng số tui/1 phòng
                For tui = Tu_tui To tong_so_tui + Tu_tui - 1
                    'Trong phòng thi sẽ chia cho bao nhiêu tứi thi
                    'Phòng thi 1 ở tui 1
                    'Phòng thi 2 ở tui 2
                    'Phòng thi 3 ở tui 3

                    lst_dsthi_New.DefaultView.RowFilter = "1=1"
                    lst_dsthi_New.DefaultView.RowFilter = "Tui_so=" & tui
                    SoSVMot_Tui_temp = SoSvMotTui_Max
                    '------------------------------------------
                    ' Chạy tui dư:
                    ' Nếu còn đầy đủ mới add vào tui
                    '------------------------------------------
                    If tui = tong_so_tui + Tu_tui - 1 And (so_du > 0) Then
                        SoSVMot_Tui_temp = so_du
                    End If
                    If lst_dsthi_New.DefaultView.Count > SoSVMot_Tui_temp Then
                        Continue For
                    End If
                    If sTuisoThi <= dt_new.Rows(i)("So_thi_sinh") Then

                        ' Nếu sv table phòng hiện tại đang chạy + sĩ số > số thí sinh / phòng mà mình quy định => phải set sĩ số phòng thi
                        tui_so_thu = sTuisoThi
                        If dt_new.Rows(i)("So_thi_sinh") - sTuisoThi >= SoSV_LanChia_TuiThi Then
                            'Neu so sinh vien trong phong lon hon so sinh vien chia 1 phong
                            stt_dstrong_tui_dau = tui_so_thu + stt_dstrong_tui
                            stt_dstrong_tui_cuoi = tui_so_thu + stt_dstrong_tui + SoSV_LanChia_TuiThi - 1

                            For j = stt_dstrong_tui_dau To stt_dstrong_tui_cuoi
                                If lst_dsthi_New.DefaultView.Count = SoSVMot_Tui_temp Then
                                    Exit For
                                End If
                                lst_dsthi_New.Rows(j)("Tui_so") = tui
                                Dim dr As DataRow = lst_dstrong_tui.NewRow
                                dr.ItemArray = lst_dsthi_New.Rows(j).ItemArray
                                lst_dstrong_tui.Rows.Add(dr)
                                lst_dstrong_tui.AcceptChanges()

                                sTuisoThi = sTuisoThi + 1


                            Next


                        Else
                            'Nếu số sinh viên trong phòng còn ít hơn số SV chia vào tui thì cộng dồn vào tui
                            stt_dstrong_tui_dau = tui_so_thu + stt_dstrong_tui
                            stt_dstrong_tui_cuoi = dt_new.Rows(i)("So_thi_sinh") + stt_dstrong_tui - 1
                            For j = stt_dstrong_tui_dau To stt_dstrong_tui_cuoi
                                If j < lst_dsthi_New.Rows.Count Then
                                    If lst_dsthi_New.DefaultView.Count = SoSVMot_Tui_temp Then
                                        Exit For
                                    End If
                                    lst_dsthi_New.Rows(j)("Tui_so") = tui
                                    Dim dr As DataRow = lst_dstrong_tui.NewRow
                                    dr.ItemArray = lst_dsthi_New.Rows(j).ItemArray
                                    lst_dstrong_tui.Rows.Add(dr)
                                    lst_dstrong_tui.AcceptChanges()

                                    sTuisoThi = sTuisoThi + 1

                                End If
                            Next
                            'Nếu hết nhay sang phòng tiếp theo để tiếp tục chia
                            If sTuisoThi = dt_new.Rows(i)("So_thi_sinh") Then

                                stt_dstrong_tui = stt_dstrong_tui + sTuisoThi
                                sTuisoThi = 0
                            End If
                        End If

                        'Nếu sĩ số phòng lên tới số thí sinh của max / 1 tui thì tính xem bằng 1,2 3,4,5
                        If sTuisoThi <= dt_new.Rows(i)("So_thi_sinh") Then
                            If tui = tong_so_tui Then
                                tui = tong_so_tui
                            End If
                        End If
                    End If


                Next
            Next
            'Kiem tra cac dong thieu 
            lst_dsthi_New.DefaultView.RowFilter = "1=1"
            lst_dsthi_New.DefaultView.RowFilter = "Tui_so=0"
            lst_dsthi_New.DefaultView.Sort = "SoPhach_Rondom,SBD_Rondom"
            Dim du_lieu_thieu As DataTable = lst_dsthi_New.DefaultView.ToTable
            Dim dr_temp As DataRow

            For i = 0 To du_lieu_thieu.Rows.Count - 1
                For j1 = Tu_tui To tong_so_tui + Tu_tui - 1

                    'Check tui nao con trong thi add
                    lst_dstrong_tui.DefaultView.RowFilter = "Tui_so=" & j1
                    If lst_dstrong_tui.DefaultView.Count < SoSvMotTui_Max Then
                        du_lieu_thieu.Rows(i)("Tui_so") = j1
                        dr_temp = lst_dstrong_tui.NewRow
                        dr_temp.ItemArray = du_lieu_thieu.Rows(i).ItemArray
                        lst_dstrong_tui.Rows.Add(dr_temp)
                        lst_dstrong_tui.AcceptChanges()
                        lst_dstrong_tui.DefaultView.RowFilter = "1=1"
                        Exit For
                    End If

                Next
            Next
            lst_dsthi_New.DefaultView.RowFilter = "1=1"
            lst_dsthi_New.DefaultView.Sort = "Tui_so"


            lst_dstrong_tui.DefaultView.RowFilter = "1=1"
            lst_dstrong_tui.DefaultView.Sort = "Tui_so,SoPhach_Rondom,SBD_Rondom"

            'Tinh so phach thi
            Dim SoKitu_Tui As Integer = 3
            Dim SoKitu_SoPhachTu As Integer = (So_phach_tu + lst_dstrong_tui.DefaultView.Count - 1).ToString.Length
            'Set so ky tu
            If SoKitu_SoPhachTu > SoKitu_Tui Then
                SoKitu_Tui = SoKitu_SoPhachTu
            End If

            Dim m As Integer = 0
            For i = 0 To lst_dstrong_tui.DefaultView.Count - 1
                Dim So_phach_thi As String = ""
                So_phach_thi = Tien_to & (100000 + (m + So_phach_tu)).ToString.Substring(6 - SoKitu_Tui)
                objDanhSach.Update_TS_ToChucThi_GanPhong_SoPhach(lst_dstrong_tui.DefaultView(i)("ID_thi_TS"), lst_dstrong_tui.DefaultView(i)("ID_thi_TS_chi_tiet"), lst_dstrong_tui.DefaultView(i)("Tui_so"), So_phach_thi)


                m = m + 1
            Next

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Places candidates in So_bao_danh order into bags numbered from Tu_tui, with no rooms or
    ''' shuffling. Each goes to the first bag with fewer than SoSvMotTui_Max rows, so bags fill one
    ''' after another. For 65 candidates at 30 per bag from bag 1, bags 1 and 2 get 30 and bag 3
    ''' gets 5.
    ''' </summary>
    Public Sub DongTuiThi_Automatic_ALTELOR(ByVal dt_phong As DataTable, ByVal dt_dsthi As DataTable, ByVal ID_thi As Integer, ByVal SoSvMotTui_Max As Integer,
                                 ByVal So_phach_tu As Integer, ByVal Tien_to As String, ByVal Tu_tui As Integer)
        Try

            ' Mảng lưu số phòng để phát túi số thứ tự đánh vào cột tui_so
            Dim so_sv_old As Integer = SoSvMotTui_Max
            Dim sTongThiSinhTrongTui, So_Du, So_box_Chia As Integer
            Dim Vong_for As Integer

            ' Bỏ thời gian với phòng thi
            sTongThiSinhTrongTui = dt_dsthi.Rows.Count
            Vong_for = 0

            Dim i As Integer

            dt_dsthi.DefaultView.Sort = "So_bao_danh"

            Dim lst_dsthi = dt_dsthi.DefaultView.ToTable
            Dim lst_dsthi_temp = lst_dsthi.Clone

            Dim lst_dstrong_tui = lst_dsthi.Clone


            Dim SoSVMot_Tui_temp As Integer = SoSvMotTui_Max

            So_Du = sTongThiSinhTrongTui Mod SoSvMotTui_Max
            So_box_Chia = (sTongThiSinhTrongTui - So_Du) / SoSvMotTui_Max
            If So_Du > 0 Then
                So_box_Chia += 1
            End If

            ' Only rows whose Tui_so is already 0 are placed. This method does not reset Tui_so,
            ' so any other row gets no bag and no code.
            lst_dsthi.DefaultView.RowFilter = "Tui_so=0"
            lst_dsthi.DefaultView.Sort = "So_bao_danh"
            Dim dt_dstrong_tui As DataTable = lst_dsthi.DefaultView.ToTable


            For i = 0 To dt_dstrong_tui.Rows.Count - 1
                For j = Tu_tui To So_box_Chia + Tu_tui - 1

                    'Check box nao con trong thi add
                    lst_dstrong_tui.DefaultView.RowFilter = "Tui_so=" & j
                    If lst_dstrong_tui.DefaultView.Count < SoSvMotTui_Max Then
                        dt_dstrong_tui.Rows(i)("Tui_so") = j
                        Dim dr As DataRow = lst_dstrong_tui.NewRow
                        dr.ItemArray = dt_dstrong_tui.Rows(i).ItemArray
                        lst_dstrong_tui.Rows.Add(dr)
                        lst_dstrong_tui.AcceptChanges()
                        lst_dstrong_tui.DefaultView.RowFilter = "1=1"
                        Exit For
                    End If

                Next
            Next

            lst_dsthi.DefaultView.RowFilter = "1=1"
            lst_dsthi.DefaultView.Sort = "Tui_so"


            lst_dstrong_tui.DefaultView.RowFilter = "1=1"
            lst_dstrong_tui.DefaultView.Sort = "Tui_so,So_bao_danh"

            'Tinh so phach thi
            Dim SoKitu_Tui As Integer = 3
            Dim SoKitu_SoPhachTu As Integer = (So_phach_tu + lst_dstrong_tui.DefaultView.Count - 1).ToString.Length
            'Set so ky tu
            If SoKitu_SoPhachTu > SoKitu_Tui Then
                SoKitu_Tui = SoKitu_SoPhachTu
            End If

            Dim m As Integer = 0
            For i = 0 To lst_dstrong_tui.DefaultView.Count - 1
                Dim So_phach_thi As String = ""
                So_phach_thi = Tien_to & (100000 + (m + So_phach_tu)).ToString.Substring(6 - SoKitu_Tui)
                objDanhSach.Update_TS_ToChucThi_GanPhong_SoPhach(lst_dstrong_tui.DefaultView(i)("ID_thi_TS"), lst_dstrong_tui.DefaultView(i)("ID_thi_TS_chi_tiet"), lst_dstrong_tui.DefaultView(i)("Tui_so"), So_phach_thi)
                m = m + 1
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

#End Region

#End Region
End Class
