' Builds the report headings for an admissions list and exports the list grid to Excel. Picking a
' node in the admissions tree stores that node's year, program and round, and sets two heading
' strings. Each heading goes both into a text box and into a shared global (gTieu_de_ten_bo,
' gTieu_de_ten_truong), so other code can read the heading without this form. The Loader flag
' makes selection events do nothing until Load has filled the tree.
Imports DevExpress.Utils
Imports DevExpress.XtraPrinting
Imports System.Drawing.Text
Partial Public Class frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdKQTT2_CK2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdKQTT_CT_KCD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrintKQTS_RG As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Stays False while Load fills the tree, so any selection events raised during filling are
    ''' ignored.
    ''' </summary>
    Dim Loader As Boolean
    Dim mID_he, mDot_thi, mNam_tuyen_sinh As Integer
    Private objDanhSach As ESS.Bussines.DanhSachThiSinh_Bussines
    Private clsDM As New ESS.Bussines.DanhMuc_Bussines

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmTS_DanhSachThiSinh_DotThi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TreeView_TuyenSinh1.HienThi_ESSTreeView_TuyenSinh()
        Loader = True
    End Sub

    ''' <summary>
    ''' Only a node with Dot_thi above zero sets the heading from its year and ID_he. For any other
    ''' node, the heading falls back to the current calendar year.
    ''' </summary>
    Private Sub TreeView_TuyenSinh1_Selected() Handles TreeView_TuyenSinh1.TreeNodeSelected_
        If Loader = True Then
            If TreeView_TuyenSinh1.Dot_thi > 0 Then
                mNam_tuyen_sinh = TreeView_TuyenSinh1.Nam_tuyen_sinh
                mID_he = TreeView_TuyenSinh1.ID_he
                mDot_thi = TreeView_TuyenSinh1.Dot_thi
                txtTieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC MẪU"
                gTieu_de_ten_bo = "TRƯỜNG ĐẠI HỌC MẪU"
                ' The second heading depends only on ID_he and the year. An ID_he outside 1, 14,
                ' 2, 15 and 16 leaves the second heading as the previous selection set it.
                Select Case TreeView_TuyenSinh1.ID_he
                    Case 1, 14
                        If TreeView_TuyenSinh1.Dia_diem_TS = "" Then
                            txtTieu_de_ten_truong.Text = "HỘI ĐỒNG TUYỂN SINH ĐẠI HỌC " & TreeView_TuyenSinh1.Nam_tuyen_sinh
                            gTieu_de_ten_truong = "HỘI ĐỒNG TUYỂN SINH ĐẠI HỌC " & TreeView_TuyenSinh1.Nam_tuyen_sinh
                        Else
                            txtTieu_de_ten_truong.Text = "HỘI ĐỒNG TUYỂN SINH ĐẠI HỌC " & TreeView_TuyenSinh1.Nam_tuyen_sinh
                            gTieu_de_ten_truong = "HỘI ĐỒNG TUYỂN SINH ĐẠI HỌC " & TreeView_TuyenSinh1.Nam_tuyen_sinh
                        End If
                    Case 2, 15, 16
                        If TreeView_TuyenSinh1.Dia_diem_TS = "" Then
                            txtTieu_de_ten_truong.Text = "HĐTS ĐẠI HỌC CHÍNH QUY " & TreeView_TuyenSinh1.Nam_tuyen_sinh
                            gTieu_de_ten_truong = "HĐTS ĐẠI HỌC CHÍNH QUY " & TreeView_TuyenSinh1.Nam_tuyen_sinh
                        Else
                            txtTieu_de_ten_truong.Text = "HĐTS ĐẠI HỌC CHÍNH QUY " & TreeView_TuyenSinh1.Nam_tuyen_sinh
                            gTieu_de_ten_truong = "HĐTS ĐẠI HỌC CHÍNH QUY " & TreeView_TuyenSinh1.Nam_tuyen_sinh
                        End If
                End Select
            Else
                txtTieu_de_ten_bo.Text = "TRƯỜNG ĐẠI HỌC MẪU"
                gTieu_de_ten_bo = "TRƯỜNG ĐẠI HỌC MẪU"
                txtTieu_de_ten_truong.Text = "HỘI ĐỒNG TUYỂN SINH NĂM " & DateTime.Now.Year
                gTieu_de_ten_truong = "HỘI ĐỒNG TUYỂN SINH NĂM " & DateTime.Now.Year
            End If
        End If
    End Sub

    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        Try
            ' The name joins the year, month, day, minute and millisecond without zero padding.
            ' Each export therefore writes a new file next to the executable.
            Dim filePath As String = Application.StartupPath & "\temp" & DateTime.Now.Year.ToString & "_" & DateTime.Now.Month.ToString & "_" & DateTime.Now.Day.ToString & "_" & DateTime.Now.Minute.ToString & "_" & DateTime.Now.Millisecond.ToString & ".xlsx"
            grvDanhSachThiChon.ExportToXlsx(filePath)
            ' Opens the saved workbook in the program the system associates with .xlsx files.
            Process.Start(filePath)
        Catch ex As Exception
            ' Any export or open failure is shown to the user as a message and is not rethrown.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub SimpleButton2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
End Class
