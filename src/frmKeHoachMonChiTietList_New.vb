' Declares the form's private state (identifier and year fields, boolean flags, a business-layer
' object and a grid hit-info slot), creates its controls in the constructor, and releases the
' component container on disposal.
Imports ESS.Bussines
Imports ESS.Objects
Imports ESS.Utilities
Imports ESSData
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid

Partial Public Class frmKeHoachMonChiTietList_New
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim Wid As Integer = 25
    Dim Hei As Integer = 25

    Private mID_kh As Integer = 0
    Private mID_he As Integer = 0
    Private mNam_hoc As String = ""
    Private mdsID_lops As String = ""
    Private mkhMonCT As New ESS.Bussines.KehoachMonChiTiet_BLL

    Dim loader As Boolean = False
    Dim loader1 As Boolean = False
    Dim Ky_dang_ky As Integer = 0
    ''' <summary>
    ''' In Visual Basic the bound is the upper index, so this array holds 301 integers, indexes 0
    ''' through 300.
    ''' </summary>
    Dim arrSum(300) As Integer
    Dim mAuto As Boolean = False
    '' Lop tin chi
    Dim mLoadBoiMauLopTinChi As Boolean = False
    Dim mLoadBoiMauMonCoDiem As Boolean = False
    '' Lop ghep thi load them theo hoc phan ghep
    Dim mLoadBoiMauLopGhep As Boolean = False

    ' Move
    Dim downHitInfo As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = Nothing

    ''' <summary>
    ''' InitializeComponent creates the designer-defined controls, so it must run before anything
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes base disposal run even when disposing the container throws.
        Try
            ' Components are released only on explicit disposal, not from finalization, and only
            ' if the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
