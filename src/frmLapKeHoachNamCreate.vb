Imports ESS.Bussines

''' <summary>
''' Creates the plan of an admission round: its weeks and one plan course per course and major of the
''' round. The caller reads OK, ID_kh and Nam_hoc.
''' </summary>
Public Class frmLapKeHoachNamCreate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are built in code at fixed pixel positions; the two buttons share the row at y
    ''' 160, below the four inputs.
    ''' </summary>
    Friend WithEvents cmbNam As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(130, 15), .Size = New Size(250, 25), .Name = "cmbNam"}
    Friend WithEvents cmbID_dot_tuyen As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(130, 50), .Size = New Size(250, 25), .Name = "cmbID_dot_tuyen"}
    Friend WithEvents dtpTu_ngay As New DateTimePicker With {.Format = DateTimePickerFormat.Custom, .CustomFormat = "dd/MM/yyyy", .Location = New Point(130, 85), .Size = New Size(150, 25), .Name = "dtpTu_ngay"}
    ''' <summary>
    ''' The range 1 to 60 matters to the round handler, which only writes a week count inside it,
    ''' since setting Value outside Minimum..Maximum throws.
    ''' </summary>
    Friend WithEvents nudSo_tuan As New NumericUpDown With {.Minimum = 1, .Maximum = 60, .Value = 8, .Location = New Point(130, 120), .Size = New Size(80, 25), .Name = "nudSo_tuan"}
    Friend WithEvents cmdSave As New Button With {.Text = "Tạo kế hoạch", .Location = New Point(130, 160), .Size = New Size(120, 30), .Name = "cmdSave"}
    Friend WithEvents cmdExit As New Button With {.Text = "Thoát", .Location = New Point(260, 160), .Size = New Size(120, 30), .Name = "cmdExit"}

    Private mBLL As New KeHoachLop_BLL
    Private mdtDot As DataTable
    ''' <summary>
    ''' Stays False until the year combo is filled, so the SelectedIndexChanged events raised while
    ''' FillCombo binds cmbNam are ignored; Load then runs the handler once itself.
    ''' </summary>
    Private mLoader As Boolean = False

    ''' <summary>
    ''' OK turns True only after TaoKeHoachNam returns, and ID_kh then holds that call's result.
    ''' </summary>
    Public Property OK As Boolean = False
    Public Property ID_kh As Integer = 0
    Public Property Nam_hoc As String = ""

    Public Sub New()
        KhungHopThoai(Me, "TẠO KẾ HOẠCH NĂM", New Size(400, 205), "Năm tuyển sinh", "Đợt tuyển (*)", "Từ ngày", "Số tuần")
        Me.Controls.AddRange(New Control() {cmbNam, cmbID_dot_tuyen, dtpTu_ngay, nudSo_tuan, cmdSave, cmdExit})
        Me.AcceptButton = cmdSave
        Me.CancelButton = cmdExit
    End Sub

    Private Sub frmLapKeHoachNamCreate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillCombo(cmbNam, mBLL.LoadNam())
        mLoader = True
        cmbNam_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub cmbNam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNam.SelectedIndexChanged
        ' Skips when no numeric year is selected, for example when LoadNam returns no rows.
        If Not mLoader OrElse Not IsNumeric(cmbNam.SelectedValue) Then Exit Sub
        mdtDot = mBLL.LoadDotTuyen(CInt(cmbNam.SelectedValue))
        ' Only rounds that have no plan yet can get one.
        Dim dv As New DataView(mdtDot, "ID_kh = 0", "ID_dot_tuyen", DataViewRowState.CurrentRows)
        ' The round combo gets only the filtered view, sorted by ID_dot_tuyen, so a round that
        ' already has a plan cannot be chosen again.
        FillCombo(cmbID_dot_tuyen, dv, "ID_dot_tuyen", "Ten_dot")
    End Sub

    Private Sub cmbID_dot_tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_dot_tuyen.SelectedIndexChanged
        ' SelectedItem is a DataRowView of the filtered view while a round is selected; TryCast
        ' gives Nothing when the list is empty.
        Dim drv As DataRowView = TryCast(cmbID_dot_tuyen.SelectedItem, DataRowView)
        If drv Is Nothing Then Exit Sub
        If Not IsDBNull(drv("Tu_ngay")) Then
            dtpTu_ngay.Value = CDate(drv("Tu_ngay"))
            If Not IsDBNull(drv("Den_ngay")) Then
                ' The +1 counts both end dates. Tu_ngay the 1st and Den_ngay the 14th give (13 +
                ' 1) / 7 = 2 weeks; Den_ngay the 15th gives 15 / 7 ≈ 2.14, rounded up to 3. .Date
                ' drops any time of day first.
                Dim so_tuan As Integer = Math.Ceiling(((CDate(drv("Den_ngay")).Date - CDate(drv("Tu_ngay")).Date).TotalDays + 1) / 7)
                ' A count outside 1..60, such as 0 or less when Den_ngay is before Tu_ngay, leaves
                ' the previous value.
                If so_tuan >= nudSo_tuan.Minimum AndAlso so_tuan <= nudSo_tuan.Maximum Then nudSo_tuan.Value = so_tuan
            End If
        End If
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        Try
            If Not IsNumeric(cmbID_dot_tuyen.SelectedValue) Then
                Thongbao("Vui lòng chọn đợt tuyển sinh", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Nam_hoc = cmbNam.Text
            ' If TaoKeHoachNam throws, ID_kh and OK keep their values and the dialog stays open
            ' with the message, although Nam_hoc has already been set.
            ID_kh = mBLL.TaoKeHoachNam(CInt(cmbID_dot_tuyen.SelectedValue), Nam_hoc, dtpTu_ngay.Value, CInt(nudSo_tuan.Value))
            OK = True
            Me.Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        OK = False
        Me.Close()
    End Sub
End Class
