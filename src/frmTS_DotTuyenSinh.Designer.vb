<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTS_DotTuyenSinh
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
        Me.txtTen_dot_tuyen = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtNam_tuyen_sinh = New System.Windows.Forms.TextBox()
        Me.lblMa_HS = New System.Windows.Forms.Label()
        Me.dtpTu_ngay = New System.Windows.Forms.DateTimePicker()
        Me.lblTu_ngay = New System.Windows.Forms.Label()
        Me.cmdSave_HS = New DevExpress.XtraEditors.SimpleButton()
        Me.cmdClose = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpDen_ngay = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDiem_thi = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbID_he = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtHoi_dong_thi = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTruong_tuyen_sinh = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDia_chi_dot_thi = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtThoi_gian_du_thi = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtKhoi_thi_TS = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtTen_dot_tuyen
        '
        Me.txtTen_dot_tuyen.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTen_dot_tuyen.Location = New System.Drawing.Point(174, 41)
        Me.txtTen_dot_tuyen.Name = "txtTen_dot_tuyen"
        Me.txtTen_dot_tuyen.Size = New System.Drawing.Size(462, 27)
        Me.txtTen_dot_tuyen.TabIndex = 173
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 19)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "Tên đợt tuyển sinh:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNam_tuyen_sinh
        '
        Me.txtNam_tuyen_sinh.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtNam_tuyen_sinh.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.txtNam_tuyen_sinh.ForeColor = System.Drawing.Color.Navy
        Me.txtNam_tuyen_sinh.Location = New System.Drawing.Point(174, 8)
        Me.txtNam_tuyen_sinh.MaxLength = 20
        Me.txtNam_tuyen_sinh.Name = "txtNam_tuyen_sinh"
        Me.txtNam_tuyen_sinh.Size = New System.Drawing.Size(117, 27)
        Me.txtNam_tuyen_sinh.TabIndex = 174
        '
        'lblMa_HS
        '
        Me.lblMa_HS.BackColor = System.Drawing.Color.Transparent
        Me.lblMa_HS.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.lblMa_HS.ForeColor = System.Drawing.Color.Black
        Me.lblMa_HS.Location = New System.Drawing.Point(21, 8)
        Me.lblMa_HS.Name = "lblMa_HS"
        Me.lblMa_HS.Size = New System.Drawing.Size(123, 23)
        Me.lblMa_HS.TabIndex = 175
        Me.lblMa_HS.Text = "Năm tuyển sinh:"
        Me.lblMa_HS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpTu_ngay
        '
        Me.dtpTu_ngay.CalendarMonthBackground = System.Drawing.SystemColors.HighlightText
        Me.dtpTu_ngay.CalendarTrailingForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtpTu_ngay.Checked = False
        Me.dtpTu_ngay.CustomFormat = "dd/MM/yyyy"
        Me.dtpTu_ngay.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.dtpTu_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTu_ngay.Location = New System.Drawing.Point(174, 112)
        Me.dtpTu_ngay.Name = "dtpTu_ngay"
        Me.dtpTu_ngay.ShowCheckBox = True
        Me.dtpTu_ngay.Size = New System.Drawing.Size(134, 27)
        Me.dtpTu_ngay.TabIndex = 176
        '
        'lblTu_ngay
        '
        Me.lblTu_ngay.BackColor = System.Drawing.Color.Transparent
        Me.lblTu_ngay.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.lblTu_ngay.ForeColor = System.Drawing.Color.Black
        Me.lblTu_ngay.Location = New System.Drawing.Point(21, 114)
        Me.lblTu_ngay.Name = "lblTu_ngay"
        Me.lblTu_ngay.Size = New System.Drawing.Size(78, 23)
        Me.lblTu_ngay.TabIndex = 177
        Me.lblTu_ngay.Text = "Từ ngày:"
        Me.lblTu_ngay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdSave_HS
        '
        Me.cmdSave_HS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave_HS.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave_HS.Appearance.Options.UseFont = True
        Me.cmdSave_HS.Image = My.Resources.Resources.Save
        Me.cmdSave_HS.ImageIndex = 0
        Me.cmdSave_HS.Location = New System.Drawing.Point(442, 160)
        Me.cmdSave_HS.Name = "cmdSave_HS"
        Me.cmdSave_HS.Size = New System.Drawing.Size(96, 31)
        Me.cmdSave_HS.TabIndex = 189
        Me.cmdSave_HS.Text = "Cập nhật"
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Appearance.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Appearance.Options.UseFont = True
        Me.cmdClose.Image = My.Resources.Resources.Cancel
        Me.cmdClose.ImageIndex = 7
        Me.cmdClose.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdClose.Location = New System.Drawing.Point(544, 160)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 31)
        Me.cmdClose.TabIndex = 231
        Me.cmdClose.Text = "Thoát"
        '
        'dtpDen_ngay
        '
        Me.dtpDen_ngay.CalendarMonthBackground = System.Drawing.SystemColors.HighlightText
        Me.dtpDen_ngay.CalendarTrailingForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.dtpDen_ngay.Checked = False
        Me.dtpDen_ngay.CustomFormat = "dd/MM/yyyy"
        Me.dtpDen_ngay.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.dtpDen_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDen_ngay.Location = New System.Drawing.Point(417, 112)
        Me.dtpDen_ngay.Name = "dtpDen_ngay"
        Me.dtpDen_ngay.ShowCheckBox = True
        Me.dtpDen_ngay.Size = New System.Drawing.Size(134, 27)
        Me.dtpDen_ngay.TabIndex = 232
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(325, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 23)
        Me.Label2.TabIndex = 233
        Me.Label2.Text = "Đến ngày:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDiem_thi
        '
        Me.txtDiem_thi.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiem_thi.Location = New System.Drawing.Point(174, 310)
        Me.txtDiem_thi.Name = "txtDiem_thi"
        Me.txtDiem_thi.Size = New System.Drawing.Size(462, 27)
        Me.txtDiem_thi.TabIndex = 173
        Me.txtDiem_thi.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 314)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 19)
        Me.Label3.TabIndex = 172
        Me.Label3.Text = "Điểm thi :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'cmbID_he
        '
        Me.cmbID_he.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_he.Location = New System.Drawing.Point(174, 75)
        Me.cmbID_he.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbID_he.Name = "cmbID_he"
        Me.cmbID_he.Size = New System.Drawing.Size(463, 27)
        Me.cmbID_he.TabIndex = 235
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(21, 75)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 27)
        Me.Label4.TabIndex = 234
        Me.Label4.Text = "Hệ tuyển sinh:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHoi_dong_thi
        '
        Me.txtHoi_dong_thi.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHoi_dong_thi.Location = New System.Drawing.Point(174, 280)
        Me.txtHoi_dong_thi.Name = "txtHoi_dong_thi"
        Me.txtHoi_dong_thi.Size = New System.Drawing.Size(462, 27)
        Me.txtHoi_dong_thi.TabIndex = 173
        Me.txtHoi_dong_thi.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 284)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 19)
        Me.Label5.TabIndex = 172
        Me.Label5.Text = "Hội đồng thi:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Visible = False
        '
        'txtTruong_tuyen_sinh
        '
        Me.txtTruong_tuyen_sinh.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTruong_tuyen_sinh.Location = New System.Drawing.Point(174, 249)
        Me.txtTruong_tuyen_sinh.Name = "txtTruong_tuyen_sinh"
        Me.txtTruong_tuyen_sinh.Size = New System.Drawing.Size(462, 27)
        Me.txtTruong_tuyen_sinh.TabIndex = 173
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(135, 19)
        Me.Label6.TabIndex = 172
        Me.Label6.Text = "Trường tuyển sinh:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDia_chi_dot_thi
        '
        Me.txtDia_chi_dot_thi.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDia_chi_dot_thi.Location = New System.Drawing.Point(174, 343)
        Me.txtDia_chi_dot_thi.Name = "txtDia_chi_dot_thi"
        Me.txtDia_chi_dot_thi.Size = New System.Drawing.Size(462, 27)
        Me.txtDia_chi_dot_thi.TabIndex = 173
        Me.txtDia_chi_dot_thi.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 347)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 19)
        Me.Label7.TabIndex = 172
        Me.Label7.Text = "Địa chỉ điểm thi :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Visible = False
        '
        'txtThoi_gian_du_thi
        '
        Me.txtThoi_gian_du_thi.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThoi_gian_du_thi.Location = New System.Drawing.Point(175, 376)
        Me.txtThoi_gian_du_thi.Name = "txtThoi_gian_du_thi"
        Me.txtThoi_gian_du_thi.Size = New System.Drawing.Size(462, 27)
        Me.txtThoi_gian_du_thi.TabIndex = 173
        Me.txtThoi_gian_du_thi.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(21, 380)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 19)
        Me.Label8.TabIndex = 172
        Me.Label8.Text = "Thời gian dự thi:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Visible = False
        '
        'txtKhoi_thi_TS
        '
        Me.txtKhoi_thi_TS.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKhoi_thi_TS.Location = New System.Drawing.Point(175, 409)
        Me.txtKhoi_thi_TS.Name = "txtKhoi_thi_TS"
        Me.txtKhoi_thi_TS.Size = New System.Drawing.Size(462, 27)
        Me.txtKhoi_thi_TS.TabIndex = 173
        Me.txtKhoi_thi_TS.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(21, 413)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 19)
        Me.Label9.TabIndex = 172
        Me.Label9.Text = "Khối thi:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Visible = False
        '
        'frmTS_DotTuyenSinh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(647, 203)
        Me.Controls.Add(Me.cmbID_he)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpDen_ngay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave_HS)
        Me.Controls.Add(Me.dtpTu_ngay)
        Me.Controls.Add(Me.lblTu_ngay)
        Me.Controls.Add(Me.lblMa_HS)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtTruong_tuyen_sinh)
        Me.Controls.Add(Me.txtHoi_dong_thi)
        Me.Controls.Add(Me.txtNam_tuyen_sinh)
        Me.Controls.Add(Me.txtKhoi_thi_TS)
        Me.Controls.Add(Me.txtThoi_gian_du_thi)
        Me.Controls.Add(Me.txtDia_chi_dot_thi)
        Me.Controls.Add(Me.txtDiem_thi)
        Me.Controls.Add(Me.txtTen_dot_tuyen)
        Me.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTS_DotTuyenSinh"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ĐỢT TUYỂN SINH"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTen_dot_tuyen As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtNam_tuyen_sinh As TextBox
    Friend WithEvents lblMa_HS As Label
    Public WithEvents dtpTu_ngay As DateTimePicker
    Friend WithEvents lblTu_ngay As Label
    Friend WithEvents cmdSave_HS As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdClose As DevExpress.XtraEditors.SimpleButton
    Public WithEvents dtpDen_ngay As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents txtDiem_thi As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbID_he As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txtHoi_dong_thi As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtTruong_tuyen_sinh As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtDia_chi_dot_thi As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtThoi_gian_du_thi As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtKhoi_thi_TS As TextBox
    Friend WithEvents Label9 As Label
End Class
