Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports ESSUtility
Imports ESS.Objects
Imports ESS.Bussines
Imports System.Data
Imports System.Windows
Imports System.Management
Imports C1.Win.C1Report
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports ESS.DataAccess
Imports ESSReports.Admission
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Localization
Imports ESSConnect
Imports ESSConnect.AdmissionConnect
Imports RestSharp
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This is the container the Windows Forms designer uses for the form's non-visual components.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets any method with a Handles clause naming this field receive the control's
    ''' events, and assigning another control to the field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents cmbLoai_Tuyen As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnLuuDiemChuan As ToolStripButton
    Friend WithEvents cmdCheck_Diem As ToolStripButton
    Friend WithEvents cmdXoa_KQ As ToolStripButton
    ''' <summary>
    ''' A ToolStripDropDownButton opens a list of items when clicked, and a menu item raises its own
    ''' Click only when it is picked from that list.
    ''' </summary>
    Friend WithEvents ToolStripDropDownButton1 As ToolStripDropDownButton
    Friend WithEvents cmdXacNhanDenNhapHoc As ToolStripMenuItem
    Friend WithEvents cmdBoXacNhanDenNhapHoc As ToolStripMenuItem
    Friend WithEvents cmdIn_theo_nganh_TS As ToolStripMenuItem
    Friend WithEvents cmdXetTuyen_HocBa As ToolStripMenuItem
    Friend WithEvents cmdDanhSach_TrungTuyen_HocBa_Diem As ToolStripMenuItem
    Friend WithEvents cmdDanhSach_TrungTuyen_HocLuc_Diem As ToolStripMenuItem
    Friend WithEvents cmdDiemMonUuTien As ToolStripButton
    Friend WithEvents cmdInXetTuyen_HocLuc As ToolStripMenuItem
    Friend WithEvents cmdDanhSach_TrungTuyen_HocBa_ABC As ToolStripMenuItem
    Friend WithEvents cmdDanhSach_TrungTuyen_HocLuc_ABC As ToolStripMenuItem
    ''' <summary>
    ''' CheckBoxes toggle on their own, so nothing in the control stops several of these check boxes
    ''' from being checked together.
    ''' </summary>
    Friend WithEvents optHocBa_NangKhieu As CheckBox
    Friend WithEvents optXetTheo_TrungHocPTQG As CheckBox
    Friend WithEvents cmdCapNhatExell As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user picks a file, and FileName holds the
    ''' chosen path after that.
    ''' </summary>
    Friend WithEvents dlgOpenFile As OpenFileDialog
    Friend WithEvents cmdOpen As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbChonFile1 As ComboBox
    Friend WithEvents optkhongtrungHB As CheckBox
    Friend WithEvents optTrungHB As CheckBox
    Friend WithEvents optPhiChinhQuyDiem4 As CheckBox
    Friend WithEvents optPhiChinhQuy10 As CheckBox
    Friend WithEvents cmdXetPhiChinhQuy As ToolStripButton
    ''' <summary>
    ''' A DevExpress GridColumn shows values only when its FieldName matches a field of the grid's
    ''' data source and the column is visible.
    ''' </summary>
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdQuyetDinh As ToolStripButton
    Friend WithEvents Label7 As Label
    ''' <summary>
    ''' RadioButtons that share a parent container uncheck each other automatically, so at most one
    ''' of this pair is checked if they share one.
    ''' </summary>
    Friend WithEvents optThang10va4 As RadioButton
    Friend WithEvents optThang4 As RadioButton
    Friend WithEvents GridColumn15 As DevExpress.XtraGrid.Columns.GridColumn

    ''' <summary>
    ''' A DataView reads from the DataTable it is built on and does not copy it. Rows changed in
    ''' that table show up through the view.
    ''' </summary>
    Private dv_Exell As DataView

End Class
