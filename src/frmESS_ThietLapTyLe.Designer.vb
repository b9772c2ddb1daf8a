<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmESS_ThietLapTyLe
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPhan_tram_diem_CC = New System.Windows.Forms.TextBox()
        Me.txtPhan_tram_diem_KT = New System.Windows.Forms.TextBox()
        Me.txtPhan_tram_tp = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Điểm chuyên cần:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(53, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Điểm Kiểm tra:"
        '
        'txtPhan_tram_diem_CC
        '
        Me.txtPhan_tram_diem_CC.Location = New System.Drawing.Point(208, 7)
        Me.txtPhan_tram_diem_CC.Name = "txtPhan_tram_diem_CC"
        Me.txtPhan_tram_diem_CC.Size = New System.Drawing.Size(78, 27)
        Me.txtPhan_tram_diem_CC.TabIndex = 3
        Me.txtPhan_tram_diem_CC.Text = "50"
        '
        'txtPhan_tram_diem_KT
        '
        Me.txtPhan_tram_diem_KT.Location = New System.Drawing.Point(208, 40)
        Me.txtPhan_tram_diem_KT.Name = "txtPhan_tram_diem_KT"
        Me.txtPhan_tram_diem_KT.Size = New System.Drawing.Size(78, 27)
        Me.txtPhan_tram_diem_KT.TabIndex = 4
        Me.txtPhan_tram_diem_KT.Text = "50"
        '
        'txtPhan_tram_tp
        '
        Me.txtPhan_tram_tp.Location = New System.Drawing.Point(208, 90)
        Me.txtPhan_tram_tp.Name = "txtPhan_tram_tp"
        Me.txtPhan_tram_tp.Size = New System.Drawing.Size(78, 27)
        Me.txtPhan_tram_tp.TabIndex = 7
        Me.txtPhan_tram_tp.Text = "50"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(196, 19)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Phần trăm điểm thành phần:"
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.Save
        Me.cmdSave.Location = New System.Drawing.Point(154, 132)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 29)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Lưu"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Image = My.Resources.Resources.Cancel
        Me.SimpleButton1.Location = New System.Drawing.Point(235, 132)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 29)
        Me.SimpleButton1.TabIndex = 8
        Me.SimpleButton1.Text = "Thoát"
        '
        'frmESS_ThietLapTyLe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(311, 163)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.txtPhan_tram_tp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPhan_tram_diem_KT)
        Me.Controls.Add(Me.txtPhan_tram_diem_CC)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmESS_ThietLapTyLe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "THIẾT LẬP TỶ LỆ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents txtPhan_tram_diem_CC As TextBox
    Friend WithEvents txtPhan_tram_diem_KT As TextBox
    Friend WithEvents txtPhan_tram_tp As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
End Class
