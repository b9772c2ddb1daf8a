Imports ESS.Bussines

''' <summary>
''' Chooses the plan of an admission round to open, and optionally a major. The caller reads OK,
''' cmbID_dot_tuyen, cmbID_chuyen_nganh, Nam_hoc, ID_he and ID_kh.
''' </summary>
Public Class frmLapKeHoachNamOpen
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbNam As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(130, 15), .Size = New Size(300, 25), .Name = "cmbNam"}
    ''' <summary>
    ''' Public so the caller can read the chosen round and major after the dialog closes.
    ''' </summary>
    Public WithEvents cmbID_dot_tuyen As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(130, 50), .Size = New Size(300, 25), .Name = "cmbID_dot_tuyen"}
    Public WithEvents cmbID_chuyen_nganh As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(130, 85), .Size = New Size(300, 25), .Name = "cmbID_chuyen_nganh"}
    Friend WithEvents cmdOpen As New Button With {.Text = "Mở", .Location = New Point(180, 125), .Size = New Size(120, 30), .Name = "cmdOpen"}
    Friend WithEvents cmdExit As New Button With {.Text = "Thoát", .Location = New Point(310, 125), .Size = New Size(120, 30), .Name = "cmdExit"}

    ''' <summary>
    ''' Set by the ShowDialog overload; when the form is shown some other way, Load creates its own
    ''' instance.
    ''' </summary>
    Private mBLL As KeHoachLop_BLL
    Private mdtKeHoach As DataTable
    Private mLoader As Boolean = False

    Public Property OK As Boolean = False
    Public Property Nam_hoc As String = ""
    Public Property ID_he As Integer = 0
    Public Property ID_kh As Integer = 0

    Public Sub New()
        KhungHopThoai(Me, "MỞ KẾ HOẠCH NĂM", New Size(450, 170), "Năm tuyển sinh", "Đợt tuyển (*)", "Chuyên ngành")
        Me.Controls.AddRange(New Control() {cmbNam, cmbID_dot_tuyen, cmbID_chuyen_nganh, cmdOpen, cmdExit})
        Me.AcceptButton = cmdOpen
        Me.CancelButton = cmdExit
    End Sub

    ''' <summary>Shows the dialog over the plans that objKeHoachLop reads.</summary>
    Public Overloads Sub ShowDialog(ByVal objKeHoachLop As KeHoachLop_BLL)
        mBLL = objKeHoachLop
        ' Modal: returns only after cmdOpen or cmdExit closes the form.
        MyBase.ShowDialog()
    End Sub

    Private Sub frmLapKeHoachNamOpen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If mBLL Is Nothing Then mBLL = New KeHoachLop_BLL
        FillCombo(cmbNam, mBLL.LoadNam())
        ' Set only after the year combo is filled, so the round and major handlers ignore the
        ' binding events; the explicit call below then loads the first year's plans.
        mLoader = True
        cmbNam_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub cmbNam_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNam.SelectedIndexChanged
        If Not mLoader OrElse Not IsNumeric(cmbNam.SelectedValue) Then Exit Sub
        ' Each plan row carries ID_kh, ID_he and Nam_hoc, which cmdOpen_Click reads from the
        ' selected item.
        mdtKeHoach = mBLL.LoadKeHoachNam(CInt(cmbNam.SelectedValue))
        FillCombo(cmbID_dot_tuyen, mdtKeHoach, "ID_dot_tuyen", "Ten_dot")
        ' Refreshes the majors for whatever round is selected after the refill, including none.
        cmbID_dot_tuyen_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub cmbID_dot_tuyen_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbID_dot_tuyen.SelectedIndexChanged
        If Not mLoader Then Exit Sub
        Dim drv As DataRowView = TryCast(cmbID_dot_tuyen.SelectedItem, DataRowView)
        If drv Is Nothing Then
            ' Clearing DataSource empties the major combo, so an earlier round's majors cannot
            ' stay selectable.
            cmbID_chuyen_nganh.DataSource = Nothing
            Exit Sub
        End If
        ' Majors are looked up by the plan's ID_kh, not by the round ID that is the combo's value.
        FillCombo(cmbID_chuyen_nganh, mBLL.LoadChuyenNganh(CInt(drv("ID_kh"))))
    End Sub

    Private Sub cmdOpen_Click(sender As Object, e As EventArgs) Handles cmdOpen.Click
        Dim drv As DataRowView = TryCast(cmbID_dot_tuyen.SelectedItem, DataRowView)
        If drv Is Nothing Then
            Thongbao("Vui lòng chọn đợt tuyển sinh", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ID_kh = CInt(drv("ID_kh"))
        ' A plan row with no ID_he gives 0.
        ID_he = If(IsDBNull(drv("ID_he")), 0, CInt(drv("ID_he")))
        Nam_hoc = drv("Nam_hoc").ToString()
        ' A DBNull Nam_hoc turns into "" through ToString, so the year combo's text is used
        ' instead.
        If Nam_hoc = "" Then Nam_hoc = cmbNam.Text
        OK = True
        Me.Close()
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        OK = False
        Me.Close()
    End Sub
End Class
