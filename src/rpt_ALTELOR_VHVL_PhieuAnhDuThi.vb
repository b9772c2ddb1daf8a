' Prints a sheet of examinee photo cards in four side-by-side columns, and each column is a
' subreport of type rpt_ALTELOR_VHVL_PhieuAnhDuThi_Sub. The constructor keeps the full row set in
' dvSub. When each subreport is about to print, its BeforePrint handler picks every fourth row,
' starting at its own offset (0, 1, 2 or 3). It copies those rows into a fresh four-column table
' and hands that table's view to its subreport. Rows are thus dealt round-robin across the
' columns, so reading left to right and then top to bottom follows dvSub's order.
Imports ESS.Bussines
Imports DevExpress.XtraReports.UI
Public Class rpt_ALTELOR_VHVL_PhieuAnhDuThi
    ''' <summary>
    ''' Holds the source rows shared by all four handlers. Only the constructor sets it, so it is in
    ''' place before any subreport prints. Its rows must have Ngay_sinh, So_bao_danh, Ho_ten and Url
    ''' columns.
    ''' </summary>
    Dim dvSub As DataView
    ''' <summary>
    ''' Fills the two title labels from the first two captions and keeps the view by reference, so
    ''' any later sorting or filtering of that view changes what the subreports receive.
    ''' </summary>
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de11 As String = "", Optional ByVal Tieu_de22 As String = "", Optional ByVal Tieu_de33 As String = "")
        InitializeComponent()
        Me.Tieu_de1.Text = Tieu_de11
        Me.Tieu_de22.Text = Tieu_de22
        dvSub = dv
    End Sub
    Private Sub XrSubreport1_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport1.BeforePrint
        ' The cast assumes the subreport's ReportSource is the sub report type; if it is not,
        ' CType throws.
        Dim MySud As rpt_ALTELOR_VHVL_PhieuAnhDuThi_Sub = CType(Me.XrSubreport1.ReportSource, rpt_ALTELOR_VHVL_PhieuAnhDuThi_Sub)
        ' A new table is built on each print pass, so repeated previews never collect rows left
        ' over from an earlier pass.
        Dim MyTab As New DataTable
        MyTab.Columns.Add("Ngay_sinh", GetType(Date))
        MyTab.Columns.Add("So_bao_danh", GetType(String))
        MyTab.Columns.Add("Ho_ten", GetType(String))
        MyTab.Columns.Add("Url", GetType(String))
        Dim ItemCount As Integer = 0

        Dim numberF As Integer = dvSub.Count
        ' Counts the row groups, one per card row. The tiny addend lifts exact .5 results above
        ' the midpoint, so Math.Round, which rounds half to even, rounds them up. For 8 rows, 2 +
        ' ε rounds to 2. For 5 rows, 1.25 rounds to 1, and adding one gives 2. For 6 rows, 1.5 + ε
        ' rounds to 2, and adding one gives 3, while only 2 groups hold rows.
        If numberF Mod 4 = 0 Then
            ItemCount = Math.Round(numberF / 4 + 0.00000001, 0)

        Else
            ItemCount = Math.Round(numberF / 4 + 0.00000001, 0) + 1
        End If

        If dvSub.Count > 0 Then
            For k As Integer = 0 To ItemCount - 1
                ' This bound check keeps the index in range whenever ItemCount exceeds the groups
                ' that hold rows: with 6 rows, k = 2 gives index 8, which is skipped.
                If k * 4 < dvSub.Count Then
                    Dim MyR As DataRow = MyTab.NewRow
                    ' Ngay_sinh is copied as the raw value so it keeps the Date column type, while
                    ' the text fields go through ToString.
                    MyR("Ngay_sinh") = dvSub.Item(k * 4)("Ngay_sinh")
                    MyR("So_bao_danh") = dvSub.Item(k * 4)("So_bao_danh").ToString
                    MyR("Ho_ten") = dvSub.Item(k * 4)("Ho_ten").ToString
                    MyR("Url") = dvSub.Item(k * 4)("Url").ToString
                    MyTab.Rows.Add(MyR)
                End If
            Next
        End If

        ' DataSource is assigned before Binding so the subreport binds to this pass's rows. With 0
        ' source rows, ItemCount is 0 and an empty table is bound.
        MySud.DataSource = MyTab.DefaultView
        MySud.Binding()
    End Sub

    ''' <summary>
    ''' Builds the second column with the same steps as the first handler but at offset 1, so with 6
    ''' rows it gets rows 1 and 5.
    ''' </summary>
    Private Sub XrSubreport2_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport2.BeforePrint
        Dim MySud As rpt_ALTELOR_VHVL_PhieuAnhDuThi_Sub = CType(Me.XrSubreport2.ReportSource, rpt_ALTELOR_VHVL_PhieuAnhDuThi_Sub)
        Dim MyTab As New DataTable
        MyTab.Columns.Add("Ngay_sinh", GetType(Date))
        MyTab.Columns.Add("So_bao_danh", GetType(String))
        MyTab.Columns.Add("Ho_ten", GetType(String))
        MyTab.Columns.Add("Url", GetType(String))

        Dim ItemCount As Integer = 0

        Dim numberF As Integer = dvSub.Count
        If numberF Mod 4 = 0 Then
            ItemCount = Math.Round(numberF / 4 + 0.00000001, 0)

        Else
            ItemCount = Math.Round(numberF / 4 + 0.00000001, 0) + 1
        End If

        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For k As Integer = 0 To ItemCount - 1
                    If k * 4 + 1 < dvSub.Count Then
                        Dim MyR As DataRow = MyTab.NewRow
                        MyR("Ngay_sinh") = dvSub.Item(k * 4 + 1)("Ngay_sinh")
                        MyR("So_bao_danh") = dvSub.Item(k * 4 + 1)("So_bao_danh").ToString
                        MyR("Ho_ten") = dvSub.Item(k * 4 + 1)("Ho_ten").ToString
                        MyR("Url") = dvSub.Item(k * 4 + 1)("Url").ToString
                        MyTab.Rows.Add(MyR)
                    End If
                Next
            End If
        End If
        MySud.DataSource = MyTab.DefaultView
        MySud.Binding()
    End Sub

    ''' <summary>
    ''' Builds the third column at offset 2; with 6 rows it gets only row 2.
    ''' </summary>
    Private Sub XrSubreport3_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport3.BeforePrint
        Dim MySud As rpt_ALTELOR_VHVL_PhieuAnhDuThi_Sub = CType(Me.XrSubreport3.ReportSource, rpt_ALTELOR_VHVL_PhieuAnhDuThi_Sub)
        Dim MyTab As New DataTable
        MyTab.Columns.Add("Ngay_sinh", GetType(Date))
        MyTab.Columns.Add("So_bao_danh", GetType(String))
        MyTab.Columns.Add("Ho_ten", GetType(String))
        MyTab.Columns.Add("Url", GetType(String))

        Dim ItemCount As Integer = 0

        Dim numberF As Integer = dvSub.Count
        If numberF Mod 4 = 0 Then
            ItemCount = Math.Round(numberF / 4 + 0.00000001, 0)

        Else
            ItemCount = Math.Round(numberF / 4 + 0.00000001, 0) + 1
        End If

        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For k As Integer = 0 To ItemCount - 1
                    If k * 4 + 2 < dvSub.Count Then
                        Dim MyR As DataRow = MyTab.NewRow
                        MyR("Ngay_sinh") = dvSub.Item(k * 4 + 2)("Ngay_sinh")
                        MyR("So_bao_danh") = dvSub.Item(k * 4 + 2)("So_bao_danh").ToString
                        MyR("Ho_ten") = dvSub.Item(k * 4 + 2)("Ho_ten").ToString
                        MyR("Url") = dvSub.Item(k * 4 + 2)("Url").ToString
                        MyTab.Rows.Add(MyR)
                    End If
                Next
            End If
        End If
        MySud.DataSource = MyTab.DefaultView
        MySud.Binding()
    End Sub

    ''' <summary>
    ''' Builds the fourth column at offset 3; with 6 rows it gets only row 3, so short lists leave
    ''' the right-hand columns with fewer cards.
    ''' </summary>
    Private Sub XrSubreport4_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles XrSubreport4.BeforePrint
        Dim MySud As rpt_ALTELOR_VHVL_PhieuAnhDuThi_Sub = CType(Me.XrSubreport4.ReportSource, rpt_ALTELOR_VHVL_PhieuAnhDuThi_Sub)
        Dim MyTab As New DataTable
        MyTab.Columns.Add("Ngay_sinh", GetType(Date))
        MyTab.Columns.Add("So_bao_danh", GetType(String))
        MyTab.Columns.Add("Ho_ten", GetType(String))
        MyTab.Columns.Add("Url", GetType(String))

        Dim ItemCount As Integer = 0

        Dim numberF As Integer = dvSub.Count
        If numberF Mod 4 = 0 Then
            ItemCount = Math.Round(numberF / 4 + 0.00000001, 0)

        Else
            ItemCount = Math.Round(numberF / 4 + 0.00000001, 0) + 1
        End If

        If dvSub.Count > 0 Then
            If dvSub.Count > 0 Then
                For k As Integer = 0 To ItemCount - 1
                    If k * 4 + 3 < dvSub.Count Then
                        Dim MyR As DataRow = MyTab.NewRow
                        MyR("Ngay_sinh") = dvSub.Item(k * 4 + 3)("Ngay_sinh")
                        MyR("So_bao_danh") = dvSub.Item(k * 4 + 3)("So_bao_danh").ToString
                        MyR("Ho_ten") = dvSub.Item(k * 4 + 3)("Ho_ten").ToString
                        MyR("Url") = dvSub.Item(k * 4 + 3)("Url").ToString
                        MyTab.Rows.Add(MyR)
                    End If
                Next
            End If
        End If
        MySud.DataSource = MyTab.DefaultView
        MySud.Binding()
    End Sub
End Class
