' Declares the controls and private state of a Windows Forms form as one part of a partial class
' marked with the DesignerGenerated attribute. The WithEvents fields let handler methods bind to
' the controls' events through Handles clauses, and the DataTable, DataView and business-object
' fields hold data that the class's members share.
Imports ESS.Bussines
Imports DevExpress.XtraGrid.Views.Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTS_ToChucThiTheoMonThi
    Inherits System.Windows.Forms.Form

    'Field Ban phím đc định nghĩa cho quá trình thiết kế.
    'Có thể sửa đổi nó bằng cách sử dụng Trình thiết kế giao diện Windows Forms.  
    'Không sửa đổi nó bằng cách sử dụng trình soạn thảo mã.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each control field is declared WithEvents, assigning a new instance to it moves any
    ''' Handles-bound handlers to the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents txtTieu_de_ten_truong As TextBox
    Friend WithEvents chkTachNganh As CheckBox
    Friend WithEvents cmdSave_MT As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A repository item is an in-cell editor that grid columns reference, so one instance can
    ''' serve several columns.
    ''' </summary>
    Friend WithEvents mID_Phong_Thi As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents Dia_diem_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colChon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents chkChonPhong As CheckBox
    Friend WithEvents colNhom_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrint_All1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_All3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_All4_Ky As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_ThuBai_TachNganh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colMien_NN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtThoi_gian_thi_mon1 As Label
    Friend WithEvents txtThoi_gian_thi_mon As TextBox
    Friend WithEvents cmdPrintSua_All As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSeting_CKS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dlgOpenFile As OpenFileDialog
    Friend WithEvents chkInGB_TheoMHS As CheckBox
    Friend WithEvents cmdCapNhatDSThi As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' A DropDownButton can open a PopupMenu as its drop-down, and PopupMenu and BarButtonItem
    ''' objects work through a BarManager such as the one declared below.
    ''' </summary>
    Friend WithEvents DropDownButton1 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents cmdTheDuThiN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdTheDuThiT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdTheDuThiM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    ''' <summary>
    ''' These four dock controls are the top, bottom, left and right edge areas where the BarManager
    ''' can host bars on the form.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents cmdPrint_BD As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_DBC As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrintAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BDTL_TheoKy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BDTL_TheoKyH10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BGDH4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BGTH4_Ky As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BD_TheoKy As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint1_Torsatra As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrintAll_Torsatra As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_TC3Nam As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_TCnNam As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BD_VUTM As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BD_VUTM_TT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdPrint_BD_VUTMTT As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents cmdTheDuThiMN As DevExpress.XtraBars.BarButtonItem

    ''' <summary>
    ''' Both names declared in this single statement are DataTable fields.
    ''' </summary>
    Private mdtDanhSachThiSinh_Du, mdtDanhSachThiSinh_KhongDu As DataTable
    Private objDanhSach As DanhSachThiSinh_Bussines
    Private mdtDanhSachPhongThi_DotThi As DataTable
    Private mdtDanhSachThiSinh_DotThi As DataTable
    ''' <summary>
    ''' At class level, Dim gives the same private access as the Private fields above it.
    ''' </summary>
    Dim dvMon_thi As DataView

End Class
