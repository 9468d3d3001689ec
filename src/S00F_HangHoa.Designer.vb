<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_HangHoa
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_HangHoa))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTenHang_V = New sg_Controls.sg_TextBox()
        Me.txtTenHang_E = New sg_Controls.sg_TextBox()
        Me.txtMaHang = New sg_Controls.sg_TextBox()
        Me.txtMaHang2 = New sg_Controls.sg_TextBox()
        Me.txtDVT = New sg_Controls.sg_TextBox()
        Me.cboNhomHang = New sg_Controls.sg_ComboTwoCol()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnF3 = New System.Windows.Forms.Button()
        Me.btnF2 = New System.Windows.Forms.Button()
        Me.btnF4 = New System.Windows.Forms.Button()
        Me.btnF5 = New System.Windows.Forms.Button()
        Me.cboCachTinhGiaVon = New sg_Controls.sg_ComboTwoCol()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpNgayTao = New sg_Controls.sg_DateTimePicker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSuDung = New sg_Controls.sg_CheckBox()
        Me.chkTinhTonKho = New sg_Controls.sg_CheckBox()
        Me.radThanhPham = New System.Windows.Forms.RadioButton()
        Me.radHangHoa = New System.Windows.Forms.RadioButton()
        Me.radNVT = New System.Windows.Forms.RadioButton()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.chkHienThi = New sg_Controls.sg_CheckBox()
        Me.txtSTTu = New sg_Controls.sg_TextBox()
        Me.LnkGoiMonNhanh = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Location = New System.Drawing.Point(427, -1)
        '
        'btnF11
        '
        Me.btnF11.Location = New System.Drawing.Point(404, -1)
        '
        'btnESC
        '
        Me.btnESC.Location = New System.Drawing.Point(377, 280)
        Me.btnESC.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(431, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 16)
        Me.Label3.TabIndex = 28
        Me.Label3.Tag = "s,l"
        Me.Label3.Text = "*"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(314, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 16)
        Me.Label2.TabIndex = 27
        Me.Label2.Tag = "s,l"
        Me.Label2.Text = "*"
        '
        'txtTenHang_V
        '
        Me.txtTenHang_V.aaAcceptNextControl = True
        Me.txtTenHang_V.aaBorderLine = False
        Me.txtTenHang_V.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtTenHang_V.aaCustomFormat = "##,##0.########"
        Me.txtTenHang_V.aaDecimalPoint = False
        Me.txtTenHang_V.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTenHang_V.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTenHang_V.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTenHang_V.aaFormatThousands = False
        Me.txtTenHang_V.aaLabel = "Tên hàng"
        Me.txtTenHang_V.aaLabelSize = 10
        Me.txtTenHang_V.aaLabelWidth = 120
        Me.txtTenHang_V.aaMultiline = False
        Me.txtTenHang_V.aaOnlyNumber = False
        Me.txtTenHang_V.aaReadOnly = False
        Me.txtTenHang_V.aaSelectAllFocus = True
        Me.txtTenHang_V.aaText = ""
        Me.txtTenHang_V.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenHang_V.aaVisibleText = True
        Me.txtTenHang_V.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenHang_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenHang_V.Location = New System.Drawing.Point(12, 66)
        Me.txtTenHang_V.Name = "txtTenHang_V"
        Me.txtTenHang_V.Size = New System.Drawing.Size(417, 24)
        Me.txtTenHang_V.TabIndex = 4
        '
        'txtTenHang_E
        '
        Me.txtTenHang_E.aaAcceptNextControl = True
        Me.txtTenHang_E.aaBorderLine = False
        Me.txtTenHang_E.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtTenHang_E.aaCustomFormat = "##,##0.########"
        Me.txtTenHang_E.aaDecimalPoint = False
        Me.txtTenHang_E.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTenHang_E.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTenHang_E.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTenHang_E.aaFormatThousands = False
        Me.txtTenHang_E.aaLabel = "Tên tiếng anh"
        Me.txtTenHang_E.aaLabelSize = 10
        Me.txtTenHang_E.aaLabelWidth = 120
        Me.txtTenHang_E.aaMultiline = False
        Me.txtTenHang_E.aaOnlyNumber = False
        Me.txtTenHang_E.aaReadOnly = False
        Me.txtTenHang_E.aaSelectAllFocus = True
        Me.txtTenHang_E.aaText = ""
        Me.txtTenHang_E.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenHang_E.aaVisibleText = True
        Me.txtTenHang_E.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenHang_E.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenHang_E.Location = New System.Drawing.Point(12, 89)
        Me.txtTenHang_E.Name = "txtTenHang_E"
        Me.txtTenHang_E.Size = New System.Drawing.Size(417, 24)
        Me.txtTenHang_E.TabIndex = 5
        '
        'txtMaHang
        '
        Me.txtMaHang.aaAcceptNextControl = True
        Me.txtMaHang.aaBorderLine = False
        Me.txtMaHang.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaHang.aaCustomFormat = "##,##0.########"
        Me.txtMaHang.aaDecimalPoint = False
        Me.txtMaHang.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaHang.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaHang.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMaHang.aaFormatThousands = False
        Me.txtMaHang.aaLabel = "Mã hàng"
        Me.txtMaHang.aaLabelSize = 10
        Me.txtMaHang.aaLabelWidth = 120
        Me.txtMaHang.aaMultiline = False
        Me.txtMaHang.aaOnlyNumber = False
        Me.txtMaHang.aaReadOnly = False
        Me.txtMaHang.aaSelectAllFocus = True
        Me.txtMaHang.aaText = ""
        Me.txtMaHang.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMaHang.aaVisibleText = True
        Me.txtMaHang.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMaHang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaHang.Location = New System.Drawing.Point(12, 43)
        Me.txtMaHang.Name = "txtMaHang"
        Me.txtMaHang.Size = New System.Drawing.Size(299, 24)
        Me.txtMaHang.TabIndex = 3
        '
        'txtMaHang2
        '
        Me.txtMaHang2.aaAcceptNextControl = True
        Me.txtMaHang2.aaBorderLine = False
        Me.txtMaHang2.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtMaHang2.aaCustomFormat = "##,##0.########"
        Me.txtMaHang2.aaDecimalPoint = False
        Me.txtMaHang2.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaHang2.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaHang2.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMaHang2.aaFormatThousands = False
        Me.txtMaHang2.aaLabel = "Mã phụ"
        Me.txtMaHang2.aaLabelSize = 10
        Me.txtMaHang2.aaLabelWidth = 120
        Me.txtMaHang2.aaMultiline = False
        Me.txtMaHang2.aaOnlyNumber = False
        Me.txtMaHang2.aaReadOnly = False
        Me.txtMaHang2.aaSelectAllFocus = True
        Me.txtMaHang2.aaText = ""
        Me.txtMaHang2.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMaHang2.aaVisibleText = True
        Me.txtMaHang2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMaHang2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaHang2.Location = New System.Drawing.Point(22, 266)
        Me.txtMaHang2.Name = "txtMaHang2"
        Me.txtMaHang2.Size = New System.Drawing.Size(57, 24)
        Me.txtMaHang2.TabIndex = 1
        Me.txtMaHang2.Visible = False
        '
        'txtDVT
        '
        Me.txtDVT.aaAcceptNextControl = True
        Me.txtDVT.aaBorderLine = False
        Me.txtDVT.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtDVT.aaCustomFormat = "##,##0.########"
        Me.txtDVT.aaDecimalPoint = False
        Me.txtDVT.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDVT.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDVT.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDVT.aaFormatThousands = False
        Me.txtDVT.aaLabel = "Đơn vị tính"
        Me.txtDVT.aaLabelSize = 10
        Me.txtDVT.aaLabelWidth = 120
        Me.txtDVT.aaMultiline = False
        Me.txtDVT.aaOnlyNumber = False
        Me.txtDVT.aaReadOnly = False
        Me.txtDVT.aaSelectAllFocus = True
        Me.txtDVT.aaText = ""
        Me.txtDVT.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDVT.aaVisibleText = True
        Me.txtDVT.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDVT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDVT.Location = New System.Drawing.Point(12, 112)
        Me.txtDVT.Name = "txtDVT"
        Me.txtDVT.Size = New System.Drawing.Size(266, 24)
        Me.txtDVT.TabIndex = 6
        '
        'cboNhomHang
        '
        Me.cboNhomHang.aaAcceptNextControl = True
        Me.cboNhomHang.aaBorderLine = False
        Me.cboNhomHang.aaCodeWidth = 140
        Me.cboNhomHang.aaField3 = ""
        Me.cboNhomHang.aaField4 = ""
        Me.cboNhomHang.aaField5 = ""
        Me.cboNhomHang.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboNhomHang.aaLabel = "Nhóm hàng"
        Me.cboNhomHang.aaLabelWidth = 120
        Me.cboNhomHang.aaListColWidth = "100,100,100,100"
        Me.cboNhomHang.aaMaxDropDownItems = 6
        Me.cboNhomHang.aaSelectIndex = -1
        Me.cboNhomHang.aaValueCode = ""
        Me.cboNhomHang.aaValueName = ""
        Me.cboNhomHang.aaVisibleAddNew = False
        Me.cboNhomHang.aaVisibleText = True
        Me.cboNhomHang.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboNhomHang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNhomHang.Location = New System.Drawing.Point(12, 135)
        Me.cboNhomHang.Name = "cboNhomHang"
        Me.cboNhomHang.Size = New System.Drawing.Size(417, 24)
        Me.cboNhomHang.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(431, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 16)
        Me.Label1.TabIndex = 29
        Me.Label1.Tag = "s,l"
        Me.Label1.Text = "*"
        '
        'btnF3
        '
        Me.btnF3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF3.Image = CType(resources.GetObject("btnF3.Image"), System.Drawing.Image)
        Me.btnF3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF3.Location = New System.Drawing.Point(95, 280)
        Me.btnF3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(64, 25)
        Me.btnF3.TabIndex = 13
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
        Me.btnF2.Location = New System.Drawing.Point(225, 280)
        Me.btnF2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(64, 25)
        Me.btnF2.TabIndex = 15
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
        Me.btnF4.Location = New System.Drawing.Point(160, 280)
        Me.btnF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(64, 25)
        Me.btnF4.TabIndex = 14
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
        Me.btnF5.Location = New System.Drawing.Point(290, 280)
        Me.btnF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(64, 25)
        Me.btnF5.TabIndex = 16
        Me.btnF5.Text = "Xoá"
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF5, "F5")
        Me.btnF5.UseVisualStyleBackColor = True
        '
        'cboCachTinhGiaVon
        '
        Me.cboCachTinhGiaVon.aaAcceptNextControl = True
        Me.cboCachTinhGiaVon.aaBorderLine = False
        Me.cboCachTinhGiaVon.aaCodeWidth = 70
        Me.cboCachTinhGiaVon.aaField3 = ""
        Me.cboCachTinhGiaVon.aaField4 = ""
        Me.cboCachTinhGiaVon.aaField5 = ""
        Me.cboCachTinhGiaVon.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboCachTinhGiaVon.aaLabel = "Cách tính giá vốn"
        Me.cboCachTinhGiaVon.aaLabelWidth = 120
        Me.cboCachTinhGiaVon.aaListColWidth = "100,100,100,100"
        Me.cboCachTinhGiaVon.aaMaxDropDownItems = 3
        Me.cboCachTinhGiaVon.aaSelectIndex = -1
        Me.cboCachTinhGiaVon.aaValueCode = ""
        Me.cboCachTinhGiaVon.aaValueName = ""
        Me.cboCachTinhGiaVon.aaVisibleAddNew = False
        Me.cboCachTinhGiaVon.aaVisibleText = True
        Me.cboCachTinhGiaVon.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboCachTinhGiaVon.Enabled = False
        Me.cboCachTinhGiaVon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCachTinhGiaVon.Location = New System.Drawing.Point(12, 158)
        Me.cboCachTinhGiaVon.Name = "cboCachTinhGiaVon"
        Me.cboCachTinhGiaVon.Size = New System.Drawing.Size(417, 24)
        Me.cboCachTinhGiaVon.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(281, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 16)
        Me.Label4.TabIndex = 26
        Me.Label4.Tag = "s,l"
        Me.Label4.Text = "*"
        '
        'dtpNgayTao
        '
        Me.dtpNgayTao.aaAcceptNextControl = True
        Me.dtpNgayTao.aaBorderLine = False
        Me.dtpNgayTao.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpNgayTao.aaLabel = "Ngày tạo"
        Me.dtpNgayTao.aaLabelWidth = 120
        Me.dtpNgayTao.aaSeSelectionRange = New System.Windows.Forms.SelectionRange(New Date(2011, 12, 16, 0, 0, 0, 0), New Date(2011, 12, 16, 0, 0, 0, 0))
        Me.dtpNgayTao.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpNgayTao.aaVisibleText = True
        Me.dtpNgayTao.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpNgayTao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgayTao.Location = New System.Drawing.Point(9, 286)
        Me.dtpNgayTao.Name = "dtpNgayTao"
        Me.dtpNgayTao.Size = New System.Drawing.Size(51, 24)
        Me.dtpNgayTao.TabIndex = 25
        Me.dtpNgayTao.Visible = False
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
        Me.chkSuDung.Location = New System.Drawing.Point(296, 191)
        Me.chkSuDung.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSuDung.Name = "chkSuDung"
        Me.chkSuDung.Size = New System.Drawing.Size(94, 20)
        Me.chkSuDung.TabIndex = 11
        Me.chkSuDung.Text = "Có sử dụng"
        Me.chkSuDung.UseVisualStyleBackColor = True
        '
        'chkTinhTonKho
        '
        Me.chkTinhTonKho.aaAcceptNextControl = True
        Me.chkTinhTonKho.aaChecked = True
        Me.chkTinhTonKho.aaEnterNextControl = True
        Me.chkTinhTonKho.aaLabel = "Theo dõi tồn kho"
        Me.chkTinhTonKho.AutoSize = True
        Me.chkTinhTonKho.Checked = True
        Me.chkTinhTonKho.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTinhTonKho.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTinhTonKho.Location = New System.Drawing.Point(133, 191)
        Me.chkTinhTonKho.Margin = New System.Windows.Forms.Padding(4)
        Me.chkTinhTonKho.Name = "chkTinhTonKho"
        Me.chkTinhTonKho.Size = New System.Drawing.Size(127, 20)
        Me.chkTinhTonKho.TabIndex = 10
        Me.chkTinhTonKho.Text = "Theo dõi tồn kho"
        Me.chkTinhTonKho.UseVisualStyleBackColor = True
        '
        'radThanhPham
        '
        Me.radThanhPham.AutoSize = True
        Me.radThanhPham.Checked = True
        Me.radThanhPham.Location = New System.Drawing.Point(34, 11)
        Me.radThanhPham.Name = "radThanhPham"
        Me.radThanhPham.Size = New System.Drawing.Size(97, 20)
        Me.radThanhPham.TabIndex = 0
        Me.radThanhPham.TabStop = True
        Me.radThanhPham.Text = "Thành phẩm"
        Me.radThanhPham.UseVisualStyleBackColor = True
        '
        'radHangHoa
        '
        Me.radHangHoa.AutoSize = True
        Me.radHangHoa.Location = New System.Drawing.Point(149, 11)
        Me.radHangHoa.Name = "radHangHoa"
        Me.radHangHoa.Size = New System.Drawing.Size(81, 20)
        Me.radHangHoa.TabIndex = 1
        Me.radHangHoa.Text = "Hàng hoá"
        Me.radHangHoa.UseVisualStyleBackColor = True
        '
        'radNVT
        '
        Me.radNVT.AutoSize = True
        Me.radNVT.Location = New System.Drawing.Point(256, 11)
        Me.radNVT.Name = "radNVT"
        Me.radNVT.Size = New System.Drawing.Size(114, 20)
        Me.radNVT.TabIndex = 2
        Me.radNVT.Text = "Nguyên vật liệu"
        Me.radNVT.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(1, 236)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 16)
        Me.LinkLabel1.TabIndex = 111
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Làm mới dữ liệu"
        '
        'chkHienThi
        '
        Me.chkHienThi.aaAcceptNextControl = True
        Me.chkHienThi.aaChecked = True
        Me.chkHienThi.aaEnterNextControl = True
        Me.chkHienThi.aaLabel = "Hiển thị trên màn hình bán hàng"
        Me.chkHienThi.AutoSize = True
        Me.chkHienThi.Checked = True
        Me.chkHienThi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHienThi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHienThi.Location = New System.Drawing.Point(133, 219)
        Me.chkHienThi.Margin = New System.Windows.Forms.Padding(4)
        Me.chkHienThi.Name = "chkHienThi"
        Me.chkHienThi.Size = New System.Drawing.Size(211, 20)
        Me.chkHienThi.TabIndex = 12
        Me.chkHienThi.Text = "Hiển thị trên màn hình bán hàng"
        Me.chkHienThi.UseVisualStyleBackColor = True
        '
        'txtSTTu
        '
        Me.txtSTTu.aaAcceptNextControl = True
        Me.txtSTTu.aaBorderLine = False
        Me.txtSTTu.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtSTTu.aaCustomFormat = "##,##0.########"
        Me.txtSTTu.aaDecimalPoint = False
        Me.txtSTTu.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtSTTu.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSTTu.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtSTTu.aaFormatThousands = False
        Me.txtSTTu.aaLabel = "Số thứ tự"
        Me.txtSTTu.aaLabelSize = 10
        Me.txtSTTu.aaLabelWidth = 70
        Me.txtSTTu.aaMultiline = False
        Me.txtSTTu.aaOnlyNumber = True
        Me.txtSTTu.aaReadOnly = False
        Me.txtSTTu.aaSelectAllFocus = True
        Me.txtSTTu.aaText = "0"
        Me.txtSTTu.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSTTu.aaVisibleText = True
        Me.txtSTTu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtSTTu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSTTu.Location = New System.Drawing.Point(300, 112)
        Me.txtSTTu.Name = "txtSTTu"
        Me.txtSTTu.Size = New System.Drawing.Size(129, 24)
        Me.txtSTTu.TabIndex = 7
        '
        'LnkGoiMonNhanh
        '
        Me.LnkGoiMonNhanh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LnkGoiMonNhanh.AutoSize = True
        Me.LnkGoiMonNhanh.Location = New System.Drawing.Point(331, 47)
        Me.LnkGoiMonNhanh.Name = "LnkGoiMonNhanh"
        Me.LnkGoiMonNhanh.Size = New System.Drawing.Size(96, 16)
        Me.LnkGoiMonNhanh.TabIndex = 115
        Me.LnkGoiMonNhanh.TabStop = True
        Me.LnkGoiMonNhanh.Text = "Gọi món nhanh"
        '
        'S00F_HangHoa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(451, 314)
        Me.Controls.Add(Me.LnkGoiMonNhanh)
        Me.Controls.Add(Me.cboNhomHang)
        Me.Controls.Add(Me.txtTenHang_E)
        Me.Controls.Add(Me.txtSTTu)
        Me.Controls.Add(Me.chkHienThi)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.radNVT)
        Me.Controls.Add(Me.radHangHoa)
        Me.Controls.Add(Me.radThanhPham)
        Me.Controls.Add(Me.chkTinhTonKho)
        Me.Controls.Add(Me.chkSuDung)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpNgayTao)
        Me.Controls.Add(Me.cboCachTinhGiaVon)
        Me.Controls.Add(Me.btnF3)
        Me.Controls.Add(Me.btnF2)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDVT)
        Me.Controls.Add(Me.txtMaHang2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtTenHang_V)
        Me.Controls.Add(Me.txtMaHang)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "S00F_HangHoa"
        Me.Text = "HÀNG HOÁ"
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.txtMaHang, 0)
        Me.Controls.SetChildIndex(Me.txtTenHang_V, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txtMaHang2, 0)
        Me.Controls.SetChildIndex(Me.txtDVT, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.btnF5, 0)
        Me.Controls.SetChildIndex(Me.btnF4, 0)
        Me.Controls.SetChildIndex(Me.btnF2, 0)
        Me.Controls.SetChildIndex(Me.btnF3, 0)
        Me.Controls.SetChildIndex(Me.cboCachTinhGiaVon, 0)
        Me.Controls.SetChildIndex(Me.dtpNgayTao, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.chkSuDung, 0)
        Me.Controls.SetChildIndex(Me.chkTinhTonKho, 0)
        Me.Controls.SetChildIndex(Me.radThanhPham, 0)
        Me.Controls.SetChildIndex(Me.radHangHoa, 0)
        Me.Controls.SetChildIndex(Me.radNVT, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.Controls.SetChildIndex(Me.chkHienThi, 0)
        Me.Controls.SetChildIndex(Me.txtSTTu, 0)
        Me.Controls.SetChildIndex(Me.txtTenHang_E, 0)
        Me.Controls.SetChildIndex(Me.cboNhomHang, 0)
        Me.Controls.SetChildIndex(Me.LnkGoiMonNhanh, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTenHang_V As sg_Controls.sg_TextBox
    Friend WithEvents txtTenHang_E As sg_Controls.sg_TextBox
    Friend WithEvents txtMaHang As sg_Controls.sg_TextBox
    Friend WithEvents txtMaHang2 As sg_Controls.sg_TextBox
    Friend WithEvents txtDVT As sg_Controls.sg_TextBox
    Friend WithEvents cboNhomHang As sg_Controls.sg_ComboTwoCol
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents btnF3 As System.Windows.Forms.Button
    Public WithEvents btnF2 As System.Windows.Forms.Button
    Public WithEvents btnF4 As System.Windows.Forms.Button
    Public WithEvents btnF5 As System.Windows.Forms.Button
    Friend WithEvents cboCachTinhGiaVon As sg_Controls.sg_ComboTwoCol
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpNgayTao As sg_Controls.sg_DateTimePicker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSuDung As sg_Controls.sg_CheckBox
    Friend WithEvents chkTinhTonKho As sg_Controls.sg_CheckBox
    Friend WithEvents radThanhPham As System.Windows.Forms.RadioButton
    Friend WithEvents radHangHoa As System.Windows.Forms.RadioButton
    Friend WithEvents radNVT As System.Windows.Forms.RadioButton
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents chkHienThi As sg_Controls.sg_CheckBox
    Friend WithEvents txtSTTu As sg_Controls.sg_TextBox
    Friend WithEvents LnkGoiMonNhanh As System.Windows.Forms.LinkLabel
End Class
