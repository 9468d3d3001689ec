Imports sg_Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_DKL_HangHoa
    Inherits sys_InheritsForm.Template_4

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_DKL_HangHoa))
        Me.txtTenHang = New sg_Controls.sg_TextBox
        Me.cboNhomHang = New sg_Controls.sg_ComboTwoCol
        Me.dtpTuNgay = New sg_Controls.sg_DateTimePicker
        Me.dtpDenNgay = New sg_Controls.sg_DateTimePicker
        Me.txtMaHang = New sg_Controls.sg_TextBox
        Me.btnBoQua = New System.Windows.Forms.Button
        Me.btnNhan = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSuDung = New sg_Controls.sg_CheckBox
        Me.chkThanhPham = New sg_Controls.sg_CheckBox
        Me.chkHangHoa = New sg_Controls.sg_CheckBox
        Me.chkNVL = New sg_Controls.sg_CheckBox
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Location = New System.Drawing.Point(497, -1)
        Me.btnF1.TabIndex = 12
        '
        'btnF11
        '
        Me.btnF11.Location = New System.Drawing.Point(475, -1)
        Me.btnF11.TabIndex = 13
        '
        'btnESC
        '
        Me.btnESC.Location = New System.Drawing.Point(444, 248)
        Me.btnESC.TabIndex = 11
        Me.btnESC.Visible = False
        '
        'txtTenHang
        '
        Me.txtTenHang.aaAcceptNextControl = True
        Me.txtTenHang.aaBorderLine = False
        Me.txtTenHang.aaCustomFormat = "##,##0.########"
        Me.txtTenHang.aaDecimalPoint = False
        Me.txtTenHang.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTenHang.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTenHang.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTenHang.aaFormatThousands = False
        Me.txtTenHang.aaLabel = "Tên hàng"
        Me.txtTenHang.aaLabelSize = 10
        Me.txtTenHang.aaLabelWidth = 100
        Me.txtTenHang.aaMultiline = False
        Me.txtTenHang.aaOnlyNumber = False
        Me.txtTenHang.aaReadOnly = False
        Me.txtTenHang.aaSelectAllFocus = True
        Me.txtTenHang.aaText = ""
        Me.txtTenHang.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenHang.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenHang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenHang.Location = New System.Drawing.Point(7, 73)
        Me.txtTenHang.Name = "txtTenHang"
        Me.txtTenHang.Size = New System.Drawing.Size(478, 24)
        Me.txtTenHang.TabIndex = 4
        '
        'cboNhomHang
        '
        Me.cboNhomHang.aaAcceptNextControl = True
        Me.cboNhomHang.aaBorderLine = False
        Me.cboNhomHang.aaCodeWidth = 100
        Me.cboNhomHang.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboNhomHang.aaLabel = "Nhóm hàng"
        Me.cboNhomHang.aaLabelWidth = 100
        Me.cboNhomHang.aaMaxDropDownItems = 4
        Me.cboNhomHang.aaSelectIndex = -1
        Me.cboNhomHang.aaValueCode = ""
        Me.cboNhomHang.aaValueName = ""
        Me.cboNhomHang.aaVisibleAddNew = False
        Me.cboNhomHang.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboNhomHang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNhomHang.Location = New System.Drawing.Point(7, 96)
        Me.cboNhomHang.Name = "cboNhomHang"
        Me.cboNhomHang.Size = New System.Drawing.Size(478, 24)
        Me.cboNhomHang.TabIndex = 5
        '
        'dtpTuNgay
        '
        Me.dtpTuNgay.aaAcceptNextControl = True
        Me.dtpTuNgay.aaBorderLine = False
        Me.dtpTuNgay.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpTuNgay.aaLabel = "Từ ngày"
        Me.dtpTuNgay.aaLabelWidth = 100
        Me.dtpTuNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpTuNgay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpTuNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTuNgay.Location = New System.Drawing.Point(7, 27)
        Me.dtpTuNgay.Name = "dtpTuNgay"
        Me.dtpTuNgay.Size = New System.Drawing.Size(208, 24)
        Me.dtpTuNgay.TabIndex = 0
        '
        'dtpDenNgay
        '
        Me.dtpDenNgay.aaAcceptNextControl = True
        Me.dtpDenNgay.aaBorderLine = False
        Me.dtpDenNgay.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpDenNgay.aaLabel = "Đến ngày"
        Me.dtpDenNgay.aaLabelWidth = 80
        Me.dtpDenNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpDenNgay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpDenNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDenNgay.Location = New System.Drawing.Point(217, 27)
        Me.dtpDenNgay.Name = "dtpDenNgay"
        Me.dtpDenNgay.Size = New System.Drawing.Size(268, 24)
        Me.dtpDenNgay.TabIndex = 1
        '
        'txtMaHang
        '
        Me.txtMaHang.aaAcceptNextControl = True
        Me.txtMaHang.aaBorderLine = False
        Me.txtMaHang.aaCustomFormat = "##,##0.########"
        Me.txtMaHang.aaDecimalPoint = False
        Me.txtMaHang.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaHang.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaHang.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMaHang.aaFormatThousands = False
        Me.txtMaHang.aaLabel = "Mã hàng hoá"
        Me.txtMaHang.aaLabelSize = 10
        Me.txtMaHang.aaLabelWidth = 100
        Me.txtMaHang.aaMultiline = False
        Me.txtMaHang.aaOnlyNumber = False
        Me.txtMaHang.aaReadOnly = False
        Me.txtMaHang.aaSelectAllFocus = True
        Me.txtMaHang.aaText = ""
        Me.txtMaHang.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMaHang.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMaHang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaHang.Location = New System.Drawing.Point(7, 50)
        Me.txtMaHang.Name = "txtMaHang"
        Me.txtMaHang.Size = New System.Drawing.Size(291, 24)
        Me.txtMaHang.TabIndex = 2
        '
        'btnBoQua
        '
        Me.btnBoQua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBoQua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBoQua.Image = CType(resources.GetObject("btnBoQua.Image"), System.Drawing.Image)
        Me.btnBoQua.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBoQua.Location = New System.Drawing.Point(80, 248)
        Me.btnBoQua.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBoQua.Name = "btnBoQua"
        Me.btnBoQua.Size = New System.Drawing.Size(64, 25)
        Me.btnBoQua.TabIndex = 10
        Me.btnBoQua.Tag = "S"
        Me.btnBoQua.Text = "Bỏ qua"
        Me.btnBoQua.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnBoQua, "Esc")
        Me.btnBoQua.UseVisualStyleBackColor = True
        '
        'btnNhan
        '
        Me.btnNhan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNhan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNhan.Image = CType(resources.GetObject("btnNhan.Image"), System.Drawing.Image)
        Me.btnNhan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNhan.Location = New System.Drawing.Point(15, 248)
        Me.btnNhan.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNhan.Name = "btnNhan"
        Me.btnNhan.Size = New System.Drawing.Size(64, 25)
        Me.btnNhan.TabIndex = 9
        Me.btnNhan.Tag = "S"
        Me.btnNhan.Text = "Nhận"
        Me.btnNhan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnNhan, "Ctrl+N")
        Me.btnNhan.UseVisualStyleBackColor = True
        '
        'chkSuDung
        '
        Me.chkSuDung.aaAcceptNextControl = True
        Me.chkSuDung.aaChecked = True
        Me.chkSuDung.aaEnterNextControl = True
        Me.chkSuDung.aaLabel = "Còn sử dụng"
        Me.chkSuDung.AutoSize = True
        Me.chkSuDung.Checked = True
        Me.chkSuDung.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSuDung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuDung.Location = New System.Drawing.Point(302, 53)
        Me.chkSuDung.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSuDung.Name = "chkSuDung"
        Me.chkSuDung.Size = New System.Drawing.Size(101, 20)
        Me.chkSuDung.TabIndex = 3
        Me.chkSuDung.Text = "Còn sử dụng"
        Me.chkSuDung.UseVisualStyleBackColor = True
        '
        'chkThanhPham
        '
        Me.chkThanhPham.aaAcceptNextControl = True
        Me.chkThanhPham.aaChecked = True
        Me.chkThanhPham.aaEnterNextControl = True
        Me.chkThanhPham.aaLabel = "Thành phẩm"
        Me.chkThanhPham.Checked = True
        Me.chkThanhPham.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThanhPham.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.chkThanhPham.Location = New System.Drawing.Point(111, 127)
        Me.chkThanhPham.Margin = New System.Windows.Forms.Padding(4)
        Me.chkThanhPham.Name = "chkThanhPham"
        Me.chkThanhPham.Size = New System.Drawing.Size(121, 24)
        Me.chkThanhPham.TabIndex = 6
        Me.chkThanhPham.Text = "Thành phẩm"
        Me.chkThanhPham.UseVisualStyleBackColor = True
        '
        'chkHangHoa
        '
        Me.chkHangHoa.aaAcceptNextControl = True
        Me.chkHangHoa.aaChecked = True
        Me.chkHangHoa.aaEnterNextControl = True
        Me.chkHangHoa.aaLabel = "Hàng hoá"
        Me.chkHangHoa.Checked = True
        Me.chkHangHoa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHangHoa.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.chkHangHoa.Location = New System.Drawing.Point(237, 127)
        Me.chkHangHoa.Margin = New System.Windows.Forms.Padding(4)
        Me.chkHangHoa.Name = "chkHangHoa"
        Me.chkHangHoa.Size = New System.Drawing.Size(104, 24)
        Me.chkHangHoa.TabIndex = 7
        Me.chkHangHoa.Text = "Hàng hoá"
        Me.chkHangHoa.UseVisualStyleBackColor = True
        '
        'chkNVL
        '
        Me.chkNVL.aaAcceptNextControl = True
        Me.chkNVL.aaChecked = True
        Me.chkNVL.aaEnterNextControl = True
        Me.chkNVL.aaLabel = "Nguyên vật liệu"
        Me.chkNVL.Checked = True
        Me.chkNVL.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNVL.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.chkNVL.Location = New System.Drawing.Point(346, 127)
        Me.chkNVL.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNVL.Name = "chkNVL"
        Me.chkNVL.Size = New System.Drawing.Size(121, 24)
        Me.chkNVL.TabIndex = 8
        Me.chkNVL.Text = "Nguyên vật liệu"
        Me.chkNVL.UseVisualStyleBackColor = True
        '
        'S00F_DKL_HangHoa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 286)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkNVL)
        Me.Controls.Add(Me.chkHangHoa)
        Me.Controls.Add(Me.chkThanhPham)
        Me.Controls.Add(Me.txtMaHang)
        Me.Controls.Add(Me.dtpDenNgay)
        Me.Controls.Add(Me.chkSuDung)
        Me.Controls.Add(Me.btnBoQua)
        Me.Controls.Add(Me.btnNhan)
        Me.Controls.Add(Me.cboNhomHang)
        Me.Controls.Add(Me.dtpTuNgay)
        Me.Controls.Add(Me.txtTenHang)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S00F_DKL_HangHoa"
        Me.Text = "DIEU KIEN LOC HANG HOA"
        Me.Controls.SetChildIndex(Me.txtTenHang, 0)
        Me.Controls.SetChildIndex(Me.dtpTuNgay, 0)
        Me.Controls.SetChildIndex(Me.cboNhomHang, 0)
        Me.Controls.SetChildIndex(Me.btnNhan, 0)
        Me.Controls.SetChildIndex(Me.btnBoQua, 0)
        Me.Controls.SetChildIndex(Me.chkSuDung, 0)
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.dtpDenNgay, 0)
        Me.Controls.SetChildIndex(Me.txtMaHang, 0)
        Me.Controls.SetChildIndex(Me.chkThanhPham, 0)
        Me.Controls.SetChildIndex(Me.chkHangHoa, 0)
        Me.Controls.SetChildIndex(Me.chkNVL, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTenHang As sg_Controls.sg_TextBox
    Friend WithEvents cboNhomHang As sg_Controls.sg_ComboTwoCol
    Friend WithEvents dtpTuNgay As sg_Controls.sg_DateTimePicker
    Friend WithEvents dtpDenNgay As sg_Controls.sg_DateTimePicker
    Friend WithEvents txtMaHang As sg_Controls.sg_TextBox
    Public WithEvents btnBoQua As System.Windows.Forms.Button
    Public WithEvents btnNhan As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSuDung As sg_Controls.sg_CheckBox
    Friend WithEvents chkThanhPham As sg_Controls.sg_CheckBox
    Friend WithEvents chkHangHoa As sg_Controls.sg_CheckBox
    Friend WithEvents chkNVL As sg_Controls.sg_CheckBox
End Class
