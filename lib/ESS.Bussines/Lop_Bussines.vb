' Stands in for the maker's ESS.Bussines.Lop_Bussines: the same class as TELVILIO.Bussines.Lop_Bussines
' (lib/TELVILIO.Bussines/Lop_Bussines.vb, where its members are written).
Namespace ESS.Bussines
    Partial Public Class Lop_Bussines
        Inherits TELVILIO.Bussines.Lop_Bussines
    End Class
End Namespace
