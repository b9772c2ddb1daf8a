''' <summary>
''' Prints a sheet that spreads the rows of one DataView across ten identical subreports, so that
''' source row r lands in subreport (r mod 10) + 1 at position r \ 10. The constructor fills the
''' heading labels and keeps the view in dvSub, which the BeforePrint handlers then read at print
''' time. Each handler builds a fresh two-column table (So_bao_danh, Ho_ten) holding every tenth
''' source row from its own starting offset, assigns that table's view to its subreport and calls
''' Binding on it. The ten handlers differ only in that offset, 0 through 9, so a change to the
''' columns or the stride of ten must be made in all ten to keep the rows lined up.
''' </summary>
Public Class rptPhieuAnhDuThi_TORSATRA
    ''' <summary>
    ''' Source rows for all ten subreports, taken in the view's current order; it must be non-null
    ''' before printing because every handler reads its Count.
    ''' </summary>
    Dim dvSub As DataView
    ''' <summary>
    ''' The first two heading texts go to the Tieu_de1 and Tieu_de2 labels and are empty when
    ''' omitted; InitializeComponent must run first so those labels exist before their Text is set.
    ''' </summary>
    Public Sub New(dv As DataView, Optional Tieu_de11 As String = "", Optional Tieu_de22 As String = "", Optional Tieu_de33 As String = "")
        InitializeComponent()
        Tieu_de1.Text = Tieu_de11
        Tieu_de2.Text = Tieu_de22
        ' These two headings come from the globals gTieu_de_ten_bo and gTieu_de_ten_truong as they
        ' stand at construction, so later changes to the globals do not reach a report already
        ' built.
        Tieu_de_ten_bo.Text = gTieu_de_ten_bo
        Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        ' Only the reference is kept, so sorting or filtering the view after construction changes
        ' what the subreports print.
        dvSub = dv
    End Sub

    ''' <summary>
    ''' Offset 0: takes rows 0, 10, 20 and so on; with 23 source rows it receives rows 0, 10 and 20.
    ''' </summary>
    Private Sub XrSubreport1_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' CType throws InvalidCastException if this subreport's ReportSource is not an
        ' rptPhieuAnhDuThi_TORSATRA_Sub.
        Dim subRep = CType(XrSubreport1.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        ' The table is rebuilt on every print pass, so rows from an earlier pass are never carried
        ' over.
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        ' soDongToiDa bounds the loop passes: count / 10 rounded, plus one unless the count is a
        ' multiple of ten; 23 rows give Round(2.30000001) = 2, then 3, while 20 rows give exactly
        ' 2.
        If (soDongNguon Mod 10 = 0) Then
            ' The tiny addend lifts exact halves above the midpoint, so Math.Round, which rounds
            ' halves to even by default, rounds them up; 25 rows give Round(2.50000001) = 3, then
            ' 4 in the Else branch, one pass more than there are blocks of ten.
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        ' An empty view skips the loop, and the subreport is still bound to an empty table.
        If dvSub.Count > 0 Then
            For i As Integer = 0 To soDongToiDa - 1
                ' This check drops passes past the end, such as the fourth pass for 25 rows, where
                ' index 30 does not exist.
                If (i * 10 < dvSub.Count) Then
                    Dim dr As DataRow = TableNew.NewRow()
                    ' ToString turns each value into text for the String columns of the new table;
                    ' a DBNull value becomes an empty string.
                    dr("So_bao_danh") = dvSub(i * 10)("So_bao_danh").ToString
                    dr("Ho_ten") = dvSub(i * 10)("Ho_ten").ToString
                    TableNew.Rows.Add(dr)
                End If
            Next
        End If
        ' Each handler assigns its own table, so the ten subreports never share rows and each
        ' source row appears in exactly one of them.
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub

    ''' <summary>
    ''' Offset 1: takes rows 1, 11, 21 and so on; with 23 rows it gets rows 1, 11 and 21.
    ''' </summary>
    Private Sub XrSubreport2_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport2.BeforePrint
        Dim subRep = CType(XrSubreport2.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        If (soDongNguon Mod 10 = 0) Then
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To soDongToiDa - 1
                    ' The offset is added before the bounds test, so a view with a single row
                    ' gives this subreport nothing.
                    If (i * 10 + 1 < dvSub.Count) Then
                        Dim dr As DataRow = TableNew.NewRow()
                        dr("So_bao_danh") = dvSub(i * 10 + 1)("So_bao_danh").ToString
                        dr("Ho_ten") = dvSub(i * 10 + 1)("Ho_ten").ToString
                        TableNew.Rows.Add(dr)
                    End If
                Next
            End If
        End If
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub

    ''' <summary>
    ''' Offset 2: with 12 rows, Round(1.20000001) + 1 gives two passes, testing indexes 2 and 12, so
    ''' only row 2 is printed here.
    ''' </summary>
    Private Sub XrSubreport3_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport3.BeforePrint
        Dim subRep = CType(XrSubreport3.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        If (soDongNguon Mod 10 = 0) Then
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To soDongToiDa - 1
                    If (i * 10 + 2 < dvSub.Count) Then
                        Dim dr As DataRow = TableNew.NewRow()
                        dr("So_bao_danh") = dvSub(i * 10 + 2)("So_bao_danh").ToString
                        dr("Ho_ten") = dvSub(i * 10 + 2)("Ho_ten").ToString
                        TableNew.Rows.Add(dr)
                    End If
                Next
            End If
        End If
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub

    ''' <summary>
    ''' Offset 3: with 23 rows it gets rows 3 and 13, because index 23 is not below the count of 23.
    ''' </summary>
    Private Sub XrSubreport4_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport4.BeforePrint
        Dim subRep = CType(XrSubreport4.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        If (soDongNguon Mod 10 = 0) Then
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To soDongToiDa - 1
                    If (i * 10 + 3 < dvSub.Count) Then
                        Dim dr As DataRow = TableNew.NewRow()
                        dr("So_bao_danh") = dvSub(i * 10 + 3)("So_bao_danh").ToString
                        dr("Ho_ten") = dvSub(i * 10 + 3)("Ho_ten").ToString
                        TableNew.Rows.Add(dr)
                    End If
                Next
            End If
        End If
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub


    ''' <summary>
    ''' Offset 4: with 15 rows, Round(1.50000001) = 2 plus one gives three passes over indexes 4, 14
    ''' and 24, of which rows 4 and 14 are kept.
    ''' </summary>
    Private Sub XrSubreport5_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport5.BeforePrint
        Dim subRep = CType(XrSubreport5.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        If (soDongNguon Mod 10 = 0) Then
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To soDongToiDa - 1
                    If (i * 10 + 4 < dvSub.Count) Then
                        Dim dr As DataRow = TableNew.NewRow()
                        dr("So_bao_danh") = dvSub(i * 10 + 4)("So_bao_danh").ToString
                        dr("Ho_ten") = dvSub(i * 10 + 4)("Ho_ten").ToString
                        TableNew.Rows.Add(dr)
                    End If
                Next
            End If
        End If
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub

    ''' <summary>
    ''' Offset 5: with 5 rows, Round(0.50000001) = 1 plus one gives two passes, but indexes 5 and 15
    ''' are both out of range, so this subreport stays empty.
    ''' </summary>
    Private Sub XrSubreport6_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport6.BeforePrint
        Dim subRep = CType(XrSubreport6.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        If (soDongNguon Mod 10 = 0) Then
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To soDongToiDa - 1
                    If (i * 10 + 5 < dvSub.Count) Then
                        Dim dr As DataRow = TableNew.NewRow()
                        dr("So_bao_danh") = dvSub(i * 10 + 5)("So_bao_danh").ToString
                        dr("Ho_ten") = dvSub(i * 10 + 5)("Ho_ten").ToString
                        TableNew.Rows.Add(dr)
                    End If
                Next
            End If
        End If
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub

    ''' <summary>
    ''' Offset 6: takes rows 6, 16, 26 and so on.
    ''' </summary>
    Private Sub XrSubreport7_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport7.BeforePrint
        Dim subRep = CType(XrSubreport7.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        If (soDongNguon Mod 10 = 0) Then
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To soDongToiDa - 1
                    If (i * 10 + 6 < dvSub.Count) Then
                        Dim dr As DataRow = TableNew.NewRow()
                        dr("So_bao_danh") = dvSub(i * 10 + 6)("So_bao_danh").ToString
                        dr("Ho_ten") = dvSub(i * 10 + 6)("Ho_ten").ToString
                        TableNew.Rows.Add(dr)
                    End If
                Next
            End If
        End If
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub

    ''' <summary>
    ''' Offset 7: takes rows 7, 17, 27 and so on.
    ''' </summary>
    Private Sub XrSubreport8_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport8.BeforePrint
        Dim subRep = CType(XrSubreport8.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        If (soDongNguon Mod 10 = 0) Then
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To soDongToiDa - 1
                    If (i * 10 + 7 < dvSub.Count) Then
                        Dim dr As DataRow = TableNew.NewRow()
                        dr("So_bao_danh") = dvSub(i * 10 + 7)("So_bao_danh").ToString
                        dr("Ho_ten") = dvSub(i * 10 + 7)("Ho_ten").ToString
                        TableNew.Rows.Add(dr)
                    End If
                Next
            End If
        End If
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub

    ''' <summary>
    ''' Offset 8: takes rows 8, 18, 28 and so on.
    ''' </summary>
    Private Sub XrSubreport9_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport9.BeforePrint
        Dim subRep = CType(XrSubreport9.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        If (soDongNguon Mod 10 = 0) Then
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To soDongToiDa - 1
                    If (i * 10 + 8 < dvSub.Count) Then
                        Dim dr As DataRow = TableNew.NewRow()
                        dr("So_bao_danh") = dvSub(i * 10 + 8)("So_bao_danh").ToString
                        dr("Ho_ten") = dvSub(i * 10 + 8)("Ho_ten").ToString
                        TableNew.Rows.Add(dr)
                    End If
                Next
            End If
        End If
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub

    ''' <summary>
    ''' Offset 9: gets a row from a block only when that block of ten is full; 20 rows yield rows 9
    ''' and 19, but 19 rows yield only row 9, since index 19 is not below 19.
    ''' </summary>
    Private Sub XrSubreport10_BeforePrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles XrSubreport10.BeforePrint
        Dim subRep = CType(XrSubreport10.ReportSource, rptPhieuAnhDuThi_TORSATRA_Sub)
        Dim TableNew As New DataTable
        TableNew.Columns.Add("So_bao_danh", GetType(String))
        TableNew.Columns.Add("Ho_ten", GetType(String))
        Dim soDongToiDa = 0
        Dim soDongNguon As Integer = dvSub.Count
        If (soDongNguon Mod 10 = 0) Then
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0)
        Else
            soDongToiDa = Math.Round(soDongNguon / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To soDongToiDa - 1
                    If (i * 10 + 9 < dvSub.Count) Then
                        Dim dr As DataRow = TableNew.NewRow()
                        dr("So_bao_danh") = dvSub(i * 10 + 9)("So_bao_danh").ToString
                        dr("Ho_ten") = dvSub(i * 10 + 9)("Ho_ten").ToString
                        TableNew.Rows.Add(dr)
                    End If
                Next
            End If
        End If
        ' As in the other nine handlers, Binding runs only after the freshly built view is
        ' assigned.
        subRep.DataSource = TableNew.DefaultView
        subRep.Binding()
    End Sub
End Class
