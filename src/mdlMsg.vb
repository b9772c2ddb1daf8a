''' <summary>
''' Message helpers the screens call as mdlMsg.Thongbao or unqualified Thongbao.
''' </summary>
Public Module mdlMsg

    ''' <summary>
    ''' Answers instead of the message box when set (tests set it; the program never does).
    ''' </summary>
    Public MessageAnswer As Func(Of String, MsgBoxStyle, MsgBoxResult)

    Public Function Thongbao(ByVal strMessage As String, Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.Information, Optional ByVal Title As String = "Thông báo", Optional ByVal Align As ContentAlignment = ContentAlignment.MiddleCenter) As MsgBoxResult
        If MessageAnswer IsNot Nothing Then Return MessageAnswer(strMessage, Style)
        Return MsgBox(strMessage, Style, Title)
    End Function

End Module
