<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_TheVip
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_TheVip))
        Me.txtMaThe = New sg_Controls.sg_TextBox
        Me.txtDienThoai = New sg_Controls.sg_TextBox
        Me.txtDiaChi = New sg_Controls.sg_TextBox
        Me.txtTenThe = New sg_Controls.sg_TextBox
        Me.txtMoTa = New sg_Controls.sg_TextBox
        Me.txtTenChuThe = New sg_Controls.sg_TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpNgayTao = New sg_Controls.sg_DateTimePicker
        Me.btnF3 = New System.Windows.Forms.Button
        Me.btnF2 = New System.Windows.Forms.Button
        Me.btnF4 = New System.Windows.Forms.Button
        Me.btnF5 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSuDung = New sg_Controls.sg_CheckBox
        Me.dtpSinhNhat = New sg_Controls.sg_DateTimePicker
        Me.dtpTuNgay = New sg_Controls.sg_DateTimePicker
        Me.dtpDenNgay = New sg_Controls.sg_DateTimePicker
        Me.txtChietKhau = New sg_Controls.sg_TextBox
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Location = New System.Drawing.Point(510, -1)
        '
        'btnF11
        '
        Me.btnF11.Location = New System.Drawing.Point(488, -1)
        '
        'btnESC
        '
        Me.btnESC.Location = New System.Drawing.Point(451, 415)
        Me.btnESC.TabIndex = 16
        '
        'txtMaThe
        '
        Me.txtMaThe.aaAcceptNextControl = True
        Me.txtMaThe.aaBorderLine = False
        Me.txtMaThe.aaCustomFormat = "##,##0.########"
        Me.txtMaThe.aaDecimalPoint = False
        Me.txtMaThe.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaThe.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaThe.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMaThe.aaFormatThousands = False
        Me.txtMaThe.aaLabel = "Mã thẻ"
        Me.txtMaThe.aaLabelSize = 10
        Me.txtMaThe.aaLabelWidth = 120
        Me.txtMaThe.aaMultiline = False
        Me.txtMaThe.aaOnlyNumber = False
        Me.txtMaThe.aaReadOnly = False
        Me.txtMaThe.aaSelectAllFocus = True
        Me.txtMaThe.aaText = ""
        Me.txtMaThe.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMaThe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMaThe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaThe.Location = New System.Drawing.Point(18, 12)
        Me.txtMaThe.Name = "txtMaThe"
        Me.txtMaThe.Size = New System.Drawing.Size(474, 24)
        Me.txtMaThe.TabIndex = 0
        '
        'txtDienThoai
        '
        Me.txtDienThoai.aaAcceptNextControl = True
        Me.txtDienThoai.aaBorderLine = False
        Me.txtDienThoai.aaCustomFormat = "##,##0.########"
        Me.txtDienThoai.aaDecimalPoint = False
        Me.txtDienThoai.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDienThoai.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDienThoai.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDienThoai.aaFormatThousands = False
        Me.txtDienThoai.aaLabel = "Điện thoại"
        Me.txtDienThoai.aaLabelSize = 10
        Me.txtDienThoai.aaLabelWidth = 120
        Me.txtDienThoai.aaMultiline = False
        Me.txtDienThoai.aaOnlyNumber = False
        Me.txtDienThoai.aaReadOnly = False
        Me.txtDienThoai.aaSelectAllFocus = True
        Me.txtDienThoai.aaText = ""
        Me.txtDienThoai.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDienThoai.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDienThoai.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienThoai.Location = New System.Drawing.Point(18, 230)
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Size = New System.Drawing.Size(474, 24)
        Me.txtDienThoai.TabIndex = 9
        '
        'txtDiaChi
        '
        Me.txtDiaChi.aaAcceptNextControl = True
        Me.txtDiaChi.aaBorderLine = False
        Me.txtDiaChi.aaCustomFormat = "##,##0.########"
        Me.txtDiaChi.aaDecimalPoint = False
        Me.txtDiaChi.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDiaChi.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDiaChi.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDiaChi.aaFormatThousands = False
        Me.txtDiaChi.aaLabel = "Địa chỉ"
        Me.txtDiaChi.aaLabelSize = 10
        Me.txtDiaChi.aaLabelWidth = 120
        Me.txtDiaChi.aaMultiline = False
        Me.txtDiaChi.aaOnlyNumber = False
        Me.txtDiaChi.aaReadOnly = False
        Me.txtDiaChi.aaSelectAllFocus = True
        Me.txtDiaChi.aaText = ""
        Me.txtDiaChi.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDiaChi.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDiaChi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiaChi.Location = New System.Drawing.Point(18, 207)
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Size = New System.Drawing.Size(474, 24)
        Me.txtDiaChi.TabIndex = 8
        '
        'txtTenThe
        '
        Me.txtTenThe.aaAcceptNextControl = True
        Me.txtTenThe.aaBorderLine = False
        Me.txtTenThe.aaCustomFormat = "##,##0.########"
        Me.txtTenThe.aaDecimalPoint = False
        Me.txtTenThe.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTenThe.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTenThe.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTenThe.aaFormatThousands = False
        Me.txtTenThe.aaLabel = "Tên thẻ"
        Me.txtTenThe.aaLabelSize = 10
        Me.txtTenThe.aaLabelWidth = 120
        Me.txtTenThe.aaMultiline = False
        Me.txtTenThe.aaOnlyNumber = False
        Me.txtTenThe.aaReadOnly = False
        Me.txtTenThe.aaSelectAllFocus = True
        Me.txtTenThe.aaText = ""
        Me.txtTenThe.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenThe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenThe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenThe.Location = New System.Drawing.Point(18, 35)
        Me.txtTenThe.Name = "txtTenThe"
        Me.txtTenThe.Size = New System.Drawing.Size(474, 24)
        Me.txtTenThe.TabIndex = 1
        '
        'txtMoTa
        '
        Me.txtMoTa.aaAcceptNextControl = True
        Me.txtMoTa.aaBorderLine = False
        Me.txtMoTa.aaCustomFormat = "##,##0.########"
        Me.txtMoTa.aaDecimalPoint = False
        Me.txtMoTa.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMoTa.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMoTa.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMoTa.aaFormatThousands = False
        Me.txtMoTa.aaLabel = "Ghi chú"
        Me.txtMoTa.aaLabelSize = 10
        Me.txtMoTa.aaLabelWidth = 120
        Me.txtMoTa.aaMultiline = True
        Me.txtMoTa.aaOnlyNumber = False
        Me.txtMoTa.aaReadOnly = False
        Me.txtMoTa.aaSelectAllFocus = True
        Me.txtMoTa.aaText = ""
        Me.txtMoTa.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMoTa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMoTa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoTa.Location = New System.Drawing.Point(18, 276)
        Me.txtMoTa.Name = "txtMoTa"
        Me.txtMoTa.Size = New System.Drawing.Size(474, 98)
        Me.txtMoTa.TabIndex = 11
        '
        'txtTenChuThe
        '
        Me.txtTenChuThe.aaAcceptNextControl = True
        Me.txtTenChuThe.aaBorderLine = False
        Me.txtTenChuThe.aaCustomFormat = "##,##0.########"
        Me.txtTenChuThe.aaDecimalPoint = False
        Me.txtTenChuThe.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTenChuThe.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTenChuThe.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTenChuThe.aaFormatThousands = False
        Me.txtTenChuThe.aaLabel = "Tên chủ thẻ"
        Me.txtTenChuThe.aaLabelSize = 10
        Me.txtTenChuThe.aaLabelWidth = 120
        Me.txtTenChuThe.aaMultiline = False
        Me.txtTenChuThe.aaOnlyNumber = False
        Me.txtTenChuThe.aaReadOnly = False
        Me.txtTenChuThe.aaSelectAllFocus = True
        Me.txtTenChuThe.aaText = ""
        Me.txtTenChuThe.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenChuThe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenChuThe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenChuThe.Location = New System.Drawing.Point(18, 184)
        Me.txtTenChuThe.Name = "txtTenChuThe"
        Me.txtTenChuThe.Size = New System.Drawing.Size(474, 24)
        Me.txtTenChuThe.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(494, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Tag = "s,l"
        Me.Label2.Text = "*"
        '
        'dtpNgayTao
        '
        Me.dtpNgayTao.aaAcceptNextControl = True
        Me.dtpNgayTao.aaBorderLine = False
        Me.dtpNgayTao.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpNgayTao.aaLabel = "Ngày phát hành"
        Me.dtpNgayTao.aaLabelWidth = 120
        Me.dtpNgayTao.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpNgayTao.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpNgayTao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgayTao.Location = New System.Drawing.Point(18, 81)
        Me.dtpNgayTao.Name = "dtpNgayTao"
        Me.dtpNgayTao.Size = New System.Drawing.Size(474, 24)
        Me.dtpNgayTao.TabIndex = 3
        Me.dtpNgayTao.Visible = False
        '
        'btnF3
        '
        Me.btnF3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF3.Image = CType(resources.GetObject("btnF3.Image"), System.Drawing.Image)
        Me.btnF3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF3.Location = New System.Drawing.Point(177, 415)
        Me.btnF3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(64, 25)
        Me.btnF3.TabIndex = 12
        Me.btnF3.Text = "Thêm mới"
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF3, "F3")
        Me.btnF3.UseVisualStyleBackColor = True
        '
        'btnF2
        '
        Me.btnF2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF2.Image = CType(resources.GetObject("btnF2.Image"), System.Drawing.Image)
        Me.btnF2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF2.Location = New System.Drawing.Point(307, 415)
        Me.btnF2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(64, 25)
        Me.btnF2.TabIndex = 14
        Me.btnF2.Text = "Sửa"
        Me.btnF2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF2, "F2")
        Me.btnF2.UseVisualStyleBackColor = True
        '
        'btnF4
        '
        Me.btnF4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF4.Image = CType(resources.GetObject("btnF4.Image"), System.Drawing.Image)
        Me.btnF4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF4.Location = New System.Drawing.Point(242, 415)
        Me.btnF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(64, 25)
        Me.btnF4.TabIndex = 13
        Me.btnF4.Text = "Lưu"
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF4, "F4")
        Me.btnF4.UseVisualStyleBackColor = True
        '
        'btnF5
        '
        Me.btnF5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF5.Image = CType(resources.GetObject("btnF5.Image"), System.Drawing.Image)
        Me.btnF5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF5.Location = New System.Drawing.Point(372, 415)
        Me.btnF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(64, 25)
        Me.btnF5.TabIndex = 15
        Me.btnF5.Text = "Xoá"
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF5, "F5")
        Me.btnF5.UseVisualStyleBackColor = True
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
        Me.chkSuDung.Location = New System.Drawing.Point(134, 158)
        Me.chkSuDung.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSuDung.Name = "chkSuDung"
        Me.chkSuDung.Size = New System.Drawing.Size(94, 20)
        Me.chkSuDung.TabIndex = 6
        Me.chkSuDung.Text = "Có sử dụng"
        Me.chkSuDung.UseVisualStyleBackColor = True
        '
        'dtpSinhNhat
        '
        Me.dtpSinhNhat.aaAcceptNextControl = True
        Me.dtpSinhNhat.aaBorderLine = False
        Me.dtpSinhNhat.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpSinhNhat.aaLabel = "Sinh nhật"
        Me.dtpSinhNhat.aaLabelWidth = 120
        Me.dtpSinhNhat.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpSinhNhat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpSinhNhat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSinhNhat.Location = New System.Drawing.Point(18, 253)
        Me.dtpSinhNhat.Name = "dtpSinhNhat"
        Me.dtpSinhNhat.Size = New System.Drawing.Size(474, 24)
        Me.dtpSinhNhat.TabIndex = 10
        '
        'dtpTuNgay
        '
        Me.dtpTuNgay.aaAcceptNextControl = True
        Me.dtpTuNgay.aaBorderLine = False
        Me.dtpTuNgay.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpTuNgay.aaLabel = "Hiệu lực từ ngày"
        Me.dtpTuNgay.aaLabelWidth = 120
        Me.dtpTuNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpTuNgay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpTuNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTuNgay.Location = New System.Drawing.Point(18, 104)
        Me.dtpTuNgay.Name = "dtpTuNgay"
        Me.dtpTuNgay.Size = New System.Drawing.Size(474, 24)
        Me.dtpTuNgay.TabIndex = 4
        '
        'dtpDenNgay
        '
        Me.dtpDenNgay.aaAcceptNextControl = True
        Me.dtpDenNgay.aaBorderLine = False
        Me.dtpDenNgay.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpDenNgay.aaLabel = "Đến ngày"
        Me.dtpDenNgay.aaLabelWidth = 120
        Me.dtpDenNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpDenNgay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpDenNgay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDenNgay.Location = New System.Drawing.Point(18, 127)
        Me.dtpDenNgay.Name = "dtpDenNgay"
        Me.dtpDenNgay.Size = New System.Drawing.Size(474, 24)
        Me.dtpDenNgay.TabIndex = 5
        '
        'txtChietKhau
        '
        Me.txtChietKhau.aaAcceptNextControl = True
        Me.txtChietKhau.aaBorderLine = False
        Me.txtChietKhau.aaCustomFormat = "##,##0.########"
        Me.txtChietKhau.aaDecimalPoint = False
        Me.txtChietKhau.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtChietKhau.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChietKhau.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtChietKhau.aaFormatThousands = False
        Me.txtChietKhau.aaLabel = "Chiết khấu thẻ"
        Me.txtChietKhau.aaLabelSize = 10
        Me.txtChietKhau.aaLabelWidth = 120
        Me.txtChietKhau.aaMultiline = False
        Me.txtChietKhau.aaOnlyNumber = True
        Me.txtChietKhau.aaReadOnly = False
        Me.txtChietKhau.aaSelectAllFocus = True
        Me.txtChietKhau.aaText = "0"
        Me.txtChietKhau.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtChietKhau.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtChietKhau.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChietKhau.Location = New System.Drawing.Point(18, 58)
        Me.txtChietKhau.Name = "txtChietKhau"
        Me.txtChietKhau.Size = New System.Drawing.Size(474, 24)
        Me.txtChietKhau.TabIndex = 2
        '
        'S00F_TheVip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 450)
        Me.Controls.Add(Me.txtTenThe)
        Me.Controls.Add(Me.txtMoTa)
        Me.Controls.Add(Me.txtChietKhau)
        Me.Controls.Add(Me.dtpDenNgay)
        Me.Controls.Add(Me.dtpTuNgay)
        Me.Controls.Add(Me.txtDiaChi)
        Me.Controls.Add(Me.dtpSinhNhat)
        Me.Controls.Add(Me.chkSuDung)
        Me.Controls.Add(Me.btnF3)
        Me.Controls.Add(Me.btnF2)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.dtpNgayTao)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDienThoai)
        Me.Controls.Add(Me.txtTenChuThe)
        Me.Controls.Add(Me.txtMaThe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "S00F_TheVip"
        Me.Text = "THE VIP"
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.txtMaThe, 0)
        Me.Controls.SetChildIndex(Me.txtTenChuThe, 0)
        Me.Controls.SetChildIndex(Me.txtDienThoai, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.dtpNgayTao, 0)
        Me.Controls.SetChildIndex(Me.btnF5, 0)
        Me.Controls.SetChildIndex(Me.btnF4, 0)
        Me.Controls.SetChildIndex(Me.btnF2, 0)
        Me.Controls.SetChildIndex(Me.btnF3, 0)
        Me.Controls.SetChildIndex(Me.chkSuDung, 0)
        Me.Controls.SetChildIndex(Me.dtpSinhNhat, 0)
        Me.Controls.SetChildIndex(Me.txtDiaChi, 0)
        Me.Controls.SetChildIndex(Me.dtpTuNgay, 0)
        Me.Controls.SetChildIndex(Me.dtpDenNgay, 0)
        Me.Controls.SetChildIndex(Me.txtChietKhau, 0)
        Me.Controls.SetChildIndex(Me.txtMoTa, 0)
        Me.Controls.SetChildIndex(Me.txtTenThe, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMaThe As sg_Controls.sg_TextBox
    Friend WithEvents txtDienThoai As sg_Controls.sg_TextBox
    Friend WithEvents txtDiaChi As sg_Controls.sg_TextBox
    Friend WithEvents txtTenThe As sg_Controls.sg_TextBox
    Friend WithEvents txtMoTa As sg_Controls.sg_TextBox
    Friend WithEvents txtTenChuThe As sg_Controls.sg_TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpNgayTao As sg_Controls.sg_DateTimePicker
    Public WithEvents btnF3 As System.Windows.Forms.Button
    Public WithEvents btnF2 As System.Windows.Forms.Button
    Public WithEvents btnF4 As System.Windows.Forms.Button
    Public WithEvents btnF5 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSuDung As sg_Controls.sg_CheckBox
    Friend WithEvents dtpSinhNhat As sg_Controls.sg_DateTimePicker
    Friend WithEvents dtpTuNgay As sg_Controls.sg_DateTimePicker
    Friend WithEvents dtpDenNgay As sg_Controls.sg_DateTimePicker
    Friend WithEvents txtChietKhau As sg_Controls.sg_TextBox
End Class
