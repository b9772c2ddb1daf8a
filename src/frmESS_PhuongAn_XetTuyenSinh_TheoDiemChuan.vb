' Holds the disposal logic, the toolbar buttons and menu items, a few private fields and the
' constructor of a Windows Forms form. The constructor sets up the form's components, and the
' Dispose override releases them when the form closes.
Imports System.Data
Imports System.Data.SqlClient

Imports System.Management

Imports DevExpress.Data
Imports DevExpress.Data.Filtering

Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Controls


Imports ESS.Utilities

Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.Utilities.Controls

Imports ESS.Utilities.Reports

Imports DevExpress.XtraEditors
Imports System.ComponentModel



<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing, and disposing is False when called from a finalizer,
            ' where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, so the base form is still disposed even if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these toolbar and menu items.
    ''' </summary>
    Friend WithEvents btnPrint_DanhSachTheoNganh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnXetTuyen_BoSung As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnKhoaPhuongAn As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnXoaPhuongAn As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnXetTuyen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLuuDiemChuan As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdXacNhanDenNhapHoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdBoXacNhanDenNhapHoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdKeThua_CheckIn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdMauTuyenSinh_BGD As System.Windows.Forms.ToolStripMenuItem

    Dim Loader As Boolean = False
    Dim mclsDM As ESS.Bussines.DanhMuc_Bussines = New DanhMuc_Bussines
    Dim xlsFileName As String = ""
    ''' <summary>
    ''' Starts as an empty table rather than Nothing.
    ''' </summary>
    Dim dt_Excel As DataTable = New DataTable

    ''' <summary>
    ''' InitializeComponent must run before any control field is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
