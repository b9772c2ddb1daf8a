' Globals of mdlCommon that the course-plan screen and its periods dialog read, and its year-plan dialogs' frame.
Partial Module mdlCommon
    ''' <summary>The two colours of the screens' gradient background (top, bottom).</summary>
    Public gBgColor1 As Color = Color.FromArgb(235, 242, 250)
    Public gBgColor2 As Color = Color.FromArgb(200, 218, 240)

    ''' <summary>Makes frm a small fixed dialog: its caption and size, and one label a row (35 apart) down the left.</summary>
    Public Sub KhungHopThoai(frm As Form, caption As String, size As Size, ParamArray labels() As String)
        frm.Text = caption
        frm.Name = frm.GetType().Name
        frm.FormBorderStyle = FormBorderStyle.FixedDialog
        frm.StartPosition = FormStartPosition.CenterParent
        frm.MaximizeBox = False : frm.MinimizeBox = False
        frm.ClientSize = size
        For i = 0 To labels.Length - 1
            frm.Controls.Add(New Label With {.Text = labels(i), .Location = New Point(12, 18 + 35 * i), .AutoSize = True})
        Next
    End Sub
End Module
