' Stands in for the maker's DanhMuc_Bussines (catalogue queries), which the program names both
' TELVILIO.Bussines.DanhMuc_Bussines and ESS.Bussines.DanhMuc_Bussines.
'
' One class under two names. .NET has no type alias that another assembly's code can use, so the
' class is written once here, and ESS.Bussines.DanhMuc_Bussines (lib/ESS.Bussines/DanhMuc_Bussines.vb)
' inherits it and adds nothing but its constructors. A variable typed with either name accepts
' New ESS.Bussines.DanhMuc_Bussines, and both names reach every member written here.
' The same pattern serves DanhSachThiSinh_Bussines and Lop_Bussines: write the members in
' Namespace TELVILIO.Bussines (Partial Public Class X), and in Namespace ESS.Bussines write only
'     Partial Public Class X
'         Inherits TELVILIO.Bussines.X
'         Public Sub New(...)      ' one per constructor, each calling MyBase.New(...)
' Members added in Namespace ESS.Bussines are seen only through the ESS name.
Namespace TELVILIO.Bussines
    Partial Public Class DanhMuc_Bussines
        Public Sub New()
        End Sub

        ''' <summary>Runs a T-SQL query and returns its rows.</summary>
        Public Function LoadDanhMuc(ByVal sql As String) As DataTable
            Return ESSConnect.Connect.SelectTable(sql)
        End Function

        ''' <summary>Runs a T-SQL query and returns its rows (the name the exam screens use).</summary>
        Public Function DanhMuc_Load(ByVal sql As String) As DataTable
            Return ESSConnect.Connect.SelectTable(sql)
        End Function

        ''' <summary>Runs T-SQL statements (INSERT/UPDATE/DELETE, IF ... BEGIN ... END) and returns the rows they changed.</summary>
        Public Function Execute(ByVal sql As String) As Integer
            Return ESSConnect.Connect.Execute(sql)
        End Function
    End Class
End Namespace
