Imports DevExpress.XtraReports.UI

''' <summary>
''' What the reports and the screens that print them read from mdlCommon: the heading texts, the
''' signature image, the signing-date line, the name case helper and the preview call.
''' </summary>
Partial Module mdlCommon

    ''' <summary>The ministry (upper) heading line the reports print; filled at start and by some screens.</summary>
    Public gTieu_de_ten_bo As String = ""
    ''' <summary>The school / council heading line the reports print; filled at start and by some screens.</summary>
    Public gTieu_de_ten_truong As String = ""
    ''' <summary>Path of the signature image the exam cards print; empty prints none.</summary>
    Public filePath_Img_ChuKySo As String = ""

    ''' <summary>Shows the report in the print preview (bPrintDirect = True sends it to the printer instead).</summary>
    Public Sub PrintXtraReport(ByVal rpt As XtraReport, ByVal bPrintDirect As Boolean)
        If rpt Is Nothing Then Exit Sub
        rpt.CreateDocument()
        If bPrintDirect Then
            rpt.Print()
        Else
            rpt.ShowPreview()
        End If
    End Sub

    ''' <summary>The signing-date line with the day and month left blank to be filled in by hand.</summary>
    Public Function GetReportDate_Empty() As String
        Return "Ngày ...... tháng ...... năm " & Date.Now.Year.ToString
    End Function

    ''' <summary>Each word with a capital first letter and the rest lower case ("HÀ NỘI" gives "Hà Nội").</summary>
    Public Function ConvertToUper_Firt(ByVal str As String) As String
        If String.IsNullOrEmpty(str) Then Return ""
        Dim chars() As Char = str.ToLower().ToCharArray()
        Dim startOfWord As Boolean = True
        For i As Integer = 0 To chars.Length - 1
            If Char.IsWhiteSpace(chars(i)) Then
                startOfWord = True
            ElseIf startOfWord Then
                chars(i) = Char.ToUpper(chars(i))
                startOfWord = False
            End If
        Next
        Return New String(chars)
    End Function

End Module
