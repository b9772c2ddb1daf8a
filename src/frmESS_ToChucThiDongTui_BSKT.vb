''' <summary>
''' The code-behind the designer of frmESS_ToChucThiDongTui_BSKT lacks: its controls and the
''' constructor that builds them. Its jobs are in the .Handlers.vb file.
''' </summary>
Partial Class frmESS_ToChucThiDongTui_BSKT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The designer's InitializeComponent creates and lays out every control declared below. None
    ''' of the Friend fields is set until it has run, so any code added to this constructor that
    ''' touches a control must come after the call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers elsewhere in the partial class can
    ''' attach through Handles clauses. Assigning a new instance to one of these fields moves those
    ''' handlers onto the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn20 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn21 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn22 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository item is an in-place editor held by the grid rather than a standalone control on
    ''' the form. It takes effect only in the columns whose ColumnEdit refers to it.
    ''' </summary>
    Friend WithEvents luID_loai_doi_tuong_thi As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    ''' <summary>
    ''' A popup menu works through a BarManager, and its item links decide which bar items it shows.
    ''' </summary>
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    ''' <summary>
    ''' The bar items and popup menus declared here are tied to this manager, which creates their
    ''' links and raises their ItemClick events.
    ''' </summary>
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    ''' <summary>
    ''' The four dock controls mark the form edges where the manager can dock bars. Removing one
    ''' leaves that edge unable to hold a bar.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents btnThemToChucThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSuaToChucThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnXoaToChucThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnThemPhong As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSuaPhong As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnXoaPhong As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnImportExcel As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnXoaSinhVien As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDanhSoBaoDanh As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachDanPhongThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachLuanVanVanDap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInMauDanhSachMauTracNhiemTuLuan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnQuet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnQuetGhiChuThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnQuetGhiChuThi_HocTap As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnQuetGhiChuThi_HocPhi As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A sub item shows its own item links as a nested menu, so the buttons under it are chosen by
    ''' its links rather than by declaration order here.
    ''' </summary>
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnUFLDanhSachDuThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInBienBanBanGiaoDuThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachDuThiKetThucHocPhan As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachDuThiKetThucHocPhan_RENLANOR As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachDuThiKetThucHocPhan_VELVORIA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachDuThiKetThucHocPhan_PELRINO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachDuThiKetThucHocPhanPhongMay_VELVORIA As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachKetThucHocPhanCDR_PELRINO As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachKetQuaThiLan1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachKetQuaThiLan2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInDanhSachKetQuaThiLai As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnInMauXacNhanDe As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' Toggle-switch items keep an on/off state between clicks, unlike button items, which raise a
    ''' single ItemClick.
    ''' </summary>
    Friend WithEvents tgLocDanhSachCoGhiChuThi As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents tgHienThiDanhSachGhiChuThi As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents tgInLocBoSinhVienGhiChuThi As DevExpress.XtraBars.BarToggleSwitchItem
    Friend WithEvents btnInDanhSachDuThiTheoPhong As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A BarEditItem hosts an editor inside a bar or menu, and its current value is read and
    ''' written through EditValue.
    ''' </summary>
    Friend WithEvents btnSapXepTheo As DevExpress.XtraBars.BarEditItem
    Friend WithEvents btnQuetGhiChuThi_LePhi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_InDanhSachDuThi As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_PhieuChamThi_SoPhach As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BangDoiChieuSBD_Phach As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents popupTuyChon As DevExpress.XtraBars.PopupMenu
    Friend WithEvents GridColumn19 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbDot_thi As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbID_he As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbID_dot_tuyen As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbNam_tuyen_sinh As System.Windows.Forms.ComboBox
    Friend WithEvents chkChonTatCaMon As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnLeft As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A split container holds two panels separated by a movable splitter. The controls placed in
    ''' each panel are set up in InitializeComponent.
    ''' </summary>
    Friend WithEvents splitDanhSach As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents btnRight As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' The GridControl only hosts the display. Rows, focus, selection and columns are reached
    ''' through its main view on the next line.
    ''' </summary>
    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn24 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn25 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn26 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn28 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkChonTatCaPhong As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnDown As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' This is a second, independent grid. Its view keeps its own focus and data source, separate
    ''' from the other grids.
    ''' </summary>
    Friend WithEvents grcDanhSachPhong As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachPhong As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn29 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnUp As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' This container is a separate split from the one above, with its own two panels and splitter.
    ''' </summary>
    Friend WithEvents splitDanhSachChiTiet As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents cmdDongTuiTheoSoLuongPhong As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdXoaDongTui As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbTui_thi As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' When its arrow is clicked, a DropDownButton opens whatever menu or control is assigned as
    ''' its DropDownControl.
    ''' </summary>
    Friend WithEvents DropDownButton2 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PopupPrint As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdDong_tui As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkChonTatCaSinhVien As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents labelTong_sv As System.Windows.Forms.Label
    ''' <summary>
    ''' This is a third grid with its own main view. Its focus and data are independent of the other
    ''' two grids.
    ''' </summary>
    Friend WithEvents grcDanhSachChiTiet As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachChiTiet As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A repository check editor draws a check box in grid cells, so a column that uses it edits a
    ''' Boolean-like value in place.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents PopupMenu3 As DevExpress.XtraBars.PopupMenu
    ''' <summary>
    ''' This is a second check editor, kept as its own repository item so its settings can differ
    ''' from the first.
    ''' </summary>
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
End Class
