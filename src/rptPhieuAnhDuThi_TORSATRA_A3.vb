' Fills a print layout that deals a list of records out across ten subreports, like ten columns
' side by side. The constructor puts the caller's titles and two global heading strings into
' labels and keeps the DataView in dvSub, which every BeforePrint handler later reads. When a
' subreport is about to print, its handler builds a fresh two-column table from every tenth record
' of dvSub, starting at the offset that handler owns (0 for the first, 9 for the tenth). It then
' gives the table to the subreport and calls its Binding method. Record j therefore lands in
' subreport (j Mod 10) + 1, at position j \ 10.
Imports Admission_TuyenSinh.mdlCommon

Public Class rptPhieuAnhDuThi_TORSATRA_A3
    ''' <summary>
    ''' Shared source for all ten handlers. It is assigned once in the constructor and only read
    ''' afterwards, so it must be set before any subreport prints.
    ''' </summary>
    Dim dvSub As DataView
    ''' <summary>
    ''' InitializeComponent has to run first so that the labels exist before their Text is assigned.
    ''' </summary>
    Public Sub New(dv As DataView, Optional Tieu_de11 As String = "", Optional Tieu_de22 As String = "", Optional Tieu_de33 As String = "")
        InitializeComponent()
        Tieu_de1.Text = Tieu_de11
        Tieu_de2.Text = Tieu_de22
        ' These two headings come from globals in mdlCommon rather than from parameters, so they
        ' show whatever those globals hold when the report is constructed.
        Tieu_de_ten_bo.Text = gTieu_de_ten_bo
        Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        ' Only the reference is kept, so the handlers read the view's rows as they stand at print
        ' time.
        dvSub = dv
    End Sub

    ''' <summary>
    ''' Runs just before the first subreport prints and gives it records 0, 10, 20 and so on; the
    ''' nine handlers below repeat this body with offsets 1 through 9.
    ''' </summary>
    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' The cast expects the subreport's ReportSource to be an rptPhieuAnhDuThi_TORSATRA_A3_Sub;
        ' any other source type makes CType throw.
        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport1.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        ' A new table is built on every print pass, so rows from an earlier pass never accumulate.
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        ' sodong_Xrsub is how many slots the loop tries. For 20 records it is 2; otherwise it is
        ' the rounded tenth plus one, so 23 gives 2 + 1 = 3 but 27 gives 3 + 1 = 4, one more than
        ' needed, which the index check below absorbs.
        If SoDong Mod 10 = 0 Then
            ' The tiny addition pushes exact halves upward, because Math.Round rounds halves to
            ' even by default: with 25 records, 2.50000001 rounds to 3 rather than 2.
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If

        ' With an empty view no rows are added, but the subreport still receives the empty table
        ' below.
        If dvSub.Count > 0 Then
            For i As Integer = 0 To sodong_Xrsub - 1
                ' Skips slots past the end of the view. For 23 records this handler takes indexes
                ' 0, 10 and 20, while the fourth handler takes only 3 and 13, because 23 is not
                ' below the count.
                If i * 10 < dvSub.Count Then
                    Dim row As DataRow = dt.NewRow
                    ' Values are stored as text, so the subreport gets strings whatever the column
                    ' types of the source view are.
                    row("So_bao_danh") = dvSub(i * 10).Item("So_bao_danh").ToString
                    row("Ho_ten") = dvSub(i * 10).Item("Ho_ten").ToString
                    dt.Rows.Add(row)
                End If
            Next
        End If
        ' DataSource is assigned before Binding is called, so Binding runs against the table just
        ' built.
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

    ''' <summary>
    ''' Second column, offset 1: records 1, 11, 21 and so on, with the same slot count and range
    ''' check as the first handler.
    ''' </summary>
    Private Sub XrSubreport2_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport2.BeforePrint

        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport2.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        If SoDong Mod 10 = 0 Then
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To sodong_Xrsub - 1
                    ' With 11 records this adds only index 1, because at i = 1 the index 11 is not
                    ' below the count.
                    If i * 10 + 1 < dvSub.Count Then
                        Dim row As DataRow = dt.NewRow
                        row("So_bao_danh") = dvSub(i * 10 + 1).Item("So_bao_danh").ToString
                        row("Ho_ten") = dvSub(i * 10 + 1).Item("Ho_ten").ToString
                        dt.Rows.Add(row)
                    End If
                Next
            End If
        End If
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

    ''' <summary>
    ''' Third column, offset 2: records 2, 12, 22 and so on.
    ''' </summary>
    Private Sub XrSubreport3_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport3.BeforePrint

        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport3.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        If SoDong Mod 10 = 0 Then
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To sodong_Xrsub - 1
                    ' With 3 records there is one slot (0.3 rounds to 0, plus 1), and index 2 is
                    ' below 3, so this subreport gets a single row.
                    If i * 10 + 2 < dvSub.Count Then
                        Dim row As DataRow = dt.NewRow
                        row("So_bao_danh") = dvSub(i * 10 + 2).Item("So_bao_danh").ToString
                        row("Ho_ten") = dvSub(i * 10 + 2).Item("Ho_ten").ToString
                        dt.Rows.Add(row)
                    End If
                Next
            End If
        End If
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

    ''' <summary>
    ''' Fourth column, offset 3: records 3, 13, 23 and so on.
    ''' </summary>
    Private Sub XrSubreport4_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport4.BeforePrint

        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport4.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        If SoDong Mod 10 = 0 Then
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To sodong_Xrsub - 1
                    If i * 10 + 3 < dvSub.Count Then
                        Dim row As DataRow = dt.NewRow
                        row("So_bao_danh") = dvSub(i * 10 + 3).Item("So_bao_danh").ToString
                        row("Ho_ten") = dvSub(i * 10 + 3).Item("Ho_ten").ToString
                        dt.Rows.Add(row)
                    End If
                Next
            End If
        End If
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

    ''' <summary>
    ''' Fifth column, offset 4: records 4, 14, 24 and so on.
    ''' </summary>
    Private Sub XrSubreport5_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport5.BeforePrint

        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport5.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        If SoDong Mod 10 = 0 Then
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To sodong_Xrsub - 1
                    ' With 14 records there are two slots (1.4 rounds to 1, plus 1), but index 14
                    ' is not below 14, so only record 4 is added.
                    If i * 10 + 4 < dvSub.Count Then
                        Dim row As DataRow = dt.NewRow
                        row("So_bao_danh") = dvSub(i * 10 + 4).Item("So_bao_danh").ToString
                        row("Ho_ten") = dvSub(i * 10 + 4).Item("Ho_ten").ToString
                        dt.Rows.Add(row)
                    End If
                Next
            End If
        End If
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

    ''' <summary>
    ''' Sixth column, offset 5: records 5, 15, 25 and so on.
    ''' </summary>
    Private Sub XrSubreport6_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport6.BeforePrint

        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport6.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        If SoDong Mod 10 = 0 Then
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To sodong_Xrsub - 1
                    ' With 6 records this subreport gets exactly one row, index 5, while
                    ' subreports seven to ten get empty tables.
                    If i * 10 + 5 < dvSub.Count Then
                        Dim row As DataRow = dt.NewRow
                        row("So_bao_danh") = dvSub(i * 10 + 5).Item("So_bao_danh").ToString
                        row("Ho_ten") = dvSub(i * 10 + 5).Item("Ho_ten").ToString
                        dt.Rows.Add(row)
                    End If
                Next
            End If
        End If
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

    ''' <summary>
    ''' Seventh column, offset 6: records 6, 16, 26 and so on.
    ''' </summary>
    Private Sub XrSubreport7_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport7.BeforePrint

        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport7.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        If SoDong Mod 10 = 0 Then
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To sodong_Xrsub - 1
                    If i * 10 + 6 < dvSub.Count Then
                        Dim row As DataRow = dt.NewRow
                        row("So_bao_danh") = dvSub(i * 10 + 6).Item("So_bao_danh").ToString
                        row("Ho_ten") = dvSub(i * 10 + 6).Item("Ho_ten").ToString
                        dt.Rows.Add(row)
                    End If
                Next
            End If
        End If
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

    ''' <summary>
    ''' Eighth column, offset 7: records 7, 17, 27 and so on.
    ''' </summary>
    Private Sub XrSubreport8_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport8.BeforePrint


        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport8.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        If SoDong Mod 10 = 0 Then
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To sodong_Xrsub - 1
                    If i * 10 + 7 < dvSub.Count Then
                        Dim row As DataRow = dt.NewRow
                        row("So_bao_danh") = dvSub(i * 10 + 7).Item("So_bao_danh").ToString
                        row("Ho_ten") = dvSub(i * 10 + 7).Item("Ho_ten").ToString
                        dt.Rows.Add(row)
                    End If
                Next
            End If
        End If
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

    ''' <summary>
    ''' Ninth column, offset 8: records 8, 18, 28 and so on.
    ''' </summary>
    Private Sub XrSubreport9_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport9.BeforePrint

        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport9.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        If SoDong Mod 10 = 0 Then
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To sodong_Xrsub - 1
                    If i * 10 + 8 < dvSub.Count Then
                        Dim row As DataRow = dt.NewRow
                        row("So_bao_danh") = dvSub(i * 10 + 8).Item("So_bao_danh").ToString
                        row("Ho_ten") = dvSub(i * 10 + 8).Item("Ho_ten").ToString
                        dt.Rows.Add(row)
                    End If
                Next
            End If
        End If
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

    ''' <summary>
    ''' Tenth and last column, offset 9: records 9, 19, 29 and so on.
    ''' </summary>
    Private Sub XrSubreport10_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport10.BeforePrint

        Dim xrsub As rptPhieuAnhDuThi_TORSATRA_A3_Sub = CType(XrSubreport10.ReportSource, rptPhieuAnhDuThi_TORSATRA_A3_Sub)
        Dim dt As New DataTable

        dt.Columns.Add("So_bao_danh", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))

        Dim sodong_Xrsub As Integer = 0
        Dim SoDong As Integer = dvSub.Count

        If SoDong Mod 10 = 0 Then
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0)
        Else
            sodong_Xrsub = Math.Round(SoDong / 10 + 0.00000001, 0) + 1
        End If
        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For i As Integer = 0 To sodong_Xrsub - 1
                    ' This column needs at least 10 records before it gets any row; with 9 records
                    ' its table stays empty.
                    If i * 10 + 9 < dvSub.Count Then
                        Dim row As DataRow = dt.NewRow
                        row("So_bao_danh") = dvSub(i * 10 + 9).Item("So_bao_danh").ToString
                        row("Ho_ten") = dvSub(i * 10 + 9).Item("Ho_ten").ToString
                        dt.Rows.Add(row)
                    End If
                Next
            End If
        End If
        ' As in the other handlers, the table is assigned even when it is empty, so this subreport
        ' is always bound on each print pass.
        xrsub.DataSource = dt.DefaultView
        xrsub.Binding()
    End Sub

End Class
