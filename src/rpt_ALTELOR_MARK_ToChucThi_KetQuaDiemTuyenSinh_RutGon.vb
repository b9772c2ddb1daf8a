' Builds a DevExpress results report whose fixed fields are bound to a table of rows and whose
' per-subject score columns are generated when the report is constructed, from a second view of
' subjects. The constructor fills the header texts, copies the row view into a DataTable as the
' DataSource, keeps the subject view, and then calls binding(). binding() adds the fixed bindings.
' It then sizes the columns and makes two passes over the subjects: one places heading labels in
' HeadLabel, the other places matching bound labels in DataRow. Two BeforePrint handlers share the
' count field to number the detail rows.
Imports DevExpress.XtraReports.UI.XRConvert
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraPrinting.BarCode

Public Class rpt_ALTELOR_MARK_ToChucThi_KetQuaDiemTuyenSinh_RutGon
    ''' <summary>
    ''' Running row number shown in TT. ResetRowCount_BeforePrint sets it to 0 and
    ''' Detail_BeforePrint raises it by one per detail row, so a regenerated document starts again
    ''' at 1.
    ''' </summary>
    Dim count As Integer = 0
    ''' <summary>
    ''' Subject list that decides the dynamic columns. binding() changes its RowFilter while
    ''' counting and leaves it at "1=1", so any filter the caller had on this view is replaced.
    ''' </summary>
    Dim dvMon As DataView
    Public Sub New(ByVal dv As DataView, _dvMon as DataView, _
                   Optional ByVal Tieu_de1 As String = "", _
                   Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "")
        InitializeComponent()

        Tieu_de_ten_bo.Text = gTieu_de_ten_bo
        Tieu_de_ten_truong.Text = gTieu_de_ten_truong
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de4.Text = Tieu_de4
        Tieu_de_ngay_ky.Text = GetReportDate_Empty()
        ' ToTable makes a new DataTable from the rows dv currently shows, with dv's filter and
        ' sort applied; the report binds to this table, not to dv.
        Me.DataSource = dv.ToTable
        dvMon = _dvMon
        ' binding() has to run after DataSource and dvMon are set, because every binding it adds
        ' points at Me.DataSource and its column layout reads dvMon.
        binding()
    End Sub

    Sub binding()
        ' Fixed fields are bound by column name to the copied table, and each label shows that
        ' column's value for the current detail row.
        Me.SBD.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")

        Me.Ten_doi_tuong.DataBindings.Add("Text", Me.DataSource, "Ten_doi_tuong")
        Me.Ten_doi_tuong_NN.DataBindings.Add("Text", Me.DataSource, "Ten_doi_tuong_NN")

        ' {0:n2} prints the total with two decimals in the current culture, e.g. 17.5 as 17.50.
        Me.Tong_diem.DataBindings.Add("Text", Me.DataSource, "Tong_diem", "{0:n2}")


        ' With no subject view, only the fixed fields are bound and no dynamic headings or data
        ' labels are added.
        If dvMon IsNot Nothing Then
            Dim Column_count As Integer
            ' Column_count ends as the number of dynamic columns minus one: one per subject, plus
            ' two more for each ID_mon=2 subject that is not a major and two more for each major
            ' subject. Example:
            ' three subjects, one with ID_mon=2 and one a major, gives 2 + 2 + 2 = 6, that is
            ' seven columns.
            Column_count = dvMon.Count - 1
            ' Counts non-major subjects with ID_mon 2. Majors are excluded because the major count
            ' below already adds their two extra columns, so a major with ID_mon 2 is counted
            ' once, just as the loops test the major branch first.
            dvMon.RowFilter = "ID_mon=" & 2 & " AND NOT (Mon_chuyen_nganh=1)"
            If (dvMon.Count > 0) Then
                Column_count = Column_count + dvMon.Count * 2
            End If
            dvMon.RowFilter = "1=1"
            dvMon.RowFilter = "Mon_chuyen_nganh=1"
            If (dvMon.Count > 0) Then
                Column_count = Column_count + dvMon.Count * 2

            End If
            ' The filter is opened again so both loops below walk every subject, in the view's
            ' sort order, which sets the left-to-right column order.
            dvMon.RowFilter = "1=1"

            'Tinh do rong cot cho tieu de
            Dim column_width As Double
            Dim j As Integer = 0
            ' Every heading gets an equal share of HeadLabel's width. Example: HeadLabel 700 wide
            ' and Column_count 6 gives seven columns of 100.
            column_width = HeadLabel.WidthF / (Column_count + 1)


            ' j is the 1-based column number across all subjects, and each label sits at x = (j -
            ' 1) * column_width, so with width 100 the third column starts at 200. Point takes
            ' whole numbers, so x is rounded while the width stays fractional.
            For i = 0 To dvMon.Count - 1
                ' The branches here must stay in the same order and add the same number of labels
                ' as the data loop below and the Column_count sum above, or headings drift away
                ' from their values. A major subject gets three headings: score, priority score
                ' and total.
                If dvMon(i).Row("Mon_chuyen_nganh") Then
                    j += 1
                    ' Labels added to HeadLabel are positioned relative to it, so the first column
                    ' starts at x = 0.
                    Dim HeadSBD As New DevExpress.XtraReports.UI.XRLabel
                    HeadSBD.Text = "Điểm môn " & dvMon(i).Row("Ten_mon").ToString
                    HeadSBD.WidthF = column_width
                    HeadSBD.HeightF = HeadLabel.HeightF
                    Dim loca As Point = New Point((j - 1) * column_width, 0)
                    HeadSBD.LocationF = loca
                    HeadSBD.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    HeadSBD.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    HeadLabel.Controls.Add(HeadSBD)

                    ' The rightmost column, where j - 1 equals Column_count, drops its right
                    ' border, so only columns with a neighbour to their right draw a divider.
                    If j - 1 = Column_count Then HeadSBD.Borders = DevExpress.XtraPrinting.BorderSide.None
                    HeadSBD.Angle = 0


                    j += 1
                    Dim HeadSBD_UT As New DevExpress.XtraReports.UI.XRLabel
                    HeadSBD_UT.Text = "Điểm ưu tiên môn " & dvMon(i).Row("Ten_mon").ToString
                    HeadSBD_UT.WidthF = column_width
                    HeadSBD_UT.HeightF = HeadLabel.HeightF
                    Dim loca_UT As Point = New Point((j - 1) * column_width, 0)
                    HeadSBD_UT.LocationF = loca_UT
                    HeadSBD_UT.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    HeadSBD_UT.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    HeadLabel.Controls.Add(HeadSBD_UT)

                    If j - 1 = Column_count Then HeadSBD_UT.Borders = DevExpress.XtraPrinting.BorderSide.None
                    HeadSBD_UT.Angle = 0

                    j += 1
                    Dim HeadSBD_Tong As New DevExpress.XtraReports.UI.XRLabel
                    HeadSBD_Tong.Text = "Tổng điểm môn " & dvMon(i).Row("Ten_mon").ToString
                    HeadSBD_Tong.WidthF = column_width
                    HeadSBD_Tong.HeightF = HeadLabel.HeightF
                    Dim loca_Tong As Point = New Point((j - 1) * column_width, 0)
                    HeadSBD_Tong.LocationF = loca_Tong
                    HeadSBD_Tong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    HeadSBD_Tong.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    HeadLabel.Controls.Add(HeadSBD_Tong)
                    If j - 1 = Column_count Then HeadSBD_Tong.Borders = DevExpress.XtraPrinting.BorderSide.None
                    HeadSBD_Tong.Angle = 0

                ElseIf dvMon(i).Row("ID_mon") = 2 Then
                    j += 1
                    Dim HeadSBD_UT As New DevExpress.XtraReports.UI.XRLabel
                    HeadSBD_UT.Text = "Điểm môn " & dvMon(i).Row("Ten_mon").ToString
                    HeadSBD_UT.WidthF = column_width
                    HeadSBD_UT.HeightF = HeadLabel.HeightF
                    Dim loca_UT As Point = New Point((j - 1) * column_width, 0)
                    HeadSBD_UT.LocationF = loca_UT
                    HeadSBD_UT.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    HeadSBD_UT.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    HeadLabel.Controls.Add(HeadSBD_UT)

                    If j - 1 = Column_count Then HeadSBD_UT.Borders = DevExpress.XtraPrinting.BorderSide.None
                    HeadSBD_UT.Angle = 0

                    j += 1
                    Dim HeadSBD_UT_TA As New DevExpress.XtraReports.UI.XRLabel
                    HeadSBD_UT_TA.Text = "Điểm ưu tiên môn " & dvMon(i).Row("Ten_mon").ToString
                    HeadSBD_UT_TA.WidthF = column_width
                    HeadSBD_UT_TA.HeightF = HeadLabel.HeightF
                    Dim loca_UT_TA As Point = New Point((j - 1) * column_width, 0)
                    HeadSBD_UT_TA.LocationF = loca_UT_TA
                    HeadSBD_UT_TA.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    HeadSBD_UT_TA.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    HeadLabel.Controls.Add(HeadSBD_UT_TA)

                    If j - 1 = Column_count Then HeadSBD_UT_TA.Borders = DevExpress.XtraPrinting.BorderSide.None
                    HeadSBD_UT_TA.Angle = 0

                    j += 1
                    Dim HeadSBD_Tong As New DevExpress.XtraReports.UI.XRLabel
                    HeadSBD_Tong.Text = "Tổng điểm môn " & dvMon(i).Row("Ten_mon").ToString
                    HeadSBD_Tong.WidthF = column_width
                    HeadSBD_Tong.HeightF = HeadLabel.HeightF
                    Dim loca_Tong As Point = New Point((j - 1) * column_width, 0)
                    HeadSBD_Tong.LocationF = loca_Tong
                    HeadSBD_Tong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    HeadSBD_Tong.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    HeadLabel.Controls.Add(HeadSBD_Tong)
                    If j - 1 = Column_count Then HeadSBD_Tong.Borders = DevExpress.XtraPrinting.BorderSide.None
                    HeadSBD_Tong.Angle = 0

                Else
                    j += 1
                    Dim HeadSBD As New DevExpress.XtraReports.UI.XRLabel
                    HeadSBD.Text = "Điểm môn " & dvMon(i).Row("Ten_mon").ToString
                    HeadSBD.WidthF = column_width
                    HeadSBD.HeightF = HeadLabel.HeightF
                    Dim loca As Point = New Point((j - 1) * column_width, 0)
                    HeadSBD.LocationF = loca
                    HeadSBD.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    HeadSBD.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    HeadLabel.Controls.Add(HeadSBD)

                    If j - 1 = Column_count Then HeadSBD.Borders = DevExpress.XtraPrinting.BorderSide.None
                    HeadSBD.Angle = 0

                End If


            Next
            ' Recomputed from DataRow's width, so data labels line up under their headings only
            ' when HeadLabel and DataRow are the same width. VB names are case-insensitive, so
            ' this is the same variable as column_width.
            Column_width = DataRow.WidthF / (Column_count + 1)
            j = 0

            ' The second pass places bound labels in DataRow using the same branch logic as the
            ' headings. Field names are a prefix plus ID_mon, e.g. ID_mon 5 binds Mon_thi5.
            For i = 0 To dvMon.Count - 1
                If dvMon(i).Row("Mon_chuyen_nganh") Then
                    j += 1
                    Dim TXT_SBD As New DevExpress.XtraReports.UI.XRLabel
                    TXT_SBD.WidthF = column_width
                    TXT_SBD.HeightF = DataRow.HeightF
                    Dim loca As Point = New Point((j - 1) * column_width, 0)
                    TXT_SBD.LocationF = loca
                    TXT_SBD.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    If j - 1 = Column_count Then TXT_SBD.Borders = DevExpress.XtraPrinting.BorderSide.None
                    ' A major subject binds Mon_thi, Mon_thi_cn_ut and Mon_thi_cn followed by its
                    ' ID, in heading order, all with two decimals.
                    TXT_SBD.DataBindings.Add("Text", Me.DataSource, "Mon_thi" & dvMon(i).Row("ID_mon"), "{0:n2}")


                    TXT_SBD.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    ' Added to DataRow, so the label repeats on every detail row with that row's
                    ' bound value.
                    DataRow.Controls.Add(TXT_SBD)


                    j += 1
                    Dim TXT_SBD_UT As New DevExpress.XtraReports.UI.XRLabel
                    TXT_SBD_UT.WidthF = column_width
                    TXT_SBD_UT.HeightF = DataRow.HeightF
                    Dim loca_UT As Point = New Point((j - 1) * column_width, 0)
                    TXT_SBD_UT.LocationF = loca_UT
                    TXT_SBD_UT.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    If j - 1 = Column_count Then TXT_SBD_UT.Borders = DevExpress.XtraPrinting.BorderSide.None
                    TXT_SBD_UT.DataBindings.Add("Text", Me.DataSource, "Mon_thi_cn_ut" & dvMon(i).Row("ID_mon"), "{0:n2}")


                    TXT_SBD_UT.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    DataRow.Controls.Add(TXT_SBD_UT)

                    j += 1
                    Dim TXT_SBD_UT_Tong As New DevExpress.XtraReports.UI.XRLabel
                    TXT_SBD_UT_Tong.WidthF = column_width
                    TXT_SBD_UT_Tong.HeightF = DataRow.HeightF
                    Dim loca_UT_Tong As Point = New Point((j - 1) * column_width, 0)
                    TXT_SBD_UT_Tong.LocationF = loca_UT_Tong
                    TXT_SBD_UT_Tong.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    If j - 1 = Column_count Then TXT_SBD_UT_Tong.Borders = DevExpress.XtraPrinting.BorderSide.None
                    TXT_SBD_UT_Tong.DataBindings.Add("Text", Me.DataSource, "Mon_thi_cn" & dvMon(i).Row("ID_mon"), "{0:n2}")


                    TXT_SBD_UT_Tong.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    DataRow.Controls.Add(TXT_SBD_UT_Tong)
                ElseIf dvMon(i).Row("ID_mon") = 2 Then
                    j += 1
                    Dim TXT_SBD_UT As New DevExpress.XtraReports.UI.XRLabel
                    TXT_SBD_UT.WidthF = column_width
                    TXT_SBD_UT.HeightF = DataRow.HeightF
                    Dim loca_UT As Point = New Point((j - 1) * column_width, 0)
                    TXT_SBD_UT.LocationF = loca_UT
                    TXT_SBD_UT.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    If j - 1 = Column_count Then TXT_SBD_UT.Borders = DevExpress.XtraPrinting.BorderSide.None
                    ' Unlike the other branches, these three values use {0:n0} and show no
                    ' decimals, e.g. 7.25 prints as 7.
                    TXT_SBD_UT.DataBindings.Add("Text", Me.DataSource, "Mon_thi" & dvMon(i).Row("ID_mon"), "{0:n0}")


                    TXT_SBD_UT.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    DataRow.Controls.Add(TXT_SBD_UT)

                    j += 1
                    Dim TXT_SBD_UT_TA As New DevExpress.XtraReports.UI.XRLabel
                    TXT_SBD_UT_TA.WidthF = column_width
                    TXT_SBD_UT_TA.HeightF = DataRow.HeightF
                    Dim loca_UT_TA As Point = New Point((j - 1) * column_width, 0)
                    TXT_SBD_UT_TA.LocationF = loca_UT_TA
                    TXT_SBD_UT_TA.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    If j - 1 = Column_count Then TXT_SBD_UT_TA.Borders = DevExpress.XtraPrinting.BorderSide.None
                    TXT_SBD_UT_TA.DataBindings.Add("Text", Me.DataSource, "Mon_thi_ta_ut" & dvMon(i).Row("ID_mon"), "{0:n0}")


                    TXT_SBD_UT_TA.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    DataRow.Controls.Add(TXT_SBD_UT_TA)

                    j += 1
                    Dim TXT_SBD_UT_TONG_TA As New DevExpress.XtraReports.UI.XRLabel
                    TXT_SBD_UT_TONG_TA.WidthF = column_width
                    TXT_SBD_UT_TONG_TA.HeightF = DataRow.HeightF
                    Dim loca_UT_Tong_TA As Point = New Point((j - 1) * column_width, 0)
                    TXT_SBD_UT_TONG_TA.LocationF = loca_UT_Tong_TA
                    TXT_SBD_UT_TONG_TA.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    If j - 1 = Column_count Then TXT_SBD_UT_TONG_TA.Borders = DevExpress.XtraPrinting.BorderSide.None
                    TXT_SBD_UT_TONG_TA.DataBindings.Add("Text", Me.DataSource, "Mon_thi_TA" & dvMon(i).Row("ID_mon"), "{0:n0}")


                    TXT_SBD_UT_TONG_TA.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    DataRow.Controls.Add(TXT_SBD_UT_TONG_TA)


                Else
                    ' A single score column bound to Mon_thi plus the ID, with two decimals.
                    j += 1
                    Dim TXT_SBD As New DevExpress.XtraReports.UI.XRLabel
                    TXT_SBD.WidthF = column_width
                    TXT_SBD.HeightF = DataRow.HeightF
                    Dim loca As Point = New Point((j - 1) * column_width, 0)
                    TXT_SBD.LocationF = loca
                    TXT_SBD.Borders = DevExpress.XtraPrinting.BorderSide.Right
                    If j - 1 = Column_count Then TXT_SBD.Borders = DevExpress.XtraPrinting.BorderSide.None
                    TXT_SBD.DataBindings.Add("Text", Me.DataSource, "Mon_thi" & dvMon(i).Row("ID_mon"), "{0:n2}")


                    TXT_SBD.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
                    DataRow.Controls.Add(TXT_SBD)

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Runs when the report document is generated, so numbering starts again at 1.
    ''' </summary>
    Private Sub ResetRowCount_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        count = 0
    End Sub

    ''' <summary>
    ''' Runs before each detail row prints, so TT shows 1, 2, 3 in print order. Because count is a
    ''' field, numbering carries on across pages until the report-level reset.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        count += 1
        ' The Integer is turned into text by implicit conversion when it is assigned to Text.
        Me.TT.Text = count
    End Sub
End Class
