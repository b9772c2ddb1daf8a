' Declares the controls and working state of a Windows Forms dialog built from DevExpress grids
' and buttons alongside standard text boxes, labels and check boxes. Controls are held in
' WithEvents fields, so a handler bound with Handles is attached when InitializeComponent assigns
' the field and detached if the field is later reassigned. The constructor runs
' InitializeComponent, so every control field is Nothing until construction finishes. The
' remaining fields cache tables, selection identifiers and flags that the form's handlers share.
' Dispose releases the component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTS_ToChucThiTheoMonThi_DongTui_ThuCong
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TreeView_TuyenSinh1 As Admission_TuyenSinh.TreeView_TuyenSinh
    Friend WithEvents cmdPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdDelete_Tui As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbID_mon As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A GridControl displays its data through a GridView, and grvDanhSachTuiThi is the GridView
    ''' declared beside it; the same GridControl and GridView pairing of declarations repeats for
    ''' grcDanhSachThiChon, grcDanhSachThi and grcNganhDuThi.
    ''' </summary>
    Friend WithEvents grcDanhSachTuiThi As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachTuiThi As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Each column is kept as a field so that code can refer to one specific column directly,
    ''' without looking it up by name at run time.
    ''' </summary>
    Friend WithEvents colTui_so As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents grcDanhSachThiChon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachThiChon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_phong_thi1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_bao_danh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMien_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGhi_chu As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtSophach_tu As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSo_sv_cat As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSo_sinhvien_Max As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTien_to As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents colSo_phach As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_DonTui As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_BB_Cham As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdLock As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_BB_Cham_V2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrintA3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_DonTuiA3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSave_Not_tui As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colNot_dong_tui As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkViewAll As System.Windows.Forms.CheckBox
    Friend WithEvents grcDanhSachThi As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachThi As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdAdd_Tui As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colTui_sua As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_phach_sua As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtGia_tri_so_phach_sua As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdAdd_So_phach_sua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdAdd_Tui_so_sua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents cmdAdd_tui_chon As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTu_tui As System.Windows.Forms.TextBox
    Friend WithEvents chkPrint_Sua As System.Windows.Forms.CheckBox
    Friend WithEvents colGhi_chu_tui As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colChonTui As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkChonTui_All As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDel_tui As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkPrint_PhachSua As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDel_SoPhachSua As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTieu_de_ten_truong As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_ten_bo As System.Windows.Forms.TextBox
    Friend WithEvents cmdDelete_TS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grcNganhDuThi As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvNganhDuThi As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colChonNganh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colChuyen_nganh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID_chuyen_nganh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkRondom_SP As System.Windows.Forms.CheckBox
    Friend WithEvents chkView_NotDongTui As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The field initializer creates this object before the constructor body runs, and so before
    ''' InitializeComponent, which means it exists even while no control does yet.
    ''' </summary>
    Dim clsDM As New TELVILIO.Bussines.DanhMuc_Bussines
    ''' <summary>
    ''' Both flags start False, and as plain Dim fields they are private to the class.
    ''' </summary>
    Dim mLoader As Boolean = False
    Dim Loader As Boolean = False
    ''' <summary>
    ''' These four identifiers default to 0, which is the value any reader sees until a handler
    ''' stores a real one.
    ''' </summary>
    Dim mID_he As Integer = 0
    Dim mDot_thi As Integer = 0
    Dim mNam_tuyen_sinh As Integer = 0
    Dim mID_dot_tuyen As Integer = 0

    ''' <summary>
    ''' These fields are declared without New, so each DataTable here stays Nothing until it is
    ''' assigned; code that reads one must check for Nothing first or make sure the loading step has
    ''' already run.
    ''' </summary>
    Dim mdtDanhSachThiSinh_Du As DataTable
    Dim mdtDanhSachThiSinh_KhongDu As DataTable
    ''' <summary>
    ''' Unlike clsDM, this business object is declared without New, so it stays Nothing until code
    ''' creates it.
    ''' </summary>
    Dim objDanhSach As ESS.Bussines.DanhSachThiSinh_Bussines
    Dim mdtDanhSachPhongThi_DotThi As DataTable
    ''' <summary>
    ''' A DataView gives a filtered or sorted window over a DataTable without copying its rows, so
    ''' edits made through the view land in the underlying table.
    ''' </summary>
    Dim mdvDanhSachPhongThi_DotThi As DataView
    Dim mdtDanhSachTuiThi_DotThi As DataTable
    Dim mdtDanhSachThiSinh_DotThi As DataTable
    Dim mdtDanhSachThiSinh_DotThi_DongTui As DataTable

    ''' <summary>
    ''' This flag starts True, the opposite default to the two load flags above.
    ''' </summary>
    Dim mEdit As Boolean = True


    ''' <summary>
    ''' Both identifiers default to 0 until they are set.
    ''' </summary>
    Dim ID_mon As Integer = 0
    Dim ID_thi_ts As Integer = 0

    ''' <summary>
    ''' InitializeComponent creates and assigns every designer control, so no control field may be
    ''' used before this call returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs even if releasing the component
        ' container throws.
        Try
            ' disposing is False when the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the container is released only on an explicit
            ' Dispose; the Nothing check covers a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
