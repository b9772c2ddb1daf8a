<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeHoachMonChiTietXepTiet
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
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdExit = New System.Windows.Forms.ToolStripButton()
        Me.lblTong_thuc_hanh = New System.Windows.Forms.Label()
        Me.lblTong_ly_thuyet = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdViewMonChiTiet = New System.Windows.Forms.DataGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewMonChiTiet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdExit})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(659, 27)
        Me.ToolStrip.TabIndex = 72
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.Save
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(134, 24)
        Me.cmdSave.Text = "Xếp kế hoạch"
        '
        'cmdExit
        '
        Me.cmdExit.Image = My.Resources.Resources.Close
        Me.cmdExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(73, 24)
        Me.cmdExit.Text = "Thoát"
        '
        'lblTong_thuc_hanh
        '
        Me.lblTong_thuc_hanh.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_thuc_hanh.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTong_thuc_hanh.Location = New System.Drawing.Point(608, 375)
        Me.lblTong_thuc_hanh.Name = "lblTong_thuc_hanh"
        Me.lblTong_thuc_hanh.Size = New System.Drawing.Size(51, 29)
        Me.lblTong_thuc_hanh.TabIndex = 78
        Me.lblTong_thuc_hanh.Text = "0"
        Me.lblTong_thuc_hanh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTong_ly_thuyet
        '
        Me.lblTong_ly_thuyet.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_ly_thuyet.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTong_ly_thuyet.Location = New System.Drawing.Point(456, 375)
        Me.lblTong_ly_thuyet.Name = "lblTong_ly_thuyet"
        Me.lblTong_ly_thuyet.Size = New System.Drawing.Size(51, 29)
        Me.lblTong_ly_thuyet.TabIndex = 77
        Me.lblTong_ly_thuyet.Text = "0"
        Me.lblTong_ly_thuyet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(503, 378)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 23)
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "Tổng TH/tuần:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(355, 375)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 29)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Tổng LT/tuần:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdViewMonChiTiet
        '
        Me.grdViewMonChiTiet.AllowUserToAddRows = False
        Me.grdViewMonChiTiet.AllowUserToDeleteRows = False
        Me.grdViewMonChiTiet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdViewMonChiTiet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewMonChiTiet.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdViewMonChiTiet.Location = New System.Drawing.Point(0, 68)
        Me.grdViewMonChiTiet.Name = "grdViewMonChiTiet"
        Me.grdViewMonChiTiet.RowHeadersVisible = False
        Me.grdViewMonChiTiet.RowTemplate.Height = 30
        Me.grdViewMonChiTiet.ShowCellErrors = False
        Me.grdViewMonChiTiet.ShowCellToolTips = False
        Me.grdViewMonChiTiet.Size = New System.Drawing.Size(659, 304)
        Me.grdViewMonChiTiet.TabIndex = 74
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(644, 29)
        Me.Label7.TabIndex = 73
        Me.Label7.Text = "XÁC ĐỊNH SỐ TIẾT LÝ THUYẾT, THỰC HÀNH CỦA TỪNG MÔN TRONG 1 TUẦN"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmKeHoachMonChiTietXepTiet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 404)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.lblTong_thuc_hanh)
        Me.Controls.Add(Me.lblTong_ly_thuyet)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdViewMonChiTiet)
        Me.Controls.Add(Me.Label7)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmKeHoachMonChiTietXepTiet"
        Me.Text = "LẬP KẾ HOẠCH MÔN CHI TIẾT"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewMonChiTiet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSave As ToolStripButton
    Friend WithEvents cmdExit As ToolStripButton
    Friend WithEvents lblTong_thuc_hanh As Label
    Friend WithEvents lblTong_ly_thuyet As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents grdViewMonChiTiet As DataGridView
    Friend WithEvents Label7 As Label
End Class
