''' <summary>
''' Binding ties two controls' Text to same-named fields of the DataSource current when it is
''' called.
''' </summary>
Public Class rptPhieuAnhDuThi_TORSATRA_Sub
    Public Sub Binding()

        So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")

    End Sub
End Class
