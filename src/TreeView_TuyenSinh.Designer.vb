<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TreeView_TuyenSinh
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TreeView_TuyenSinh))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.trvTuyenSinh = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TreeView_TuyenSinhTheoMonThi1 = New Admission_TuyenSinh.TreeView_TuyenSinhTheoMonThi()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.TreeView_TuyenSinhTheoMonThi1)
        Me.GroupBox1.Controls.Add(Me.trvTuyenSinh)
        Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(257, 508)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "DANH SÁCH ĐỢT TUYỂN SINH"
        '
        'trvTuyenSinh
        '
        Me.trvTuyenSinh.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvTuyenSinh.Location = New System.Drawing.Point(3, 23)
        Me.trvTuyenSinh.Name = "trvTuyenSinh"
        Me.trvTuyenSinh.Size = New System.Drawing.Size(251, 482)
        Me.trvTuyenSinh.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "He.ico")
        Me.ImageList1.Images.SetKeyName(1, "He_open.ico")
        Me.ImageList1.Images.SetKeyName(2, "Khoa.ico")
        Me.ImageList1.Images.SetKeyName(3, "Khoa_open.ico")
        Me.ImageList1.Images.SetKeyName(4, "Khoa_hoc.ico")
        Me.ImageList1.Images.SetKeyName(5, "Khoa_hoc_open.ico")
        Me.ImageList1.Images.SetKeyName(6, "Chuyen_nganh.ico")
        Me.ImageList1.Images.SetKeyName(7, "Chuyen_nganh_open.ico")
        Me.ImageList1.Images.SetKeyName(8, "Lop.ico")
        '
        'TreeView_TuyenSinhTheoMonThi1
        '
        Me.TreeView_TuyenSinhTheoMonThi1.dt_tuyensinh = Nothing
        Me.TreeView_TuyenSinhTheoMonThi1.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.TreeView_TuyenSinhTheoMonThi1.Location = New System.Drawing.Point(182, 23)
        Me.TreeView_TuyenSinhTheoMonThi1.Name = "TreeView_TuyenSinhTheoMonThi1"
        Me.TreeView_TuyenSinhTheoMonThi1.Size = New System.Drawing.Size(8, 8)
        Me.TreeView_TuyenSinhTheoMonThi1.TabIndex = 1
        '
        'TreeView_TuyenSinh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 19.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Times New Roman", 10.0!)
        Me.Name = "TreeView_TuyenSinh"
        Me.Size = New System.Drawing.Size(264, 515)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents trvTuyenSinh As System.Windows.Forms.TreeView
    Friend WithEvents TreeView_TuyenSinhTheoMonThi1 As Admission_TuyenSinh.TreeView_TuyenSinhTheoMonThi

End Class
