''' <summary>
''' Builds a report over the given DataView: the constructor fills two title labels, a form label
''' ending in the current clock year and a signing-date label, and binds ten P-numbered controls to
''' the view's same-named columns.
''' </summary>
Public Class rpt_TORSATRA_ToChucThi_BangDiem_Phach_A3Ngang
    Dim count As Integer = 0
    Sub New(ByVal dv As DataView, Optional ByVal Tieu_de1 As String = "", Optional ByVal Tieu_de2 As String = "", Optional ByVal Tieu_de3 As String = "", Optional ByVal Tieu_de4 As String = "", Optional ByVal Tieu_de5 As String = "", Optional ByVal Tieu_de6 As String = "", Optional ByVal Tieu_de7 As String = "")
        InitializeComponent()
        Me.Tieu_de1.Text = Tieu_de1
        Me.Tieu_de2.Text = Tieu_de2
        Me.lblBieu_Nam.Text = "Biểu 03/TS/" + DateTime.Now.Year.ToString
        ' DataSource must be set before binding() runs, because each binding reads Me.DataSource
        ' rather than dv.
        Me.DataSource = dv
        binding()
        Me.Tieu_de_ngay_ky.Text = GetReportDate_Empty()
    End Sub
    Sub binding()
        ' Each control's Text is bound to the column with its own name, so the view must carry
        ' those columns.
        Me.P11.DataBindings.Add("Text", Me.DataSource, "P11")
        Me.P12.DataBindings.Add("Text", Me.DataSource, "P12")
        Me.P13.DataBindings.Add("Text", Me.DataSource, "P13")
        Me.P14.DataBindings.Add("Text", Me.DataSource, "P14")
        Me.P16.DataBindings.Add("Text", Me.DataSource, "P16")
        Me.P21.DataBindings.Add("Text", Me.DataSource, "P21")
        Me.P22.DataBindings.Add("Text", Me.DataSource, "P22")
        Me.P23.DataBindings.Add("Text", Me.DataSource, "P23")
        Me.P24.DataBindings.Add("Text", Me.DataSource, "P24")
        Me.P26.DataBindings.Add("Text", Me.DataSource, "P26")
    End Sub

End Class
