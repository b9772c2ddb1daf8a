' Modal dialog for editing three integer percentages. The caller passes current values through the
' shadowed ShowDialog, Load copies them into text boxes, and Save validates them, writes them back
' to the properties and sets Tag to 1 before closing. After ShowDialog returns, the caller can
' check Tag and read the properties; the other button closes without changing them.
Imports ESS.Utilities

Public Class frmESS_ThietLapTyLe
    Dim _Phan_tram_diem_kt As Integer = 0
    Dim _Phan_tram_diem_cc As Integer = 0
    Dim _Phan_tram_tp As Integer = 0
    Public Property Phan_tram_diem_kt() As Integer
        Get
            Return CInt(_Phan_tram_diem_kt)
        End Get
        Set(ByVal Value As Integer)
            _Phan_tram_diem_kt = Value
        End Set
    End Property
    Public Property Phan_tram_diem_cc() As Integer
        Get
            Return CInt(_Phan_tram_diem_cc)
        End Get
        Set(ByVal Value As Integer)
            _Phan_tram_diem_cc = Value
        End Set
    End Property
    Public Property Phan_tram_tp() As Integer
        Get
            Return CInt(_Phan_tram_tp)
        End Get
        Set(ByVal Value As Integer)
            _Phan_tram_tp = Value
        End Set
    End Property
    ''' <summary>
    ''' The values must be stored before MyBase.ShowDialog, because Load runs inside that call and
    ''' reads them.
    ''' </summary>
    Public Shadows Sub ShowDialog(ByVal Phan_tram_diem_cc As Integer, ByVal Phan_tram_diem_kt As Integer, ByVal Phan_tram_tp As Integer)
        Me.Phan_tram_diem_cc = Phan_tram_diem_cc
        Me.Phan_tram_diem_kt = Phan_tram_diem_kt
        Me.Phan_tram_tp = Phan_tram_tp
        MyBase.ShowDialog()
    End Sub
    Private Sub frmESS_ThietLapTyLe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPhan_tram_diem_CC.Text = CStr(Me.Phan_tram_diem_cc)
        txtPhan_tram_diem_KT.Text = CStr(Me.Phan_tram_diem_kt)
        txtPhan_tram_tp.Text = CStr(Me.Phan_tram_tp)
    End Sub
    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Me.Close()
    End Sub
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            ' IsNumeric accepts text such as "12.5", which CInt later rounds to 12; a value too
            ' large for Integer makes CInt throw, which lands in the Catch below.
            If Not IsNumeric(txtPhan_tram_diem_CC.Text) Or Not IsNumeric(txtPhan_tram_diem_KT.Text) Or Not IsNumeric(txtPhan_tram_tp.Text) Then
                Thongbao("Vui lòng nhập đầy đủ thông tin", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            ' Only the first two values are capped as a pair: 40 and 70 give 110 and are rejected.
            ' Negative values pass both checks.
            If CInt(txtPhan_tram_diem_CC.Text) + CInt(txtPhan_tram_diem_KT.Text) > 100 Then
                Thongbao("Phần trăm 2 đầu điểm KT, CC Không được vượt quá 100", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            If CInt(txtPhan_tram_tp.Text) > 100 Then
                Thongbao("Phần trăm Điểm TP Không được vượt quá 100", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            Phan_tram_diem_cc = CInt(txtPhan_tram_diem_CC.Text)
            Phan_tram_diem_kt = CInt(txtPhan_tram_diem_KT.Text)

            Phan_tram_tp = CInt(txtPhan_tram_tp.Text)

            ' Tag is set only on this path, so it tells the caller the values were accepted.
            Me.Tag = 1
            Me.Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
