''' <summary>
''' Binds two controls' Text to same-named DataSource columns; call after setting DataSource.
''' </summary>
Public Class rptPhieuAnhDuThi_TORSATRA_A3_Sub

    Public Sub Binding()
        Me.So_bao_danh.DataBindings.Add("Text", Me.DataSource, "So_bao_danh")
        Me.Ho_ten.DataBindings.Add("Text", Me.DataSource, "Ho_ten")

    End Sub
End Class
