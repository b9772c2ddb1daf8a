Partial Class frmXepThoiKhoaBieu
    ''' <summary>
    ''' The tool strip is laid out right to left (RightToLeft = Yes) so that its buttons sit at the right end,
    ''' clear of the year and round inputs on its left; Mono's tool strip ignores RightToLeft, so the items are
    ''' aligned to the right explicitly.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        For Each item As ToolStripItem In ToolStrip1.Items
            item.Alignment = ToolStripItemAlignment.Right
        Next
    End Sub
End Class
