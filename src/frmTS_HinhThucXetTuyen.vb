Imports ESS.Bussines

''' <summary>
''' The admission methods of one round (opened from frmESS_XetTuyenSinh_ThietLapNganh, "Định nghĩa
''' các hình thức xét tuyển theo Đợt tuyển"): lists them, adds one by choosing a method of the
''' catalogue or typing a new name, and removes the focused one from the round.
''' </summary>
Public Class frmTS_HinhThucXetTuyen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Round whose methods this form lists, adds to and removes from. Every call to the business
    ''' layer passes it, so the form only ever touches that one round.
    ''' </summary>
    Private mID_dot_tuyen As Integer
    ''' <summary>
    ''' One business object serves the load, add and remove calls for the whole life of the form.
    ''' </summary>
    Private clsDM As New DanhMuc_Bussines

    Friend WithEvents grcHinhThuc As New DevExpress.XtraGrid.GridControl
    Friend WithEvents grvHinhThuc As New DevExpress.XtraGrid.Views.Grid.GridView
    Friend colTen_hinh_thuc As New DevExpress.XtraGrid.Columns.GridColumn
    Friend lblHinhThuc As New Label
    Friend WithEvents cmbHinhThuc As New ComboBox
    Friend WithEvents cmdThem As New DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdXoa As New DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdClose As New DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Builds the whole layout in code. Ten_dot only feeds the window caption; the round is
    ''' identified by ID_dot_tuyen alone.
    ''' </summary>
    Public Sub New(ByVal ID_dot_tuyen As Integer, ByVal Ten_dot As String)
        mID_dot_tuyen = ID_dot_tuyen
        Text = "HÌNH THỨC XÉT TUYỂN - " & Ten_dot
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(520, 400)
        MinimizeBox = False
        MaximizeBox = False

        ' The BeginInit/EndInit pairs let the grid and its view take all of their settings at
        ' once. Each BeginInit must be matched by its EndInit below, or the grid is left
        ' half-initialised.
        CType(grcHinhThuc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(grvHinhThuc, System.ComponentModel.ISupportInitialize).BeginInit()
        grcHinhThuc.Name = "grcHinhThuc"
        grcHinhThuc.Location = New Point(8, 8)
        grcHinhThuc.Size = New Size(504, 300)
        grcHinhThuc.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        grcHinhThuc.MainView = grvHinhThuc
        grcHinhThuc.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {grvHinhThuc})
        grvHinhThuc.Name = "grvHinhThuc"
        grvHinhThuc.GridControl = grcHinhThuc
        grvHinhThuc.OptionsView.ShowGroupPanel = False
        grvHinhThuc.OptionsView.ShowViewCaption = True
        grvHinhThuc.ViewCaption = "CÁC HÌNH THỨC XÉT TUYỂN CỦA ĐỢT"
        colTen_hinh_thuc.Caption = "Tên hình thức xét tuyển"
        ' Must match the name column returned by Load_HinhThucXetTuyen_DotTuyen, or the column
        ' shows blank.
        colTen_hinh_thuc.FieldName = "Ten_hinh_thuc"
        colTen_hinh_thuc.OptionsColumn.AllowEdit = False
        colTen_hinh_thuc.Visible = True
        colTen_hinh_thuc.VisibleIndex = 0
        colTen_hinh_thuc.Width = 460
        grvHinhThuc.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {colTen_hinh_thuc})
        CType(grcHinhThuc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(grvHinhThuc, System.ComponentModel.ISupportInitialize).EndInit()

        lblHinhThuc.Text = "Hình thức:"
        lblHinhThuc.AutoSize = True
        lblHinhThuc.Location = New Point(8, 322)
        lblHinhThuc.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        cmbHinhThuc.Name = "cmbHinhThuc"
        ' DropDown style lets the user type a name that is not in the catalogue. That is why the
        ' add handler reads Text rather than SelectedValue.
        cmbHinhThuc.DropDownStyle = ComboBoxStyle.DropDown
        cmbHinhThuc.Location = New Point(80, 318)
        cmbHinhThuc.Size = New Size(330, 21)
        cmbHinhThuc.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        cmdThem.Name = "cmdThem"
        cmdThem.Text = "Thêm"
        cmdThem.Location = New Point(420, 316)
        cmdThem.Size = New Size(92, 25)
        cmdThem.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        cmdXoa.Name = "cmdXoa"
        cmdXoa.Text = "Xóa khỏi đợt"
        cmdXoa.Location = New Point(312, 360)
        cmdXoa.Size = New Size(100, 28)
        cmdXoa.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        cmdClose.Name = "cmdClose"
        cmdClose.Text = "Thoát"
        cmdClose.Location = New Point(420, 360)
        cmdClose.Size = New Size(92, 28)
        cmdClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        ' Grid anchors on all four sides so it grows with the window, while the input row and
        ' buttons stay pinned to the bottom edge.
        Controls.AddRange(New Control() {grcHinhThuc, lblHinhThuc, cmbHinhThuc, cmdThem, cmdXoa, cmdClose})
    End Sub

    Private Sub frmTS_HinhThucXetTuyen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Runs after the constructor has stored the round, so the first load already has a valid
        ' ID.
        LoadDuLieu()
    End Sub

    ''' <summary>The round's methods in the grid; the catalogue in the combo.</summary>
    Private Sub LoadDuLieu()
        ' Replaces the grid's source on every call, so after an add or remove the grid shows the
        ' round's list afresh and focus returns to its first row.
        grcHinhThuc.DataSource = clsDM.Load_HinhThucXetTuyen_DotTuyen(mID_dot_tuyen).DefaultView
        FillCombo(cmbHinhThuc, clsDM.Load_HinhThucXetTuyen(), "ID_hinh_thuc_tuyen_sinh", "Ten_hinh_thuc")
        ' Clearing the selection first and then the text leaves the box empty after each add. With
        ' a DropDown style, the text could otherwise remain after the index is reset.
        cmbHinhThuc.SelectedIndex = -1
        cmbHinhThuc.Text = ""
    End Sub

    Private Sub cmdThem_Click(sender As Object, e As EventArgs) Handles cmdThem.Click
        Try
            ' A blank or all-space entry is refused before any call is made.
            If cmbHinhThuc.Text.Trim = "" Then
                Thongbao("Hãy chọn hoặc nhập tên hình thức xét tuyển!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' Sends the trimmed name, not an ID. A catalogue entry picked from the list and a
            ' newly typed name therefore take the same path into the business layer.
            clsDM.Them_HinhThucXetTuyen_DotTuyen(mID_dot_tuyen, cmbHinhThuc.Text.Trim)
            LoadDuLieu()
        Catch ex As Exception
            ' Any failure from the business layer is shown as a message, and the grid is not
            ' reloaded.
            Thongbao("Lỗi " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdXoa_Click(sender As Object, e As EventArgs) Handles cmdXoa.Click
        Try
            ' Nothing when the grid is empty or no row has focus.
            Dim dr As DataRow = grvHinhThuc.GetFocusedDataRow
            If dr Is Nothing Then
                Thongbao("Hãy chọn hình thức xét tuyển cần xóa!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            ' The key comes from the row's ID_hinh_thuc_tuyen_sinh column, so the round's list
            ' must return that column. A DBNull there makes CInt throw, and the Catch below
            ' reports it.
            clsDM.Xoa_HinhThucXetTuyen_DotTuyen(mID_dot_tuyen, CInt(dr("ID_hinh_thuc_tuyen_sinh")))
            LoadDuLieu()
        Catch ex As Exception
            Thongbao("Lỗi " & ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
