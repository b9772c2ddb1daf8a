' Declares part of a Windows Forms class: designer controls exposed with events, plus private
' fields holding data tables, week and class-size numbers, identifier values and a grid hit-test
' result.
Imports System.ComponentModel
Imports ESS.Bussines
Imports ESS.Objects
Imports ESSUtility
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports ESSReports
Imports Spire.Xls
Imports ESS.DataAccess
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMoLopVaPhanPhong
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods in this class bind to these controls' events through Handles
    ''' clauses, and Friend exposes them to the whole assembly.
    ''' </summary>
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbID_dot_tuyen As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mnThemDotDangKy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbNam As System.Windows.Forms.ComboBox
    Friend WithEvents ThêmKếHoạchĐợtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Class-level Dim makes these fields Private; each DataTable is Nothing until assigned, so any
    ''' code reading one must run after it is filled.
    ''' </summary>
    Dim dtGiaoVienMain, dtMon, dtKeHoachKy, dtPhongHoc As DataTable
    Dim dtMonChuongTrinhDaoTao, dtMon_LopHanhChinh_DaoTao As DataTable
    ''' <summary>
    ''' All names in one Dim share the type, and each Integer starts at 0.
    ''' </summary>
    Dim Tu_tuan, Den_tuan, So_sv_tren_1_lop As Integer
    Dim mKy_dang_ky As Integer
    Dim isKyPhu As Boolean
    Dim BSKT As ESS.Bussines.Scheduling_TC_Bussines
    Dim dtSouce As DataTable
    Dim mID_kh As Integer
    Dim mdtKeHoachTuan As DataTable
    Dim mdtDot As DataTable
    Dim mLoader As Boolean
    Dim mTu_tuan As Integer
    Dim mDen_tuan As Integer
    Dim mID_he As Integer
    Dim mID_khoa As Integer
    Dim mKhoa_hoc As Integer
    Dim mID_chuyen_nganh As Integer
    Dim mID_lops As String
    ''' <summary>
    ''' GridHitInfo is the DevExpress record of which grid element lies under a point.
    ''' </summary>
    Dim downHitInfo As GridHitInfo
End Class
