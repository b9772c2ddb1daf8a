<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTS_HoSoTuyenSinh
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
        Me.txtHo_ten = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMa_ho_so = New System.Windows.Forms.TextBox()
        Me.lblMa_HS = New System.Windows.Forms.Label()
        Me.dtmNgay_sinh = New System.Windows.Forms.DateTimePicker()
        Me.lblNgay_sinh = New System.Windows.Forms.Label()
        Me.lblGioi_tinh = New System.Windows.Forms.Label()
        Me.optNu = New System.Windows.Forms.RadioButton()
        Me.optNam = New System.Windows.Forms.RadioButton()
        Me.lblDan_toc = New System.Windows.Forms.Label()
        Me.cmbID_dan_toc = New System.Windows.Forms.ComboBox()
        Me.txtDien_thoai_DD = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_Dia_chi_tt = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTinh = New System.Windows.Forms.Label()
        Me.cmbID_huyen = New System.Windows.Forms.ComboBox()
        Me.lblHuyen = New System.Windows.Forms.Label()
        Me.cmbID_tinh = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbMa_kv = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmdSave_HS = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.txtCMND = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtHo_ten
        '
        Me.txtHo_ten.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHo_ten.Location = New System.Drawing.Point(303, 12)
        Me.txtHo_ten.Name = "txtHo_ten"
        Me.txtHo_ten.Size = New System.Drawing.Size(196, 23)
        Me.txtHo_ten.TabIndex = 173
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(251, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 16)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "Họ tên"
        '
        'txtMa_ho_so
        '
        Me.txtMa_ho_so.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtMa_ho_so.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.txtMa_ho_so.ForeColor = System.Drawing.Color.Navy
        Me.txtMa_ho_so.Location = New System.Drawing.Point(96, 12)
        Me.txtMa_ho_so.MaxLength = 20
        Me.txtMa_ho_so.Name = "txtMa_ho_so"
        Me.txtMa_ho_so.Size = New System.Drawing.Size(148, 23)
        Me.txtMa_ho_so.TabIndex = 174
        '
        'lblMa_HS
        '
        Me.lblMa_HS.BackColor = System.Drawing.Color.Transparent
        Me.lblMa_HS.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.lblMa_HS.ForeColor = System.Drawing.Color.Black
        Me.lblMa_HS.Location = New System.Drawing.Point(4, 12)
        Me.lblMa_HS.Name = "lblMa_HS"
        Me.lblMa_HS.Size = New System.Drawing.Size(78, 23)
        Me.lblMa_HS.TabIndex = 175
        Me.lblMa_HS.Text = "Mã hồ sơ"
        Me.lblMa_HS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtmNgay_sinh
        '
        Me.dtmNgay_sinh.CalendarMonthBackground = System.Drawing.SystemColors.HighlightText
        Me.dtmNgay_sinh.CalendarTrailingForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtmNgay_sinh.Checked = False
        Me.dtmNgay_sinh.CustomFormat = "dd/MM/yyyy"
        Me.dtmNgay_sinh.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.dtmNgay_sinh.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtmNgay_sinh.Location = New System.Drawing.Point(96, 41)
        Me.dtmNgay_sinh.Name = "dtmNgay_sinh"
        Me.dtmNgay_sinh.ShowCheckBox = True
        Me.dtmNgay_sinh.Size = New System.Drawing.Size(148, 23)
        Me.dtmNgay_sinh.TabIndex = 176
        '
        'lblNgay_sinh
        '
        Me.lblNgay_sinh.BackColor = System.Drawing.Color.Transparent
        Me.lblNgay_sinh.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.lblNgay_sinh.ForeColor = System.Drawing.Color.Black
        Me.lblNgay_sinh.Location = New System.Drawing.Point(4, 41)
        Me.lblNgay_sinh.Name = "lblNgay_sinh"
        Me.lblNgay_sinh.Size = New System.Drawing.Size(78, 23)
        Me.lblNgay_sinh.TabIndex = 177
        Me.lblNgay_sinh.Text = "Ngày sinh"
        Me.lblNgay_sinh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGioi_tinh
        '
        Me.lblGioi_tinh.BackColor = System.Drawing.Color.Transparent
        Me.lblGioi_tinh.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.lblGioi_tinh.ForeColor = System.Drawing.Color.Black
        Me.lblGioi_tinh.Location = New System.Drawing.Point(251, 41)
        Me.lblGioi_tinh.Name = "lblGioi_tinh"
        Me.lblGioi_tinh.Size = New System.Drawing.Size(72, 23)
        Me.lblGioi_tinh.TabIndex = 180
        Me.lblGioi_tinh.Text = "Giới tính"
        Me.lblGioi_tinh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optNu
        '
        Me.optNu.BackColor = System.Drawing.Color.Transparent
        Me.optNu.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.optNu.ForeColor = System.Drawing.Color.Black
        Me.optNu.Location = New System.Drawing.Point(403, 41)
        Me.optNu.Name = "optNu"
        Me.optNu.Size = New System.Drawing.Size(47, 23)
        Me.optNu.TabIndex = 179
        Me.optNu.Text = "Nữ"
        Me.optNu.UseVisualStyleBackColor = False
        '
        'optNam
        '
        Me.optNam.BackColor = System.Drawing.Color.Transparent
        Me.optNam.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.optNam.Location = New System.Drawing.Point(339, 41)
        Me.optNam.Name = "optNam"
        Me.optNam.Size = New System.Drawing.Size(62, 23)
        Me.optNam.TabIndex = 178
        Me.optNam.Text = "Nam"
        Me.optNam.UseVisualStyleBackColor = False
        '
        'lblDan_toc
        '
        Me.lblDan_toc.BackColor = System.Drawing.Color.Transparent
        Me.lblDan_toc.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.lblDan_toc.ForeColor = System.Drawing.Color.Black
        Me.lblDan_toc.Location = New System.Drawing.Point(4, 99)
        Me.lblDan_toc.Name = "lblDan_toc"
        Me.lblDan_toc.Size = New System.Drawing.Size(63, 23)
        Me.lblDan_toc.TabIndex = 182
        Me.lblDan_toc.Text = "Dân tộc"
        Me.lblDan_toc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbID_dan_toc
        '
        Me.cmbID_dan_toc.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbID_dan_toc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_dan_toc.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.cmbID_dan_toc.ForeColor = System.Drawing.Color.Navy
        Me.cmbID_dan_toc.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbID_dan_toc.Location = New System.Drawing.Point(96, 99)
        Me.cmbID_dan_toc.MaxDropDownItems = 9
        Me.cmbID_dan_toc.MaxLength = 30
        Me.cmbID_dan_toc.Name = "cmbID_dan_toc"
        Me.cmbID_dan_toc.Size = New System.Drawing.Size(148, 23)
        Me.cmbID_dan_toc.TabIndex = 181
        '
        'txtDien_thoai_DD
        '
        Me.txtDien_thoai_DD.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDien_thoai_DD.Location = New System.Drawing.Point(351, 128)
        Me.txtDien_thoai_DD.Name = "txtDien_thoai_DD"
        Me.txtDien_thoai_DD.Size = New System.Drawing.Size(148, 23)
        Me.txtDien_thoai_DD.TabIndex = 173
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(251, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 16)
        Me.Label2.TabIndex = 172
        Me.Label2.Text = "Điện thoại DĐ"
        '
        'txt_Dia_chi_tt
        '
        Me.txt_Dia_chi_tt.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Dia_chi_tt.Location = New System.Drawing.Point(122, 180)
        Me.txt_Dia_chi_tt.Name = "txt_Dia_chi_tt"
        Me.txt_Dia_chi_tt.Size = New System.Drawing.Size(377, 23)
        Me.txt_Dia_chi_tt.TabIndex = 173
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(4, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 16)
        Me.Label4.TabIndex = 172
        Me.Label4.Text = "Cơ quan công tác"
        '
        'lblTinh
        '
        Me.lblTinh.BackColor = System.Drawing.Color.Transparent
        Me.lblTinh.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTinh.ForeColor = System.Drawing.Color.Black
        Me.lblTinh.Location = New System.Drawing.Point(-116, 258)
        Me.lblTinh.Name = "lblTinh"
        Me.lblTinh.Size = New System.Drawing.Size(136, 16)
        Me.lblTinh.TabIndex = 185
        Me.lblTinh.Text = "Tỉnh/T.Phố"
        Me.lblTinh.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbID_huyen
        '
        Me.cmbID_huyen.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbID_huyen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_huyen.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.cmbID_huyen.ForeColor = System.Drawing.Color.Navy
        Me.cmbID_huyen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbID_huyen.Location = New System.Drawing.Point(351, 69)
        Me.cmbID_huyen.MaxDropDownItems = 5
        Me.cmbID_huyen.MaxLength = 30
        Me.cmbID_huyen.Name = "cmbID_huyen"
        Me.cmbID_huyen.Size = New System.Drawing.Size(148, 23)
        Me.cmbID_huyen.TabIndex = 184
        '
        'lblHuyen
        '
        Me.lblHuyen.BackColor = System.Drawing.Color.Transparent
        Me.lblHuyen.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.lblHuyen.ForeColor = System.Drawing.Color.Black
        Me.lblHuyen.Location = New System.Drawing.Point(251, 69)
        Me.lblHuyen.Name = "lblHuyen"
        Me.lblHuyen.Size = New System.Drawing.Size(105, 23)
        Me.lblHuyen.TabIndex = 186
        Me.lblHuyen.Text = "Huyện/Quận"
        Me.lblHuyen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbID_tinh
        '
        Me.cmbID_tinh.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbID_tinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_tinh.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.cmbID_tinh.ForeColor = System.Drawing.Color.Navy
        Me.cmbID_tinh.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbID_tinh.Location = New System.Drawing.Point(96, 70)
        Me.cmbID_tinh.MaxDropDownItems = 9
        Me.cmbID_tinh.MaxLength = 30
        Me.cmbID_tinh.Name = "cmbID_tinh"
        Me.cmbID_tinh.Size = New System.Drawing.Size(148, 23)
        Me.cmbID_tinh.TabIndex = 183
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(4, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 23)
        Me.Label5.TabIndex = 186
        Me.Label5.Text = "Tỉnh TT"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbMa_kv
        '
        Me.cmbMa_kv.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmbMa_kv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMa_kv.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.cmbMa_kv.ForeColor = System.Drawing.Color.Navy
        Me.cmbMa_kv.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbMa_kv.Location = New System.Drawing.Point(351, 100)
        Me.cmbMa_kv.MaxDropDownItems = 5
        Me.cmbMa_kv.MaxLength = 30
        Me.cmbMa_kv.Name = "cmbMa_kv"
        Me.cmbMa_kv.Size = New System.Drawing.Size(148, 23)
        Me.cmbMa_kv.TabIndex = 187
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(251, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 23)
        Me.Label16.TabIndex = 188
        Me.Label16.Text = "Khu vực TS"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSave_HS
        '
        Me.cmdSave_HS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave_HS.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave_HS.Appearance.Options.UseFont = True
        Me.cmdSave_HS.Image = My.Resources.Resources.Save
        Me.cmdSave_HS.ImageIndex = 0
        Me.cmdSave_HS.Location = New System.Drawing.Point(351, 209)
        Me.cmdSave_HS.Name = "cmdSave_HS"
        Me.cmdSave_HS.Size = New System.Drawing.Size(86, 23)
        Me.cmdSave_HS.TabIndex = 189
        Me.cmdSave_HS.Text = "Cập nhật"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdClose.Location = New System.Drawing.Point(446, 209)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(73, 23)
        Me.cmdClose.TabIndex = 231
        Me.cmdClose.Text = "Thoát"
        '
        'txtCMND
        '
        Me.txtCMND.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCMND.Location = New System.Drawing.Point(97, 128)
        Me.txtCMND.Name = "txtCMND"
        Me.txtCMND.Size = New System.Drawing.Size(148, 23)
        Me.txtCMND.TabIndex = 173
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 16)
        Me.Label6.TabIndex = 172
        Me.Label6.Text = "CMND"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(122, 155)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(377, 23)
        Me.txtEmail.TabIndex = 173
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 172
        Me.Label3.Text = "Email"
        '
        'frmTS_HoSoTuyenSinh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 244)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave_HS)
        Me.Controls.Add(Me.cmbMa_kv)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblTinh)
        Me.Controls.Add(Me.cmbID_huyen)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblHuyen)
        Me.Controls.Add(Me.cmbID_tinh)
        Me.Controls.Add(Me.lblDan_toc)
        Me.Controls.Add(Me.cmbID_dan_toc)
        Me.Controls.Add(Me.lblGioi_tinh)
        Me.Controls.Add(Me.optNu)
        Me.Controls.Add(Me.optNam)
        Me.Controls.Add(Me.dtmNgay_sinh)
        Me.Controls.Add(Me.lblNgay_sinh)
        Me.Controls.Add(Me.lblMa_HS)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txt_Dia_chi_tt)
        Me.Controls.Add(Me.txtMa_ho_so)
        Me.Controls.Add(Me.txtCMND)
        Me.Controls.Add(Me.txtDien_thoai_DD)
        Me.Controls.Add(Me.txtHo_ten)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTS_HoSoTuyenSinh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CẬP NHẬT HỒ SƠ THÍ SINH"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtHo_ten As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtMa_ho_so As TextBox
    Friend WithEvents lblMa_HS As Label
    Public WithEvents dtmNgay_sinh As DateTimePicker
    Friend WithEvents lblNgay_sinh As Label
    Friend WithEvents lblGioi_tinh As Label
    Friend WithEvents optNu As RadioButton
    Friend WithEvents optNam As RadioButton
    Friend WithEvents lblDan_toc As Label
    Friend WithEvents cmbID_dan_toc As ComboBox
    Friend WithEvents txtDien_thoai_DD As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_Dia_chi_tt As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblTinh As Label
    Friend WithEvents cmbID_huyen As ComboBox
    Friend WithEvents lblHuyen As Label
    Friend WithEvents cmbID_tinh As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cmbMa_kv As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents cmdSave_HS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtCMND As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents Label3 As Label
End Class
