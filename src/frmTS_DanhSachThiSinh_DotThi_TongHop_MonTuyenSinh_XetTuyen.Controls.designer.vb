Partial Class frmTS_DanhSachThiSinh_DotThi_TongHop_MonTuyenSinh_XetTuyen
    Inherits System.Windows.Forms.Form

    Friend WithEvents TreeView_TuyenSinh1 As Admission_TuyenSinh.TreeView_TuyenSinh
    Friend WithEvents grcDanhSachThiChon As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSachThiChon As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSo_bao_danh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dlgOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkSort_Tong_diem As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_SDA3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTong_diem_2Mon As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDiem_TA As System.Windows.Forms.TextBox
    Friend WithEvents cmdPrint_DSTT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkPrint_TongDiem As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPrint_Sort_chung As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_Sort_nganh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrintKQTS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDiem_dat As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents colUu_tien As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMienNN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrintDS_TrungTuyen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtDiem_khongdat As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint_DS_Duoi5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_PhieuBD As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtTieu_de_ten_truong As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_ten_bo As System.Windows.Forms.TextBox
    Friend WithEvents colGioi_tinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdPrint_KQTT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents colTen_tinh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_doi_tuong As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_dia_diem_thi As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTen_doi_tuong_NN As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDan_toc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdKQTT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdKQTT_CT As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdKQTT2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_KQTT3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_KQTT_ChiTiet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdKQTT_CTRG As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdKQTT_CTRG1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_KQTT_RGCK1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdPrint_KQTT_RGCK2 As DevExpress.XtraEditors.SimpleButton

End Class
