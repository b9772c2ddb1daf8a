' Stands in for the maker's KeHoachTuan_BLL (the weeks of a yearly BSKT plan, table BSKT_KeHoachTuan),
' with only the members the program calls.
Imports System.Data.SqlClient

Namespace ESS.Bussines

    ''' <summary>One week of a plan: a row of BSKT_KeHoachTuan.</summary>
    Public Class KeHoachTuanInfo
        Public Property ID_kh_tuan As Integer
        Public Property ID_kh As Integer
        Public Property Tuan_thu As Integer
        Public Property Tu_ngay As Date
        Public Property Den_ngay As Date
    End Class

    Public Class KeHoachTuan_BLL
        Private mList As New List(Of KeHoachTuanInfo)

        Public Sub New()
        End Sub

        ''' <summary>Loads the weeks of plan ID_kh, in week order.</summary>
        Public Sub New(ByVal ID_kh As Integer)
            For Each dr As DataRow In Load_KeHoachTuan_List(ID_kh).Rows
                Dim w As New KeHoachTuanInfo
                w.ID_kh_tuan = dr("ID_kh_tuan")
                w.ID_kh = dr("ID_kh")
                w.Tuan_thu = dr("Tuan_thu")
                If Not IsDBNull(dr("Tu_ngay")) Then w.Tu_ngay = dr("Tu_ngay")
                If Not IsDBNull(dr("Den_ngay")) Then w.Den_ngay = dr("Den_ngay")
                mList.Add(w)
            Next
        End Sub

        Public Function Load_KeHoachTuan_List(ByVal ID_kh As Integer) As DataTable
            Return LibSql.Table("SELECT ID_kh_tuan, ID_kh, Tuan_thu, Tu_ngay, Den_ngay FROM BSKT_KeHoachTuan WHERE ID_kh = @ID_kh ORDER BY Tuan_thu, Tu_ngay",
                                 LibSql.P("@ID_kh", ID_kh))
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public ReadOnly Property KeHoachTuan(ByVal index As Integer) As KeHoachTuanInfo
            Get
                Return mList(index)
            End Get
        End Property
    End Class

End Namespace
