''' <summary>
''' Lets the user tick specialisations in a grid and returns the ticked IDs as a comma-separated
''' string. Each constructor fills the grid from its own source: a caller's table that is filtered
''' and pre-ticked, a caller's table as given, or a fresh query in which every row starts unticked.
''' The select-all box and the choose button both work on the grid view's DataView. The choose
''' button appends the ticked IDs to ID_chuyen_nganhs, sets Tag to 1 and closes the form, so callers
''' should read the property only when Tag is 1.
''' </summary>
Public Class frmESS_ChonChuyenNganh
    Private mID_chuyen_nganhs As String = ""
    Public Sub New(ByVal dtChuyenNganh As DataTable, ByVal ID_chuyen_nganh As Integer, ByVal ID_chuyen_nganhs As String)
        MyBase.New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Dim dv As DataView = dtChuyenNganh.DefaultView
        ' Keeps only rows with isSauDaiHoc = 1 and drops the caller's own specialisation. The
        ' filter is set on the table's DefaultView, so it also applies when the grid binds to the
        ' table below.
        dv.RowFilter = "isSauDaiHoc=1 AND ID_chuyen_nganh <> " & ID_chuyen_nganh
        If ID_chuyen_nganhs <> "" Then
            For i As Integer = 0 To dv.Count - 1
                ' This is an exact string match on comma-split parts. For "3,5", only rows 3 and 5
                ' are ticked, and only among the filtered rows. With "3, 5", the part " 5" matches
                ' nothing. The tick is written into the caller's table.
                If ID_chuyen_nganhs.Split(",").Contains(CStr(dv(i)("ID_chuyen_nganh"))) Then
                    dv(i)("Chon") = 1
                End If
            Next
        End If
        grcDanhSach.DataSource = dv.Table
    End Sub

    Public Sub New(ByVal dtChuyenNganh As DataTable)
        MyBase.New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        grcDanhSach.DataSource = dtChuyenNganh
    End Sub

    Public Sub New()
        MyBase.New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Dim _DanhMuc_Bussines As New ESS.Bussines.DanhMuc_Bussines
        Dim sSQL As String
        ' Converting 0 to BIT gives every row an unticked boolean Chon column for the checkbox.
        sSQL = "Select Convert(BIT,0) Chon, ID_chuyen_nganh,Chuyen_nganh , Ma_chuyen_nganh " &
            "FROM dmChuyenNganh ORDER BY Ma_chuyen_nganh"
        Dim dtDanhMuc As DataTable = _DanhMuc_Bussines.LoadDanhMuc(sSQL)

        grcDanhSach.DataSource = dtDanhMuc
    End Sub

    Public Property ID_chuyen_nganhs() As String
        Get
            Return mID_chuyen_nganhs
        End Get
        Set(ByVal Value As String)
            mID_chuyen_nganhs = Value
        End Set
    End Property

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdChon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChon.Click
        Try
            ' If the view's source is not a DataView, the cast fails and the Catch below shows the
            ' message.
            Dim dv As DataView = grvDanhSach.DataSource
            ' Starts from the current property value, so new IDs are appended. For example, "3"
            ' plus ticked 5 and 7 gives "3,5,7".
            Dim sIDs As String = Me.ID_chuyen_nganhs
            For i As Integer = 0 To dv.Count - 1
                If dv(i)("Chon") Then
                    sIDs = IIf(sIDs <> "", sIDs & ",", sIDs) & dv(i)("ID_chuyen_nganh")
                End If
            Next
            Me.ID_chuyen_nganhs = sIDs

            'lay nganh
            Me.Tag = 1
            Me.Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub chkChonTatCa_CheckedChanged(sender As Object, e As EventArgs) Handles chkChonTatCa.CheckedChanged
        Dim dv As DataView = grvDanhSach.DataSource
        For i As Integer = 0 To dv.Count - 1
            ' Only rows visible through the current view are ticked or cleared.
            dv(i)("Chon") = chkChonTatCa.Checked
        Next
    End Sub
End Class
