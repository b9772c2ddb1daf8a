Imports DevExpress.XtraEditors.Filtering.Templates
Imports DevExpress.XtraGrid.Columns
Imports ESS.Bussines
Imports ESS.DataAccess
Imports ESS.Objects
Imports ESSConnect
Imports ESSUtility
Imports Spire.Xls
Imports System.Data.SqlClient

Partial Public Class frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Loader As Boolean = False
    Dim mclsDM As DanhMuc_Bussines = New DanhMuc_Bussines()
    Private xlsFileName As String = ""
    ''' <summary>
    ''' Created empty at construction, so reads before it is filled see no rows rather than Nothing.
    ''' </summary>
    Dim dt_Excel As DataTable = New DataTable()
    Dim workbook As Workbook = New Workbook

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed if releasing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
