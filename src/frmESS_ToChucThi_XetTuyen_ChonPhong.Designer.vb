<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmESS_ToChucThi_XetTuyen_ChonPhong
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmESS_ToChucThi_XetTuyen_ChonPhong))
        Me.grcDanhSach = New DevExpress.XtraGrid.GridControl()
        Me.grvDanhSach = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemLookUpEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnXoa = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.ImgMain = New DevExpress.Utils.ImageCollection(Me.components)
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdChon = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdThemPhong = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMaxphong = New System.Windows.Forms.TextBox()
        CType(Me.grcDanhSach,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.grvDanhSach,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RepositoryItemLookUpEdit1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.btnXoa,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.ImgMain,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'grcDanhSach
        '
        Me.grcDanhSach.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grcDanhSach.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grcDanhSach.Location = New System.Drawing.Point(3, 45)
        Me.grcDanhSach.MainView = Me.grvDanhSach
        Me.grcDanhSach.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.grcDanhSach.Name = "grcDanhSach"
        Me.grcDanhSach.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.btnXoa, Me.RepositoryItemLookUpEdit1})
        Me.grcDanhSach.Size = New System.Drawing.Size(469, 390)
        Me.grcDanhSach.TabIndex = 183
        Me.grcDanhSach.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grvDanhSach})
        '
        'grvDanhSach
        '
        Me.grvDanhSach.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn1})
        Me.grvDanhSach.GridControl = Me.grcDanhSach
        Me.grvDanhSach.Name = "grvDanhSach"
        Me.grvDanhSach.OptionsDetail.DetailMode = DevExpress.XtraGrid.Views.Grid.DetailMode.Default
        Me.grvDanhSach.OptionsSelection.MultiSelect = true
        Me.grvDanhSach.OptionsView.ShowAutoFilterRow = true
        Me.grvDanhSach.OptionsView.ShowGroupPanel = false
        Me.grvDanhSach.OptionsView.ShowViewCaption = true
        Me.grvDanhSach.ViewCaption = "DANH SÁCH"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Số phòng"
        Me.GridColumn2.FieldName = "Ten_phong_thi"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = true
        Me.GridColumn2.VisibleIndex = 0
        Me.GridColumn2.Width = 104
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Địa điểm thi"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemLookUpEdit1
        Me.GridColumn3.FieldName = "ID_phong"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = true
        Me.GridColumn3.VisibleIndex = 1
        Me.GridColumn3.Width = 185
        '
        'RepositoryItemLookUpEdit1
        '
        Me.RepositoryItemLookUpEdit1.AutoHeight = false
        Me.RepositoryItemLookUpEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemLookUpEdit1.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("So_phong", "Số phòng")})
        Me.RepositoryItemLookUpEdit1.DisplayMember = "So_phong"
        Me.RepositoryItemLookUpEdit1.Name = "RepositoryItemLookUpEdit1"
        Me.RepositoryItemLookUpEdit1.NullText = "[Chọn địa điểm thi]"
        Me.RepositoryItemLookUpEdit1.ValueMember = "ID_phong"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Số thí sinh / Phòng"
        Me.GridColumn4.FieldName = "So_thi_sinh"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = true
        Me.GridColumn4.VisibleIndex = 2
        Me.GridColumn4.Width = 157
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "So_phong"
        Me.GridColumn1.FieldName = "So_phong"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'btnXoa
        '
        Me.btnXoa.AutoHeight = false
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'ImgMain
        '
        Me.ImgMain.ImageStream = CType(resources.GetObject("ImgMain.ImageStream"),DevExpress.Utils.ImageCollectionStreamer)
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Image = My.Resources.Resources.Cancel
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImageList = Me.ImgMain
        Me.cmdClose.Location = New System.Drawing.Point(368, 441)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(94, 34)
        Me.cmdClose.TabIndex = 182
        Me.cmdClose.Text = "Thoát"
        '
        'cmdChon
        '
        Me.cmdChon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmdChon.Image = My.Resources.Resources.Save
        Me.cmdChon.ImageIndex = 0
        Me.cmdChon.ImageList = Me.ImgMain
        Me.cmdChon.Location = New System.Drawing.Point(245, 441)
        Me.cmdChon.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdChon.Name = "cmdChon"
        Me.cmdChon.Size = New System.Drawing.Size(115, 34)
        Me.cmdChon.TabIndex = 181
        Me.cmdChon.Text = "Phân phòng"
        '
        'cmdThemPhong
        '
        Me.cmdThemPhong.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.cmdThemPhong.Image = My.Resources.Resources.Save
        Me.cmdThemPhong.ImageIndex = 0
        Me.cmdThemPhong.ImageList = Me.ImgMain
        Me.cmdThemPhong.Location = New System.Drawing.Point(3, 441)
        Me.cmdThemPhong.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cmdThemPhong.Name = "cmdThemPhong"
        Me.cmdThemPhong.Size = New System.Drawing.Size(136, 34)
        Me.cmdThemPhong.TabIndex = 184
        Me.cmdThemPhong.Text = "Thêm phòng"
        Me.cmdThemPhong.Visible = false
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 19)
        Me.Label1.TabIndex = 185
        Me.Label1.Text = "Số thí sinh tối đa 1 phòng:"
        '
        'txtMaxphong
        '
        Me.txtMaxphong.Location = New System.Drawing.Point(234, 6)
        Me.txtMaxphong.Name = "txtMaxphong"
        Me.txtMaxphong.Size = New System.Drawing.Size(42, 27)
        Me.txtMaxphong.TabIndex = 186
        Me.txtMaxphong.Text = "24"
        '
        'frmESS_ToChucThi_XetTuyen_ChonPhong
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9!, 19!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 482)
        Me.Controls.Add(Me.txtMaxphong)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdThemPhong)
        Me.Controls.Add(Me.grcDanhSach)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdChon)
        Me.Font = New System.Drawing.Font("Times New Roman", 10!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "frmESS_ToChucThi_XetTuyen_ChonPhong"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TỔ CHỨC THI - PHÂN PHÒNG"
        CType(Me.grcDanhSach,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.grvDanhSach,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RepositoryItemLookUpEdit1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.btnXoa,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.ImgMain,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents grcDanhSach As DevExpress.XtraGrid.GridControl
    Friend WithEvents grvDanhSach As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnXoa As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents ImgMain As DevExpress.Utils.ImageCollection
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdChon As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdThemPhong As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As Label
    Friend WithEvents txtMaxphong As TextBox
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
End Class
