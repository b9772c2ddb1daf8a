Partial Class frmXepThoiKhoaBieu
    ''' <summary>
    ''' The tool strip is laid out right to left (RightToLeft = Yes) so that its buttons sit at the right end,
    ''' clear of the year and round inputs on its left; Mono's tool strip ignores RightToLeft.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AlignRightToLeftToolStrips(Me)
    End Sub
End Class
