' Stands in for the maker's ESS.Bussines.DanhMuc_Bussines: the same class as
' TELVILIO.Bussines.DanhMuc_Bussines (lib/TELVILIO.Bussines/DanhMuc_Bussines.vb, where its core
' LoadDanhMuc, DanhMuc_Load and Execute are written once, with the note on the pattern).
' Other files add members with Partial Public Class DanhMuc_Bussines in Namespace ESS.Bussines.
Namespace ESS.Bussines
    Partial Public Class DanhMuc_Bussines
        Inherits TELVILIO.Bussines.DanhMuc_Bussines

        Public Sub New()
            MyBase.New()
        End Sub
    End Class
End Namespace
