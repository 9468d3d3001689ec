<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_DKTonKho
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_DKTonKho))
        Me.g = New sg_Controls.sg_Grid
        Me.cboMaHang = New sg_Controls.sg_ComboTwoCol
        Me.cboMaKho = New sg_Controls.sg_ComboTwoCol
        Me.dtpNgayNhap = New sg_Controls.sg_DateTimePicker
        Me.txtSoLuong = New sg_Controls.sg_TextBox
        Me.txtThanhTien = New sg_Controls.sg_TextBox
        Me.txtMota = New sg_Controls.sg_TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnF2 = New System.Windows.Forms.Button
        Me.btnF4 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnF5 = New System.Windows.Forms.Button
        Me.txtID = New sg_Controls.sg_TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDKL_TenHang = New sg_Controls.sg_TextBox
        Me.txtDKL_MaHang = New sg_Controls.sg_TextBox
        Me.txtNam = New sg_Controls.sg_TextBox
        Me.txtDKL_Nam = New sg_Controls.sg_TextBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.txtTongTien = New sg_Controls.sg_TextBox
        Me.txtTongSoLuong = New sg_Controls.sg_TextBox
        CType(Me.g, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.TabIndex = 10
        Me.btnF1.TabStop = False
        '
        'btnF11
        '
        Me.btnF11.TabIndex = 11
        Me.btnF11.TabStop = False
        '
        'btnESC
        '
        Me.btnESC.TabIndex = 14
        Me.btnESC.TabStop = False
        '
        'g
        '
        Me.g.aaColNotNull = ""
        Me.g.aaCopy = False
        Me.g.aaPaste = False
        Me.g.AllowEditing = False
        Me.g.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.g.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.g.ColumnInfo = resources.GetString("g.ColumnInfo")
        Me.g.DragMode = C1.Win.C1FlexGrid.DragModeEnum.Manual
        Me.g.ExtendLastCol = True
        Me.g.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.g.Location = New System.Drawing.Point(7, 128)
        Me.g.Name = "g"
        Me.g.Rows.DefaultSize = 20
        Me.g.Size = New System.Drawing.Size(769, 370)
        Me.g.StyleInfo = resources.GetString("g.StyleInfo")
        Me.g.TabIndex = 12
        Me.g.TabStop = False
        '
        'cboMaHang
        '
        Me.cboMaHang.aaAcceptNextControl = True
        Me.cboMaHang.aaBorderLine = False
        Me.cboMaHang.aaCodeWidth = 100
        Me.cboMaHang.aaField3 = ""
        Me.cboMaHang.aaField4 = ""
        Me.cboMaHang.aaField5 = ""
        Me.cboMaHang.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboMaHang.aaLabel = "Hàng hoá"
        Me.cboMaHang.aaLabelWidth = 80
        Me.cboMaHang.aaListColWidth = "100,100,100,100"
        Me.cboMaHang.aaMaxDropDownItems = 6
        Me.cboMaHang.aaSelectIndex = -1
        Me.cboMaHang.aaValueCode = ""
        Me.cboMaHang.aaValueName = ""
        Me.cboMaHang.aaVisibleAddNew = False
        Me.cboMaHang.aaVisibleText = True
        Me.cboMaHang.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboMaHang.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cboMaHang.Location = New System.Drawing.Point(13, 26)
        Me.cboMaHang.Name = "cboMaHang"
        Me.cboMaHang.Size = New System.Drawing.Size(391, 24)
        Me.cboMaHang.TabIndex = 0
        '
        'cboMaKho
        '
        Me.cboMaKho.aaAcceptNextControl = True
        Me.cboMaKho.aaBorderLine = False
        Me.cboMaKho.aaCodeWidth = 100
        Me.cboMaKho.aaField3 = ""
        Me.cboMaKho.aaField4 = ""
        Me.cboMaKho.aaField5 = ""
        Me.cboMaKho.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboMaKho.aaLabel = "Kho hàng"
        Me.cboMaKho.aaLabelWidth = 80
        Me.cboMaKho.aaListColWidth = "100,100,100,100"
        Me.cboMaKho.aaMaxDropDownItems = 6
        Me.cboMaKho.aaSelectIndex = -1
        Me.cboMaKho.aaValueCode = ""
        Me.cboMaKho.aaValueName = ""
        Me.cboMaKho.aaVisibleAddNew = False
        Me.cboMaKho.aaVisibleText = True
        Me.cboMaKho.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboMaKho.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cboMaKho.Location = New System.Drawing.Point(13, 49)
        Me.cboMaKho.Name = "cboMaKho"
        Me.cboMaKho.Size = New System.Drawing.Size(391, 24)
        Me.cboMaKho.TabIndex = 1
        '
        'dtpNgayNhap
        '
        Me.dtpNgayNhap.aaAcceptNextControl = True
        Me.dtpNgayNhap.aaBorderLine = False
        Me.dtpNgayNhap.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpNgayNhap.aaLabel = "Ngày nhập"
        Me.dtpNgayNhap.aaLabelWidth = 80
        Me.dtpNgayNhap.aaSeSelectionRange = New System.Windows.Forms.SelectionRange(New Date(2012, 5, 11, 0, 0, 0, 0), New Date(2012, 5, 11, 0, 0, 0, 0))
        Me.dtpNgayNhap.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpNgayNhap.aaVisibleText = True
        Me.dtpNgayNhap.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpNgayNhap.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.dtpNgayNhap.Location = New System.Drawing.Point(405, 72)
        Me.dtpNgayNhap.Name = "dtpNgayNhap"
        Me.dtpNgayNhap.Size = New System.Drawing.Size(178, 24)
        Me.dtpNgayNhap.TabIndex = 4
        '
        'txtSoLuong
        '
        Me.txtSoLuong.aaAcceptNextControl = True
        Me.txtSoLuong.aaBorderLine = False
        Me.txtSoLuong.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtSoLuong.aaCustomFormat = "##,##0.########"
        Me.txtSoLuong.aaDecimalPoint = False
        Me.txtSoLuong.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtSoLuong.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSoLuong.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtSoLuong.aaFormatThousands = True
        Me.txtSoLuong.aaLabel = "Số lượng"
        Me.txtSoLuong.aaLabelSize = 10
        Me.txtSoLuong.aaLabelWidth = 80
        Me.txtSoLuong.aaMultiline = False
        Me.txtSoLuong.aaOnlyNumber = True
        Me.txtSoLuong.aaReadOnly = False
        Me.txtSoLuong.aaSelectAllFocus = True
        Me.txtSoLuong.aaText = "0"
        Me.txtSoLuong.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoLuong.aaVisibleText = True
        Me.txtSoLuong.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtSoLuong.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtSoLuong.Location = New System.Drawing.Point(13, 72)
        Me.txtSoLuong.Name = "txtSoLuong"
        Me.txtSoLuong.Size = New System.Drawing.Size(186, 24)
        Me.txtSoLuong.TabIndex = 2
        '
        'txtThanhTien
        '
        Me.txtThanhTien.aaAcceptNextControl = True
        Me.txtThanhTien.aaBorderLine = False
        Me.txtThanhTien.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtThanhTien.aaCustomFormat = "##,##0.########"
        Me.txtThanhTien.aaDecimalPoint = False
        Me.txtThanhTien.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtThanhTien.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtThanhTien.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtThanhTien.aaFormatThousands = True
        Me.txtThanhTien.aaLabel = "Thành tiền"
        Me.txtThanhTien.aaLabelSize = 10
        Me.txtThanhTien.aaLabelWidth = 80
        Me.txtThanhTien.aaMultiline = False
        Me.txtThanhTien.aaOnlyNumber = True
        Me.txtThanhTien.aaReadOnly = False
        Me.txtThanhTien.aaSelectAllFocus = True
        Me.txtThanhTien.aaText = "0"
        Me.txtThanhTien.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtThanhTien.aaVisibleText = True
        Me.txtThanhTien.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtThanhTien.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtThanhTien.Location = New System.Drawing.Point(201, 72)
        Me.txtThanhTien.Name = "txtThanhTien"
        Me.txtThanhTien.Size = New System.Drawing.Size(203, 24)
        Me.txtThanhTien.TabIndex = 3
        '
        'txtMota
        '
        Me.txtMota.aaAcceptNextControl = True
        Me.txtMota.aaBorderLine = False
        Me.txtMota.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtMota.aaCustomFormat = "##,##0.########"
        Me.txtMota.aaDecimalPoint = False
        Me.txtMota.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMota.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMota.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMota.aaFormatThousands = False
        Me.txtMota.aaLabel = "Mô tả"
        Me.txtMota.aaLabelSize = 10
        Me.txtMota.aaLabelWidth = 80
        Me.txtMota.aaMultiline = False
        Me.txtMota.aaOnlyNumber = False
        Me.txtMota.aaReadOnly = False
        Me.txtMota.aaSelectAllFocus = True
        Me.txtMota.aaText = ""
        Me.txtMota.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMota.aaVisibleText = True
        Me.txtMota.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMota.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMota.Location = New System.Drawing.Point(13, 95)
        Me.txtMota.Name = "txtMota"
        Me.txtMota.Size = New System.Drawing.Size(570, 26)
        Me.txtMota.TabIndex = 5
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(588, 95)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(65, 26)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAdd, "F3")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnF2
        '
        Me.btnF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF2.Image = CType(resources.GetObject("btnF2.Image"), System.Drawing.Image)
        Me.btnF2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF2.Location = New System.Drawing.Point(657, 96)
        Me.btnF2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(59, 25)
        Me.btnF2.TabIndex = 7
        Me.btnF2.TabStop = False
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
        Me.btnF4.Location = New System.Drawing.Point(632, 532)
        Me.btnF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(64, 25)
        Me.btnF4.TabIndex = 13
        Me.btnF4.TabStop = False
        Me.btnF4.Text = "Lưu"
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF4, "F4")
        Me.btnF4.UseVisualStyleBackColor = True
        Me.btnF4.Visible = False
        '
        'btnF5
        '
        Me.btnF5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF5.Image = CType(resources.GetObject("btnF5.Image"), System.Drawing.Image)
        Me.btnF5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF5.Location = New System.Drawing.Point(719, 96)
        Me.btnF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(57, 25)
        Me.btnF5.TabIndex = 8
        Me.btnF5.TabStop = False
        Me.btnF5.Text = "Xoá"
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF5, "F5")
        Me.btnF5.UseVisualStyleBackColor = True
        '
        'txtID
        '
        Me.txtID.aaAcceptNextControl = True
        Me.txtID.aaBorderLine = False
        Me.txtID.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtID.aaCustomFormat = "##,##0.########"
        Me.txtID.aaDecimalPoint = False
        Me.txtID.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtID.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtID.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtID.aaFormatThousands = False
        Me.txtID.aaLabel = "ID"
        Me.txtID.aaLabelSize = 10
        Me.txtID.aaLabelWidth = 100
        Me.txtID.aaMultiline = False
        Me.txtID.aaOnlyNumber = True
        Me.txtID.aaReadOnly = False
        Me.txtID.aaSelectAllFocus = True
        Me.txtID.aaText = "0"
        Me.txtID.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtID.aaVisibleText = True
        Me.txtID.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(465, 26)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(143, 24)
        Me.txtID.TabIndex = 9
        Me.txtID.TabStop = False
        Me.txtID.Tag = ""
        Me.txtID.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(410, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 16)
        Me.Label3.TabIndex = 92
        Me.Label3.Tag = "s,l"
        Me.Label3.Text = "( * )"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(410, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 16)
        Me.Label1.TabIndex = 93
        Me.Label1.Tag = "s,l"
        Me.Label1.Text = "( * )"
        '
        'txtDKL_TenHang
        '
        Me.txtDKL_TenHang.aaAcceptNextControl = True
        Me.txtDKL_TenHang.aaBorderLine = False
        Me.txtDKL_TenHang.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtDKL_TenHang.aaCustomFormat = "##,##0.########"
        Me.txtDKL_TenHang.aaDecimalPoint = False
        Me.txtDKL_TenHang.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_TenHang.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDKL_TenHang.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDKL_TenHang.aaFormatThousands = False
        Me.txtDKL_TenHang.aaLabel = "Tên hàng"
        Me.txtDKL_TenHang.aaLabelSize = 10
        Me.txtDKL_TenHang.aaLabelWidth = 75
        Me.txtDKL_TenHang.aaMultiline = False
        Me.txtDKL_TenHang.aaOnlyNumber = False
        Me.txtDKL_TenHang.aaReadOnly = False
        Me.txtDKL_TenHang.aaSelectAllFocus = True
        Me.txtDKL_TenHang.aaText = ""
        Me.txtDKL_TenHang.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDKL_TenHang.aaVisibleText = True
        Me.txtDKL_TenHang.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDKL_TenHang.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDKL_TenHang.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_TenHang.Location = New System.Drawing.Point(378, 533)
        Me.txtDKL_TenHang.Name = "txtDKL_TenHang"
        Me.txtDKL_TenHang.Size = New System.Drawing.Size(297, 24)
        Me.txtDKL_TenHang.TabIndex = 98
        Me.txtDKL_TenHang.TabStop = False
        Me.txtDKL_TenHang.Tag = "N"
        '
        'txtDKL_MaHang
        '
        Me.txtDKL_MaHang.aaAcceptNextControl = True
        Me.txtDKL_MaHang.aaBorderLine = False
        Me.txtDKL_MaHang.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtDKL_MaHang.aaCustomFormat = "##,##0.########"
        Me.txtDKL_MaHang.aaDecimalPoint = False
        Me.txtDKL_MaHang.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_MaHang.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDKL_MaHang.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDKL_MaHang.aaFormatThousands = False
        Me.txtDKL_MaHang.aaLabel = "Mã hàng"
        Me.txtDKL_MaHang.aaLabelSize = 10
        Me.txtDKL_MaHang.aaLabelWidth = 70
        Me.txtDKL_MaHang.aaMultiline = False
        Me.txtDKL_MaHang.aaOnlyNumber = False
        Me.txtDKL_MaHang.aaReadOnly = False
        Me.txtDKL_MaHang.aaSelectAllFocus = True
        Me.txtDKL_MaHang.aaText = ""
        Me.txtDKL_MaHang.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDKL_MaHang.aaVisibleText = True
        Me.txtDKL_MaHang.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDKL_MaHang.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDKL_MaHang.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_MaHang.Location = New System.Drawing.Point(140, 533)
        Me.txtDKL_MaHang.Name = "txtDKL_MaHang"
        Me.txtDKL_MaHang.Size = New System.Drawing.Size(232, 24)
        Me.txtDKL_MaHang.TabIndex = 97
        Me.txtDKL_MaHang.TabStop = False
        Me.txtDKL_MaHang.Tag = "N"
        '
        'txtNam
        '
        Me.txtNam.aaAcceptNextControl = True
        Me.txtNam.aaBorderLine = False
        Me.txtNam.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtNam.aaCustomFormat = ""
        Me.txtNam.aaDecimalPoint = False
        Me.txtNam.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtNam.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNam.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtNam.aaFormatThousands = False
        Me.txtNam.aaLabel = "Năm"
        Me.txtNam.aaLabelSize = 10
        Me.txtNam.aaLabelWidth = 80
        Me.txtNam.aaMultiline = False
        Me.txtNam.aaOnlyNumber = True
        Me.txtNam.aaReadOnly = True
        Me.txtNam.aaSelectAllFocus = True
        Me.txtNam.aaText = "0"
        Me.txtNam.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNam.aaVisibleText = True
        Me.txtNam.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtNam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtNam.Location = New System.Drawing.Point(13, 3)
        Me.txtNam.Name = "txtNam"
        Me.txtNam.Size = New System.Drawing.Size(186, 24)
        Me.txtNam.TabIndex = 102
        '
        'txtDKL_Nam
        '
        Me.txtDKL_Nam.aaAcceptNextControl = True
        Me.txtDKL_Nam.aaBorderLine = False
        Me.txtDKL_Nam.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtDKL_Nam.aaCustomFormat = ""
        Me.txtDKL_Nam.aaDecimalPoint = False
        Me.txtDKL_Nam.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_Nam.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDKL_Nam.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDKL_Nam.aaFormatThousands = False
        Me.txtDKL_Nam.aaLabel = "Năm"
        Me.txtDKL_Nam.aaLabelSize = 10
        Me.txtDKL_Nam.aaLabelWidth = 35
        Me.txtDKL_Nam.aaMultiline = False
        Me.txtDKL_Nam.aaOnlyNumber = True
        Me.txtDKL_Nam.aaReadOnly = False
        Me.txtDKL_Nam.aaSelectAllFocus = True
        Me.txtDKL_Nam.aaText = "0"
        Me.txtDKL_Nam.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDKL_Nam.aaVisibleText = True
        Me.txtDKL_Nam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDKL_Nam.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDKL_Nam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_Nam.Location = New System.Drawing.Point(7, 533)
        Me.txtDKL_Nam.Name = "txtDKL_Nam"
        Me.txtDKL_Nam.Size = New System.Drawing.Size(123, 24)
        Me.txtDKL_Nam.TabIndex = 103
        Me.txtDKL_Nam.TabStop = False
        Me.txtDKL_Nam.Tag = "N"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(672, 6)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 16)
        Me.LinkLabel1.TabIndex = 110
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Làm mới dữ liệu"
        '
        'txtTongTien
        '
        Me.txtTongTien.aaAcceptNextControl = True
        Me.txtTongTien.aaBorderLine = False
        Me.txtTongTien.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtTongTien.aaCustomFormat = "##,##0.########"
        Me.txtTongTien.aaDecimalPoint = False
        Me.txtTongTien.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTongTien.aaForeColor = System.Drawing.Color.Red
        Me.txtTongTien.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTongTien.aaFormatThousands = True
        Me.txtTongTien.aaLabel = "Tổng tiền"
        Me.txtTongTien.aaLabelSize = 10
        Me.txtTongTien.aaLabelWidth = 80
        Me.txtTongTien.aaMultiline = False
        Me.txtTongTien.aaOnlyNumber = True
        Me.txtTongTien.aaReadOnly = True
        Me.txtTongTien.aaSelectAllFocus = True
        Me.txtTongTien.aaText = "0"
        Me.txtTongTien.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTongTien.aaVisibleText = True
        Me.txtTongTien.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTongTien.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTongTien.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTongTien.Location = New System.Drawing.Point(543, 502)
        Me.txtTongTien.Name = "txtTongTien"
        Me.txtTongTien.Size = New System.Drawing.Size(233, 24)
        Me.txtTongTien.TabIndex = 115
        Me.txtTongTien.Tag = "N"
        '
        'txtTongSoLuong
        '
        Me.txtTongSoLuong.aaAcceptNextControl = True
        Me.txtTongSoLuong.aaBorderLine = False
        Me.txtTongSoLuong.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtTongSoLuong.aaCustomFormat = "##,##0.########"
        Me.txtTongSoLuong.aaDecimalPoint = False
        Me.txtTongSoLuong.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTongSoLuong.aaForeColor = System.Drawing.Color.Red
        Me.txtTongSoLuong.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTongSoLuong.aaFormatThousands = True
        Me.txtTongSoLuong.aaLabel = "Tổng số lượng"
        Me.txtTongSoLuong.aaLabelSize = 10
        Me.txtTongSoLuong.aaLabelWidth = 100
        Me.txtTongSoLuong.aaMultiline = False
        Me.txtTongSoLuong.aaOnlyNumber = True
        Me.txtTongSoLuong.aaReadOnly = True
        Me.txtTongSoLuong.aaSelectAllFocus = True
        Me.txtTongSoLuong.aaText = "0"
        Me.txtTongSoLuong.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTongSoLuong.aaVisibleText = True
        Me.txtTongSoLuong.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTongSoLuong.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTongSoLuong.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTongSoLuong.Location = New System.Drawing.Point(352, 502)
        Me.txtTongSoLuong.Name = "txtTongSoLuong"
        Me.txtTongSoLuong.Size = New System.Drawing.Size(185, 24)
        Me.txtTongSoLuong.TabIndex = 114
        Me.txtTongSoLuong.Tag = "N"
        '
        'S00F_DKTonKho
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.txtTongTien)
        Me.Controls.Add(Me.txtTongSoLuong)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.txtDKL_Nam)
        Me.Controls.Add(Me.txtNam)
        Me.Controls.Add(Me.txtDKL_TenHang)
        Me.Controls.Add(Me.txtDKL_MaHang)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.btnF2)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.cboMaKho)
        Me.Controls.Add(Me.txtMota)
        Me.Controls.Add(Me.txtThanhTien)
        Me.Controls.Add(Me.txtSoLuong)
        Me.Controls.Add(Me.dtpNgayNhap)
        Me.Controls.Add(Me.cboMaHang)
        Me.Controls.Add(Me.g)
        Me.Name = "S00F_DKTonKho"
        Me.Text = "TON KHO DAU KY"
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.g, 0)
        Me.Controls.SetChildIndex(Me.cboMaHang, 0)
        Me.Controls.SetChildIndex(Me.dtpNgayNhap, 0)
        Me.Controls.SetChildIndex(Me.txtSoLuong, 0)
        Me.Controls.SetChildIndex(Me.txtThanhTien, 0)
        Me.Controls.SetChildIndex(Me.txtMota, 0)
        Me.Controls.SetChildIndex(Me.cboMaKho, 0)
        Me.Controls.SetChildIndex(Me.btnAdd, 0)
        Me.Controls.SetChildIndex(Me.btnF4, 0)
        Me.Controls.SetChildIndex(Me.btnF2, 0)
        Me.Controls.SetChildIndex(Me.btnF5, 0)
        Me.Controls.SetChildIndex(Me.txtID, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.txtDKL_MaHang, 0)
        Me.Controls.SetChildIndex(Me.txtDKL_TenHang, 0)
        Me.Controls.SetChildIndex(Me.txtNam, 0)
        Me.Controls.SetChildIndex(Me.txtDKL_Nam, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.Controls.SetChildIndex(Me.txtTongSoLuong, 0)
        Me.Controls.SetChildIndex(Me.txtTongTien, 0)
        CType(Me.g, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents g As sg_Controls.sg_Grid
    Friend WithEvents cboMaHang As sg_Controls.sg_ComboTwoCol
    Friend WithEvents cboMaKho As sg_Controls.sg_ComboTwoCol
    Friend WithEvents dtpNgayNhap As sg_Controls.sg_DateTimePicker
    Friend WithEvents txtSoLuong As sg_Controls.sg_TextBox
    Friend WithEvents txtThanhTien As sg_Controls.sg_TextBox
    Friend WithEvents txtMota As sg_Controls.sg_TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Public WithEvents btnF2 As System.Windows.Forms.Button
    Public WithEvents btnF4 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnF5 As System.Windows.Forms.Button
    Friend WithEvents txtID As sg_Controls.sg_TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDKL_TenHang As sg_Controls.sg_TextBox
    Friend WithEvents txtDKL_MaHang As sg_Controls.sg_TextBox
    Friend WithEvents txtNam As sg_Controls.sg_TextBox
    Friend WithEvents txtDKL_Nam As sg_Controls.sg_TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtTongTien As sg_Controls.sg_TextBox
    Friend WithEvents txtTongSoLuong As sg_Controls.sg_TextBox
End Class
