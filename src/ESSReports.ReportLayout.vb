Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Namespace Global.ESSReports
    ''' <summary>
    ''' Builds the plain layout of the ESSReports lists in code: heading labels and bordered table
    ''' rows whose cell widths are given in hundredths of an inch.
    ''' </summary>
    Friend Module ReportLayout

        ''' <summary>
        ''' Weight stands in for a width. AddRow makes the table exactly as wide as the sum of its
        ''' cells' weights, so each cell's share of the table comes out as its own weight in
        ''' hundredths of an inch. For example, weights 35 and 200 give a table 235 wide, with cells
        ''' 35 and 200 wide.
        ''' </summary>
        Friend Function NewCell(ByVal text As String, ByVal width As Single, Optional ByVal align As TextAlignment = TextAlignment.MiddleCenter) As XRTableCell
            Dim c As New XRTableCell()
            c.Text = text
            c.Weight = width
            c.TextAlignment = align
            ' The cell gets 2 units of padding on the left and right and none at the top or
            ' bottom, at 100 dpi, which matches the report's hundredths of an inch.
            c.Padding = New PaddingInfo(2, 2, 0, 0, 100.0!)
            c.Multiline = True
            Return c
        End Function

        ''' <summary>Adds a one-row table of the cells at (x, y) of the band.</summary>
        Friend Function AddRow(ByVal band As Band, ByVal x As Single, ByVal y As Single, ByVal height As Single, ByVal cells As XRTableCell(),
                               ByVal font As Font, Optional ByVal borders As BorderSide = BorderSide.All) As XRTable
            Dim t As New XRTable()
            Dim r As New XRTableRow()
            r.Cells.AddRange(cells)
            t.Rows.Add(r)
            ' The table width is the sum of the weights. For the timetable heading this is
            ' 35+200+45+100+80+85+100+80+60+152+152 = 1089, the full printable width.
            Dim w As Single = 0
            For Each c In cells
                w += CSng(c.Weight)
            Next
            t.Borders = borders
            t.LocationFloat = New DevExpress.Utils.PointFloat(x, y)
            t.SizeF = New SizeF(w, height)
            t.Font = font
            band.Controls.Add(t)
            ' The band only grows to fit, and never shrinks. SetupPage starts each band at 0, so a
            ' band ends at the lowest bottom edge of whatever was added to it. For example, a
            ' second heading row at y 22 with height 22 raises the band to 44.
            If band.HeightF < y + height Then band.HeightF = y + height
            Return t
        End Function

        Friend Function AddLabel(ByVal band As Band, ByVal text As String, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single,
                                 ByVal font As Font, Optional ByVal align As TextAlignment = TextAlignment.MiddleCenter) As XRLabel
            Dim l As New XRLabel()
            l.Text = text
            l.LocationFloat = New DevExpress.Utils.PointFloat(x, y)
            l.SizeF = New SizeF(w, h)
            l.Font = font
            l.TextAlignment = align
            l.Multiline = True
            band.Controls.Add(l)
            ' Labels grow the band the same way as table rows, so the labels and rows placed in a
            ' band together set its height.
            If band.HeightF < y + h Then band.HeightF = y + h
            Return l
        End Function

        ''' <summary>Sets up an A4 landscape report with the usual bands and a page number at the bottom.</summary>
        Friend Sub SetupPage(ByVal rpt As XtraReport, ByVal detail As DetailBand, ByVal reportHeader As ReportHeaderBand, ByVal pageHeader As PageHeaderBand,
                             ByVal reportFooter As ReportFooterBand)
            ' The 40-unit margin bands match the 40-unit Margins set below.
            Dim top As New TopMarginBand() With {.HeightF = 40}
            Dim bottom As New BottomMarginBand() With {.HeightF = 40}
            Dim pi As New XRPageInfo()
            pi.LocationFloat = New DevExpress.Utils.PointFloat(0, 5)
            ' The width 1089 is the page width 1169 less the two 40-unit margins, so the page
            ' number is centred across the printable width.
            pi.SizeF = New SizeF(1089, 20)
            pi.TextAlignment = TextAlignment.MiddleCenter
            pi.Font = New Font("Times New Roman", 9.0!)
            bottom.Controls.Add(pi)
            ' Each band starts at height 0 so that AddRow and AddLabel size it to its contents.
            ' The callers then add extra space by setting HeightF afterwards.
            detail.HeightF = 0
            reportHeader.HeightF = 0
            pageHeader.HeightF = 0
            reportFooter.HeightF = 0
            rpt.Bands.AddRange(New Band() {top, reportHeader, pageHeader, detail, reportFooter, bottom})
            rpt.PaperKind = System.Drawing.Printing.PaperKind.A4
            rpt.Landscape = True
            ' The page is 1169 by 827 hundredths of an inch, which is A4 on its side.
            rpt.PageWidth = 1169
            rpt.PageHeight = 827
            rpt.Margins = New System.Drawing.Printing.Margins(40, 40, 40, 40)
            rpt.Font = New Font("Times New Roman", 10.0!)
        End Sub

        ''' <summary>The two heading lines at the top left and the signing line at the bottom right.</summary>
        Friend Sub AddHeadings(ByVal reportHeader As ReportHeaderBand, ByVal reportFooter As ReportFooterBand)
            AddLabel(reportHeader, Admission_TuyenSinh.mdlCommon.gTieu_de_ten_bo, 0, 0, 420, 20, New Font("Times New Roman", 11.0!))
            AddLabel(reportHeader, Admission_TuyenSinh.mdlCommon.gTieu_de_ten_truong, 0, 20, 420, 20, New Font("Times New Roman", 11.0!, FontStyle.Bold))
            ' The signing block starts at x 689 and is 400 wide, so it ends at 1089, the right
            ' edge of the printable width.
            AddLabel(reportFooter, Admission_TuyenSinh.mdlCommon.GetReportDate_Empty(), 689, 15, 400, 20, New Font("Times New Roman", 11.0!, FontStyle.Italic))
            AddLabel(reportFooter, "NGƯỜI LẬP BIỂU", 689, 35, 400, 20, New Font("Times New Roman", 11.0!, FontStyle.Bold))
            ' This fixed height replaces the 55 the two labels grew the footer to, and leaves room
            ' to sign below the label.
            reportFooter.HeightF = 120
        End Sub
    End Module
End Namespace
