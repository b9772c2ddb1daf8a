' Declares the form's shared state fields, builds its designer controls in the constructor, and
' releases the designer component container on disposal.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Net.Mail
Imports ESS.Bussines
Imports ESS.DataAccess
Imports ESS.Objects
Imports ESSUtility

Partial Public Class frmTS_ToChucThiTheoMonThi
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private clsDM As DanhMuc_Bussines = New DanhMuc_Bussines()
    Private mLoader As Boolean = False
    Private Loader As Boolean = False
    Private mID_he As Integer = 0
    Private mDot_thi As Integer = 0
    Private mID_dot_tuyen As Integer = 0
    Private mNam_tuyen_sinh As Integer = 0
    Private mEdit As Boolean = True
    Private ID_mon As Integer = 0
    Private ID_thi_ts As Integer = 0
    Private mDia_diem_TS As String = ""
    Private imgFileName As String = ""

    ''' <summary>
    ''' InitializeComponent has to run first so the designer controls exist before anything touches
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call, and only if the designer
            ' created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, base disposal still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
