''' <summary>
''' A stage of a plan course: the weeks Tu_tuan..Den_tuan that share one week value (periods "LT" or
''' "LT/TH"), as GetDanhSachGiaiDoan of the course-plan screen lists them.
''' </summary>
Public Class Giai_doan
    Public Property Tu_tuan As Integer
    Public Property Den_tuan As Integer
    Public Property Gia_tri As Object

    Public Sub New(ByVal Tu_tuan As Integer, ByVal Den_tuan As Integer, ByVal Gia_tri As Object)
        Me.Tu_tuan = Tu_tuan
        Me.Den_tuan = Den_tuan
        Me.Gia_tri = Gia_tri
    End Sub

    ''' <summary>The periods a week of the stage holds: "3/2" gives 5, "4" gives 4.</summary>
    Public ReadOnly Property So_tiet As Integer
        Get
            Dim n As Integer = 0
            For Each s As String In Convert.ToString(Gia_tri).Split("/"c)
                If IsNumeric(s) Then n += CInt(s)
            Next
            Return n
        End Get
    End Property
End Class
