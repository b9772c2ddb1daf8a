' Lays out a DevExpress report of candidates' converted scores with one score column per exam
' subject. The constructor fills the header texts, sets a table copy of the data view as the data
' source, and then calls binding. Binding wires the fixed fields and, when a subject view is
' given, splits the header and number cells into equal-width labels, one per subject row. The two
' BeforePrint handlers share a counter that numbers the detail rows.
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Public Class rpt_PRITERA_MARK_ToChucThi_KetQuaDiemTuyenSinh_TongHop
    Dim count As Integer = 0
    Dim dvMon As DataView
    Public Sub New(ByVal dv As DataView,
                   ByVal _dvMon As DataView,
                  Optional ByVal Tieu_de1 As String = "",
                  Optional ByVal Tieu_de2 As String = "",
                  Optional ByVal Tieu_de3 As String = "",
                  Optional ByVal Tieu_de4 As String = "",
                  Optional ByVal Tieu_de5 As String = "",
                  Optional ByVal Tieu_de6 As String = "",
                  Optional ByVal Tieu_de7 As String = "")
        InitializeComponent()
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Me.Tieu_de3.Text = Tieu_de3
        Me.Tieu_de4.Text = Tieu_de4
        Me.Tieu_de5.Text = Tieu_de5
        Me.Tieu_de_ngay_ky.Text = GetReportDate_Empty()
        ' Binding reads Me.DataSource, so it has to run after this assignment.
        Me.DataSource = dv.ToTable
        dvMon = _dvMon
        Call binding()

    End Sub
    Sub binding()

        Me.Ho_dem.DataBindings.Add("Text", Me.DataSource, "Ho_dem")
        Me.Ten.DataBindings.Add("Text", Me.DataSource, "Ten")
        Me.Ngay_sinh.DataBindings.Add("Text", Me.DataSource, "Ngay_sinh", "{0:dd/MM/yyyy}")
        Me.SBD.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Me.CMND.DataBindings.Add("Text", Me.DataSource, "CMND")
        Me.Diem_mon.DataBindings.Add("Text", Me.DataSource, "Diem_quy_doi", "{0:n2}")
        Me.So_phach.DataBindings.Add("Text", Me.DataSource, "So_phach")
        Me.Ghi_chu.DataBindings.Add("Text", Me.DataSource, "Ghi_chu")

        If dvMon IsNot Nothing Then
            ' This holds the last index, so dividing by Count_mon + 1 divides by the subject
            ' count.
            Dim Count_mon As Integer = dvMon.Count - 1

            Dim QuyDiem As String = "("
            Dim load_col As Integer = 0
            ' With a HeadLabel 300 wide and 3 subjects, each label is 100 wide and is placed at x
            ' 0, 100 and 200. Point converts these coordinates to whole numbers.
            Dim XrLabel_w As Double = Me.HeadLabel.WidthF / (Count_mon + 1)
            For i As Integer = 0 To dvMon.Count - 1
                load_col = load_col + 1
                Dim MonThi As XRLabel

                MonThi = New XRLabel()
                MonThi.Text = dvMon(i).Row.Item("Ky_hieu").ToString
                MonThi.WidthF = XrLabel_w
                MonThi.HeightF = Me.HeadLabel.HeightF
                Dim adr As Point = New Point((load_col - 1) * XrLabel_w, 0)
                MonThi.LocationF = adr
                MonThi.TextAlignment = TextAlignment.MiddleCenter
                MonThi.Borders = BorderSide.Right
                Me.HeadLabel.Controls.Add(MonThi)
                ' Only the last subject label drops its right border.
                If load_col - 1 = Count_mon Then
                    MonThi.Borders = BorderSide.None
                End If
                MonThi.Angle = 0
                ' For subjects A, B and C this builds "(A+B+C)", and the header then reads
                ' "(A+B+C)/3". An empty subject view adds no labels and gives "(/0".
                If i = dvMon.Count - 1 Then
                    QuyDiem = QuyDiem & dvMon(i).Row.Item("Ky_hieu").ToString & ")"
                Else
                    QuyDiem = QuyDiem & dvMon(i).Row.Item("Ky_hieu").ToString & "+"
                End If
            Next

            Me.HeadQuyDiem.Text = QuyDiem & "/" & dvMon.Count.ToString


            Dim XrLabel_w_number As Double = Me.HeadNumber.WidthF / (Count_mon + 1)
            load_col = 0
            For i As Integer = 0 To dvMon.Count - 1
                load_col = load_col + 1
                Dim XrLabelDiem As XRLabel
                XrLabelDiem = New XRLabel()
                XrLabelDiem.WidthF = XrLabel_w_number
                XrLabelDiem.HeightF = Me.HeadNumber.HeightF
                Dim adr As Point = New Point((load_col - 1) * XrLabel_w_number, 0)
                XrLabelDiem.LocationF = adr
                XrLabelDiem.Borders = BorderSide.Right
                If load_col - 1 = Count_mon Then
                    XrLabelDiem.Borders = BorderSide.None
                End If

                ' Each score label binds to a column named from the subject ID, so ID 5 needs a
                ' "Mon_thi5" column in the data table. Scores show with two decimals.
                XrLabelDiem.DataBindings.Add("Text", DataSource, "Mon_thi" & dvMon(i).Row.Item("ID_mon"), "{0:n2}")
                XrLabelDiem.TextAlignment = TextAlignment.MiddleCenter
                Me.HeadNumber.Controls.Add(XrLabelDiem)
            Next
        End If


    End Sub

    Private Sub Report_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint
        ' Resetting at report start makes each print or preview number rows from 1.
        count = 0
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Detail.BeforePrint
        ' The counter rises once per detail row, so TT shows 1, 2, 3 in print order.
        count = count + 1
        TT.Text = count
    End Sub
End Class
