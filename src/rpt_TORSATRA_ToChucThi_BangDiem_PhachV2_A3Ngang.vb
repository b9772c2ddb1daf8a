''' <summary>
''' Builds a report from the given DataView, filling the first two title labels, a form label ending
''' in the current year, and a signing-date label, then binding twelve fields to same-named columns;
''' the data source must be assigned before binding runs.
''' </summary>
Public Class rpt_TORSATRA_ToChucThi_BangDiem_PhachV2_A3Ngang
    Dim count As Integer = 0
    Public Sub New(ByVal dv As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "",
                   Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "",
                   Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "",
                   Optional ByVal Tieu_de7 As String = "")
        InitializeComponent()
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Me.lblBieu_Nam.Text = "Biểu 04/TS/" & DateTime.Now.Year
        ' Must precede binding(), which passes Me.DataSource to every binding.
        Me.DataSource = dv
        binding()
        Me.Tieu_de_ngay_ky.Text = GetReportDate_Empty()
    End Sub
    ''' <summary>
    ''' Each label's Text is bound to the column of its own name, so the view needs columns P11 to
    ''' P16 and P21 to P26.
    ''' </summary>
    Sub binding()
        Me.P11.DataBindings.Add("Text", Me.DataSource, "P11")
        Me.P12.DataBindings.Add("Text", Me.DataSource, "P12")
        Me.P13.DataBindings.Add("Text", Me.DataSource, "P13")
        Me.P14.DataBindings.Add("Text", Me.DataSource, "P14")
        Me.P15.DataBindings.Add("Text", Me.DataSource, "P15")
        Me.P16.DataBindings.Add("Text", Me.DataSource, "P16")
        Me.P21.DataBindings.Add("Text", Me.DataSource, "P21")
        Me.P22.DataBindings.Add("Text", Me.DataSource, "P22")
        Me.P23.DataBindings.Add("Text", Me.DataSource, "P23")
        Me.P24.DataBindings.Add("Text", Me.DataSource, "P24")
        Me.P25.DataBindings.Add("Text", Me.DataSource, "P25")
        Me.P26.DataBindings.Add("Text", Me.DataSource, "P26")
    End Sub
End Class
