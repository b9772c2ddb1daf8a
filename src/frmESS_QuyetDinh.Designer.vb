<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmESS_QuyetDinh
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.btnThoat = New System.Windows.Forms.ToolStripButton()
        Me.cmdCheck_Diem = New System.Windows.Forms.ToolStripButton()
        Me.txtNoi_dung_quyet_dinh = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnThoat, Me.cmdCheck_Diem})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ToolStrip1.Size = New System.Drawing.Size(708, 27)
        Me.ToolStrip1.TabIndex = 277
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnThoat
        '
        Me.btnThoat.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Close
        Me.btnThoat.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnThoat.Name = "btnThoat"
        Me.btnThoat.Size = New System.Drawing.Size(61, 24)
        Me.btnThoat.Text = "Thoát"
        Me.btnThoat.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'cmdCheck_Diem
        '
        Me.cmdCheck_Diem.Image = Global.Admission_TuyenSinh.My.Resources.Resources.Save
        Me.cmdCheck_Diem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCheck_Diem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCheck_Diem.Name = "cmdCheck_Diem"
        Me.cmdCheck_Diem.Size = New System.Drawing.Size(141, 24)
        Me.cmdCheck_Diem.Text = "Cập nhật Quyết định"
        Me.cmdCheck_Diem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNoi_dung_quyet_dinh
        '
        Me.txtNoi_dung_quyet_dinh.Location = New System.Drawing.Point(12, 71)
        Me.txtNoi_dung_quyet_dinh.MaxLength = 500
        Me.txtNoi_dung_quyet_dinh.Multiline = True
        Me.txtNoi_dung_quyet_dinh.Name = "txtNoi_dung_quyet_dinh"
        Me.txtNoi_dung_quyet_dinh.Size = New System.Drawing.Size(684, 108)
        Me.txtNoi_dung_quyet_dinh.TabIndex = 278
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 49)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(218, 19)
        Me.Label3.TabIndex = 279
        Me.Label3.Text = "Cập nhật nội dung quyết định tuyển sinh:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmESS_QuyetDinh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(708, 261)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNoi_dung_quyet_dinh)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmESS_QuyetDinh"
        Me.Text = "frmESS_QuyetDinh"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents btnThoat As ToolStripButton
    Friend WithEvents cmdCheck_Diem As ToolStripButton
    Friend WithEvents txtNoi_dung_quyet_dinh As TextBox
    Friend WithEvents Label3 As Label
End Class
