<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_DKL_KhachHang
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_DKL_KhachHang))
        Me.dtpTuNgay = New sg_Controls.sg_DateTimePicker
        Me.dtpDenNgay = New sg_Controls.sg_DateTimePicker
        Me.btnBoQua = New System.Windows.Forms.Button
        Me.btnNhan = New System.Windows.Forms.Button
        Me.txtMaKH = New sg_Controls.sg_TextBox
        Me.txtTenKH = New sg_Controls.sg_TextBox
        Me.cboNhomKH = New sg_Controls.sg_ComboTwoCol
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSuDung = New sg_Controls.sg_CheckBox
        Me.chkNV = New sg_Controls.sg_CheckBox
        Me.chkNCC = New sg_Controls.sg_CheckBox
        Me.chkKH = New sg_Controls.sg_CheckBox
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Location = New System.Drawing.Point(430, 0)
        Me.btnF1.TabIndex = 11
        '
        'btnF11
        '
        Me.btnF11.Location = New System.Drawing.Point(407, 0)
        Me.btnF11.TabIndex = 12
        '
        'btnESC
        '
        Me.btnESC.Location = New System.Drawing.Point(388, 220)
        Me.btnESC.TabIndex = 13
        Me.btnESC.Visible = False
        '
        'dtpTuNgay
        '
        Me.dtpTuNgay.aaAcceptNextControl = True
        Me.dtpTuNgay.aaBorderLine = False
        Me.dtpTuNgay.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpTuNgay.aaLabel = "Từ ngày"
        Me.dtpTuNgay.aaLabelWidth = 100
        Me.dtpTuNgay.aaSeSelectionRange = New System.Windows.Forms.SelectionRange(New Date(2012, 5, 11, 0, 0, 0, 0), New Date(2012, 5, 11, 0, 0, 0, 0))
        Me.dtpTuNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpTuNgay.aaVisibleText = True
        Me.dtpTuNgay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpTuNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTuNgay.Location = New System.Drawing.Point(4, 17)
        Me.dtpTuNgay.Name = "dtpTuNgay"
        Me.dtpTuNgay.Size = New System.Drawing.Size(213, 24)
        Me.dtpTuNgay.TabIndex = 0
        '
        'dtpDenNgay
        '
        Me.dtpDenNgay.aaAcceptNextControl = True
        Me.dtpDenNgay.aaBorderLine = False
        Me.dtpDenNgay.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpDenNgay.aaLabel = "Đến ngày"
        Me.dtpDenNgay.aaLabelWidth = 100
        Me.dtpDenNgay.aaSeSelectionRange = New System.Windows.Forms.SelectionRange(New Date(2012, 5, 11, 0, 0, 0, 0), New Date(2012, 5, 11, 0, 0, 0, 0))
        Me.dtpDenNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpDenNgay.aaVisibleText = True
        Me.dtpDenNgay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpDenNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDenNgay.Location = New System.Drawing.Point(4, 40)
        Me.dtpDenNgay.Name = "dtpDenNgay"
        Me.dtpDenNgay.Size = New System.Drawing.Size(213, 24)
        Me.dtpDenNgay.TabIndex = 1
        '
        'btnBoQua
        '
        Me.btnBoQua.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBoQua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBoQua.Image = CType(resources.GetObject("btnBoQua.Image"), System.Drawing.Image)
        Me.btnBoQua.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBoQua.Location = New System.Drawing.Point(80, 220)
        Me.btnBoQua.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBoQua.Name = "btnBoQua"
        Me.btnBoQua.Size = New System.Drawing.Size(64, 25)
        Me.btnBoQua.TabIndex = 10
        Me.btnBoQua.Tag = "s"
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
        Me.btnNhan.Location = New System.Drawing.Point(15, 220)
        Me.btnNhan.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNhan.Name = "btnNhan"
        Me.btnNhan.Size = New System.Drawing.Size(64, 25)
        Me.btnNhan.TabIndex = 9
        Me.btnNhan.Tag = "s"
        Me.btnNhan.Text = "Nhận"
        Me.btnNhan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNhan.UseVisualStyleBackColor = True
        '
        'txtMaKH
        '
        Me.txtMaKH.aaAcceptNextControl = True
        Me.txtMaKH.aaBorderLine = False
        Me.txtMaKH.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtMaKH.aaCustomFormat = "##,##0.########"
        Me.txtMaKH.aaDecimalPoint = False
        Me.txtMaKH.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaKH.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaKH.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMaKH.aaFormatThousands = False
        Me.txtMaKH.aaLabel = "Mã đối tác"
        Me.txtMaKH.aaLabelSize = 10
        Me.txtMaKH.aaLabelWidth = 100
        Me.txtMaKH.aaMultiline = False
        Me.txtMaKH.aaOnlyNumber = False
        Me.txtMaKH.aaReadOnly = False
        Me.txtMaKH.aaSelectAllFocus = True
        Me.txtMaKH.aaText = ""
        Me.txtMaKH.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMaKH.aaVisibleText = True
        Me.txtMaKH.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMaKH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaKH.Location = New System.Drawing.Point(4, 63)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Size = New System.Drawing.Size(290, 24)
        Me.txtMaKH.TabIndex = 2
        '
        'txtTenKH
        '
        Me.txtTenKH.aaAcceptNextControl = True
        Me.txtTenKH.aaBorderLine = False
        Me.txtTenKH.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtTenKH.aaCustomFormat = "##,##0.########"
        Me.txtTenKH.aaDecimalPoint = False
        Me.txtTenKH.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTenKH.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTenKH.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTenKH.aaFormatThousands = False
        Me.txtTenKH.aaLabel = "Tên đối tác"
        Me.txtTenKH.aaLabelSize = 10
        Me.txtTenKH.aaLabelWidth = 100
        Me.txtTenKH.aaMultiline = False
        Me.txtTenKH.aaOnlyNumber = False
        Me.txtTenKH.aaReadOnly = False
        Me.txtTenKH.aaSelectAllFocus = True
        Me.txtTenKH.aaText = ""
        Me.txtTenKH.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenKH.aaVisibleText = True
        Me.txtTenKH.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenKH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKH.Location = New System.Drawing.Point(4, 86)
        Me.txtTenKH.Name = "txtTenKH"
        Me.txtTenKH.Size = New System.Drawing.Size(438, 24)
        Me.txtTenKH.TabIndex = 4
        '
        'cboNhomKH
        '
        Me.cboNhomKH.aaAcceptNextControl = True
        Me.cboNhomKH.aaBorderLine = False
        Me.cboNhomKH.aaCodeWidth = 100
        Me.cboNhomKH.aaField3 = ""
        Me.cboNhomKH.aaField4 = ""
        Me.cboNhomKH.aaField5 = ""
        Me.cboNhomKH.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboNhomKH.aaLabel = "Nhóm đối tác"
        Me.cboNhomKH.aaLabelWidth = 100
        Me.cboNhomKH.aaListColWidth = "100,100,100,100"
        Me.cboNhomKH.aaMaxDropDownItems = 5
        Me.cboNhomKH.aaSelectIndex = -1
        Me.cboNhomKH.aaValueCode = ""
        Me.cboNhomKH.aaValueName = ""
        Me.cboNhomKH.aaVisibleAddNew = False
        Me.cboNhomKH.aaVisibleText = True
        Me.cboNhomKH.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboNhomKH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNhomKH.Location = New System.Drawing.Point(4, 109)
        Me.cboNhomKH.Name = "cboNhomKH"
        Me.cboNhomKH.Size = New System.Drawing.Size(438, 24)
        Me.cboNhomKH.TabIndex = 5
        '
        'chkSuDung
        '
        Me.chkSuDung.aaAcceptNextControl = True
        Me.chkSuDung.aaChecked = True
        Me.chkSuDung.aaEnterNextControl = True
        Me.chkSuDung.aaLabel = "Có sử dụng"
        Me.chkSuDung.AutoSize = True
        Me.chkSuDung.Checked = True
        Me.chkSuDung.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSuDung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuDung.Location = New System.Drawing.Point(312, 63)
        Me.chkSuDung.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSuDung.Name = "chkSuDung"
        Me.chkSuDung.Size = New System.Drawing.Size(94, 20)
        Me.chkSuDung.TabIndex = 3
        Me.chkSuDung.Text = "Có sử dụng"
        Me.chkSuDung.UseVisualStyleBackColor = True
        '
        'chkNV
        '
        Me.chkNV.aaAcceptNextControl = True
        Me.chkNV.aaChecked = True
        Me.chkNV.aaEnterNextControl = True
        Me.chkNV.aaLabel = "Nhân viên nội bộ"
        Me.chkNV.AutoSize = True
        Me.chkNV.Checked = True
        Me.chkNV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNV.Location = New System.Drawing.Point(301, 152)
        Me.chkNV.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNV.Name = "chkNV"
        Me.chkNV.Size = New System.Drawing.Size(127, 20)
        Me.chkNV.TabIndex = 8
        Me.chkNV.Tag = "N"
        Me.chkNV.Text = "Nhân viên nội bộ"
        Me.chkNV.UseVisualStyleBackColor = True
        '
        'chkNCC
        '
        Me.chkNCC.aaAcceptNextControl = True
        Me.chkNCC.aaChecked = True
        Me.chkNCC.aaEnterNextControl = True
        Me.chkNCC.aaLabel = "Nhà cung cấp"
        Me.chkNCC.AutoSize = True
        Me.chkNCC.Checked = True
        Me.chkNCC.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNCC.Location = New System.Drawing.Point(172, 152)
        Me.chkNCC.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNCC.Name = "chkNCC"
        Me.chkNCC.Size = New System.Drawing.Size(110, 20)
        Me.chkNCC.TabIndex = 7
        Me.chkNCC.Tag = "N"
        Me.chkNCC.Text = "Nhà cung cấp"
        Me.chkNCC.UseVisualStyleBackColor = True
        '
        'chkKH
        '
        Me.chkKH.aaAcceptNextControl = True
        Me.chkKH.aaChecked = True
        Me.chkKH.aaEnterNextControl = True
        Me.chkKH.aaLabel = "Khách hàng"
        Me.chkKH.AutoSize = True
        Me.chkKH.Checked = True
        Me.chkKH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkKH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkKH.Location = New System.Drawing.Point(44, 152)
        Me.chkKH.Margin = New System.Windows.Forms.Padding(4)
        Me.chkKH.Name = "chkKH"
        Me.chkKH.Size = New System.Drawing.Size(97, 20)
        Me.chkKH.TabIndex = 6
        Me.chkKH.Tag = "N"
        Me.chkKH.Text = "Khách hàng"
        Me.chkKH.UseVisualStyleBackColor = True
        '
        'S00F_DKL_KhachHang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 258)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkNV)
        Me.Controls.Add(Me.chkNCC)
        Me.Controls.Add(Me.chkKH)
        Me.Controls.Add(Me.chkSuDung)
        Me.Controls.Add(Me.cboNhomKH)
        Me.Controls.Add(Me.txtTenKH)
        Me.Controls.Add(Me.txtMaKH)
        Me.Controls.Add(Me.btnBoQua)
        Me.Controls.Add(Me.btnNhan)
        Me.Controls.Add(Me.dtpDenNgay)
        Me.Controls.Add(Me.dtpTuNgay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S00F_DKL_KhachHang"
        Me.Text = "DIEU KIEN LOC KHACH HANG"
        Me.Controls.SetChildIndex(Me.dtpTuNgay, 0)
        Me.Controls.SetChildIndex(Me.dtpDenNgay, 0)
        Me.Controls.SetChildIndex(Me.btnNhan, 0)
        Me.Controls.SetChildIndex(Me.btnBoQua, 0)
        Me.Controls.SetChildIndex(Me.txtMaKH, 0)
        Me.Controls.SetChildIndex(Me.txtTenKH, 0)
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.cboNhomKH, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.chkSuDung, 0)
        Me.Controls.SetChildIndex(Me.chkKH, 0)
        Me.Controls.SetChildIndex(Me.chkNCC, 0)
        Me.Controls.SetChildIndex(Me.chkNV, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpTuNgay As sg_Controls.sg_DateTimePicker
    Friend WithEvents dtpDenNgay As sg_Controls.sg_DateTimePicker
    Public WithEvents btnBoQua As System.Windows.Forms.Button
    Public WithEvents btnNhan As System.Windows.Forms.Button
    Friend WithEvents txtMaKH As sg_Controls.sg_TextBox
    Friend WithEvents txtTenKH As sg_Controls.sg_TextBox
    Friend WithEvents cboNhomKH As sg_Controls.sg_ComboTwoCol
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSuDung As sg_Controls.sg_CheckBox
    Friend WithEvents chkNV As sg_Controls.sg_CheckBox
    Friend WithEvents chkNCC As sg_Controls.sg_CheckBox
    Friend WithEvents chkKH As sg_Controls.sg_CheckBox
End Class
