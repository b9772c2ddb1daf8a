' Stands in for the data helpers of the maker's business classes: the lib classes inherit these (or call
' them as LibSql.X) and run their SQL through ESSConnect.Connect with values passed as parameters (a base class, so that
' other helper modules of the namespace with the same member names don't clash).
Imports System.Data.SqlClient

Namespace ESS.Bussines
    Public MustInherit Class LibSql
        ''' <summary>A parameter with its SQL type, so a DBNull value still reaches the server typed.</summary>
        Friend Shared Function P(ByVal Name As String, ByVal Value As Object, Optional ByVal Type As SqlDbType = SqlDbType.Variant) As SqlParameter
            Dim prm As New SqlParameter(Name, If(Value, DBNull.Value))
            If Type <> SqlDbType.Variant Then prm.SqlDbType = Type
            Return prm
        End Function

        Friend Shared Function Table(ByVal Sql As String, ByVal ParamArray Params() As SqlParameter) As DataTable
            Return ESSConnect.Connect.SelectTable(Sql, Params)
        End Function

        Friend Shared Sub Exec(ByVal Sql As String, ByVal ParamArray Params() As SqlParameter)
            ESSConnect.Connect.Execute(Sql, Params)
        End Sub

        Friend Shared Function Scalar(ByVal Sql As String, ByVal ParamArray Params() As SqlParameter) As Object
            Return ESSConnect.Connect.ExecuteScalar(Sql, Params)
        End Function

        ''' <summary>
        ''' Adds Ho_dem (family and middle names) and Ten (the given name, the last word of Ho_ten)
        ''' to a list of candidates, as the lists show and sort them; returns the list.
        ''' </summary>
        Friend Shared Function AddHoDemTen(ByVal dt As DataTable) As DataTable
            If Not dt.Columns.Contains("Ho_dem") Then dt.Columns.Add("Ho_dem", GetType(String))
            If Not dt.Columns.Contains("Ten") Then dt.Columns.Add("Ten", GetType(String))
            For Each dr As DataRow In dt.Rows
                Dim Ho_ten As String = dr("Ho_ten").ToString.Trim
                Dim i As Integer = Ho_ten.LastIndexOf(" "c)
                dr("Ten") = Ho_ten.Substring(i + 1)
                dr("Ho_dem") = If(i > 0, Ho_ten.Substring(0, i), "")
            Next
            Return dt
        End Function

        ''' <summary>Numbers the rows 1, 2, ... in a STT column, in the order the list has.</summary>
        Friend Shared Sub AddSTT(ByVal dt As DataTable)
            If Not dt.Columns.Contains("STT") Then dt.Columns.Add("STT", GetType(Integer))
            For i As Integer = 0 To dt.Rows.Count - 1
                dt.Rows(i)("STT") = i + 1
            Next
        End Sub
    End Class
End Namespace
