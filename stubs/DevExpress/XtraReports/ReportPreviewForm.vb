' Stand-in for DevExpress XtraReports 15.1 (a renderer can't be had here): the print preview window
' that ShowPreview / ShowPreviewDialog open. It previews the report's PrintDocument in a Windows
' Forms PrintPreviewControl; where no printer is installed (the preview control then can't start a
' print job) it shows the same pages drawn on screen, one after another.
Imports System.Drawing.Printing

Namespace DevExpress.XtraReports.UI

    Friend Class ReportPreviewForm
        Inherits Form

        Private ReadOnly mReport As XtraReport
        Private ReadOnly mDocument As PrintDocument
        Private ReadOnly mPreview As PrintPreviewControl
        Private ReadOnly mPages As PagesView
        Private ReadOnly mPageLabel As New ToolStripLabel()

        Public Sub New(ByVal report As XtraReport)
            mReport = report
            mDocument = report.CreatePrintDocument()
            Text = "Print Preview - " & mDocument.DocumentName
            Width = 1000
            Height = 760
            StartPosition = FormStartPosition.CenterScreen
            Dim bar As New ToolStrip()
            Dim btnPrint As New ToolStripButton("In (Print)...")
            AddHandler btnPrint.Click, AddressOf PrintClick
            Dim btnPrev As New ToolStripButton("<")
            Dim btnNext As New ToolStripButton(">")
            Dim btnZoomIn As New ToolStripButton("+")
            Dim btnZoomOut As New ToolStripButton("-")
            Dim btnClose As New ToolStripButton("Đóng (Close)")
            AddHandler btnClose.Click, Sub() Close()
            ' The toolbar offers only printing, page stepping, zoom and close, while the
            ' DevExpress print preview window also has commands such as page setup and export to
            ' other file formats.
            bar.Items.AddRange(New ToolStripItem() {btnPrint, New ToolStripSeparator(), btnPrev, mPageLabel, btnNext,
                                                    New ToolStripSeparator(), btnZoomOut, btnZoomIn, New ToolStripSeparator(), btnClose})
            Dim hasPrinter As Boolean = False
            Try
                hasPrinter = mDocument.PrinterSettings.IsValid AndAlso PrinterSettings.InstalledPrinters.Count > 0
            Catch ex As Exception
                hasPrinter = False
            End Try
            If hasPrinter Then
                mPreview = New PrintPreviewControl With {.Dock = DockStyle.Fill, .Document = mDocument, .AutoZoom = True}
                Controls.Add(mPreview)
                AddHandler btnPrev.Click, Sub()
                                              If mPreview.StartPage > 0 Then mPreview.StartPage -= 1
                                              ShowPage()
                                          End Sub
                AddHandler btnNext.Click, Sub()
                                              If mPreview.StartPage < mReport.Pages.Count - 1 Then mPreview.StartPage += 1
                                              ShowPage()
                                          End Sub
                AddHandler btnZoomIn.Click, Sub() mPreview.Zoom *= 1.25
                AddHandler btnZoomOut.Click, Sub() mPreview.Zoom /= 1.25
            Else
                mPages = New PagesView(mReport) With {.Dock = DockStyle.Fill}
                Controls.Add(mPages)
                AddHandler btnPrev.Click, Sub()
                                              mPages.GoToPage(mPages.CurrentPage - 1)
                                              ShowPage()
                                          End Sub
                AddHandler btnNext.Click, Sub()
                                              mPages.GoToPage(mPages.CurrentPage + 1)
                                              ShowPage()
                                          End Sub
                AddHandler btnZoomIn.Click, Sub() mPages.Zoom *= 1.25!
                AddHandler btnZoomOut.Click, Sub() mPages.Zoom /= 1.25!
                AddHandler mPages.Scroll, Sub() ShowPage()
            End If
            Controls.Add(bar)
            ShowPage()
        End Sub

        Private Sub ShowPage()
            Dim n As Integer = If(mPreview IsNot Nothing, mPreview.StartPage, If(mPages IsNot Nothing, mPages.CurrentPage, 0))
            mPageLabel.Text = String.Format("{0} / {1}", n + 1, mReport.Pages.Count)
        End Sub

        Private Sub PrintClick(ByVal sender As Object, ByVal e As EventArgs)
            Try
                Using dlg As New PrintDialog With {.Document = mDocument, .UseEXDialog = True}
                    If dlg.ShowDialog(Me) = DialogResult.OK Then mDocument.Print()
                End Using
            Catch ex As Exception
                MessageBox.Show(Me, ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Try
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mDocument.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>The document's pages drawn one under another on a grey background, scrollable.</summary>
    Friend Class PagesView
        Inherits ScrollableControl

        Private ReadOnly mReport As XtraReport
        Private mZoom As Single = 1.0!
        Private Const Gap As Integer = 16

        Public Sub New(ByVal report As XtraReport)
            mReport = report
            DoubleBuffered = True
            AutoScroll = True
            BackColor = Color.DarkGray
            UpdateSize()
        End Sub

        Public Property Zoom As Single
            Get
                Return mZoom
            End Get
            Set(value As Single)
                mZoom = Math.Max(0.2!, Math.Min(5.0!, value))
                UpdateSize()
                Invalidate()
            End Set
        End Property

        Private Function PageTop(ByVal index As Integer) As Integer
            Dim y As Integer = Gap
            For i As Integer = 0 To index - 1
                y += CInt(mReport.Pages(i).PageHeight * mZoom) + Gap
            Next
            Return y
        End Function

        Private Sub UpdateSize()
            Dim w As Integer = 0
            For Each p In mReport.Pages
                w = Math.Max(w, CInt(p.PageWidth * mZoom))
            Next
            AutoScrollMinSize = New Size(w + 2 * Gap, PageTop(mReport.Pages.Count))
        End Sub

        Public ReadOnly Property CurrentPage As Integer
            Get
                Dim top As Integer = -AutoScrollPosition.Y
                For i As Integer = mReport.Pages.Count - 1 To 0 Step -1
                    If PageTop(i) <= top + Gap Then Return i
                Next
                Return 0
            End Get
        End Property

        Public Sub GoToPage(ByVal index As Integer)
            If mReport.Pages.Count = 0 Then Return
            index = Math.Max(0, Math.Min(mReport.Pages.Count - 1, index))
            AutoScrollPosition = New Point(-AutoScrollPosition.X, PageTop(index) - Gap)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            For i As Integer = 0 To mReport.Pages.Count - 1
                Dim p = mReport.Pages(i)
                Dim x As Integer = Gap + AutoScrollPosition.X
                Dim y As Integer = PageTop(i) + AutoScrollPosition.Y
                Dim w As Integer = CInt(p.PageWidth * mZoom), h As Integer = CInt(p.PageHeight * mZoom)
                If y > ClientSize.Height OrElse y + h < 0 Then Continue For
                g.FillRectangle(Brushes.White, x, y, w, h)
                g.DrawRectangle(Pens.Black, x, y, w, h)
                Dim state = g.Save()
                g.TranslateTransform(x, y)
                g.ScaleTransform(mZoom, mZoom)
                g.SetClip(New RectangleF(0, 0, p.PageWidth, p.PageHeight))
                p.Draw(g)
                g.Restore(state)
            Next
        End Sub

        Private mFitted As Boolean

        ' The first layout fits the widest page to the window width.
        Protected Overrides Sub OnLayout(ByVal levent As LayoutEventArgs)
            MyBase.OnLayout(levent)
            If mFitted OrElse ClientSize.Width < 100 OrElse mReport.Pages.Count = 0 Then Return
            mFitted = True
            Dim w As Integer = mReport.Pages.Max(Function(p) p.PageWidth)
            Zoom = CSng((ClientSize.Width - 2 * Gap - SystemInformation.VerticalScrollBarWidth) / w)
        End Sub

        Protected Overrides Sub OnScroll(ByVal se As ScrollEventArgs)
            MyBase.OnScroll(se)
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Invalidate()
        End Sub
    End Class

End Namespace
