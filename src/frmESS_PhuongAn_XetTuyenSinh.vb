' Designer half of a Windows form that declares its option check boxes, combo boxes and labels,
' keeps a few working fields, builds its controls when constructed and releases them when
' disposed.
Imports ESS.Bussines

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmESS_PhuongAn_XetTuyenSinh
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents optXetTheo_TrungHocPTQG As System.Windows.Forms.CheckBox
    Friend WithEvents cmbDot_tuyen As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbLoai_Tuyen As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents optPhiChinhQuyDiem4 As System.Windows.Forms.CheckBox
    Friend WithEvents optPhiChinhQuy10 As System.Windows.Forms.CheckBox

    Private Loader As Boolean = False
    Private mclsDM As New DanhMuc_Bussines
    Dim xlsFileName As String = ""
    ''' <summary>
    ''' Created empty along with the form, so it is not Nothing before its first use.
    ''' </summary>
    Dim dt_Excel As New DataTable

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on explicit disposal, not from a finalizer, and only
            ' if it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still disposes even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
