' Loads up to 500 rows from SYS_SuKienNguoiDung for one Chuc_nang value, newest ID_su_kien first,
' and binds them to grcDanhSach, both when the form opens and when btnReLoad is clicked.
Imports DevExpress.XtraEditors
Imports ESSConnect

Public Class frmESS_TraLog
    Private mFunction As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(_Function As Integer)
        mFunction = _Function
        InitializeComponent()
    End Sub

    Private Sub frmESS_TraLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Load()
    End Sub

    Private Sub Load()
        ' For an Integer, Nothing equals 0, so the parameterless constructor or a passed 0 falls
        ' back to gFunctionID.
        If mFunction = Nothing Then mFunction = gFunctionID

        Dim aSQL = "SELECT TOP 500 * FROM SYS_SuKienNguoiDung WHERE Chuc_nang = " & mFunction & " AND ID_phan_he = " & CByte(32) & " ORDER BY ID_su_kien DESC" & vbTab

        Dim aTable = Connect.SelectTable(aSQL)
        grcDanhSach.DataSource = aTable
    End Sub

    Private Sub btnReLoad_Click(sender As Object, e As EventArgs) Handles btnReLoad.Click
        Call Load()
    End Sub
End Class
