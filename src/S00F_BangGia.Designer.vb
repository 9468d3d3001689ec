<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_BangGia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_BangGia))
        Me.tabBangGia = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboBangGiaGioVang = New sg_Controls.sg_ComboTwoCol
        Me.txtSoPhutTre = New sg_Controls.sg_TextBox
        Me.txtSoPhutSom = New sg_Controls.sg_TextBox
        Me.chkSuDung = New sg_Controls.sg_CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboPhutKetThuc = New System.Windows.Forms.ComboBox
        Me.cboGioKetThuc = New System.Windows.Forms.ComboBox
        Me.cboPhutBatDau = New System.Windows.Forms.ComboBox
        Me.cboGioBatDau = New System.Windows.Forms.ComboBox
        Me.dtpDenNgay = New sg_Controls.sg_DateTimePicker
        Me.dtpTuNgay = New sg_Controls.sg_DateTimePicker
        Me.gCol = New sg_Controls.sg_Grid
        Me.btnXoa = New System.Windows.Forms.Button
        Me.btnThem = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtGiaTri = New sg_Controls.sg_TextBox
        Me.btnDieuChinh = New System.Windows.Forms.Button
        Me.cboBangGia = New sg_Controls.sg_ComboTwoCol
        Me.radGiamTien = New System.Windows.Forms.RadioButton
        Me.radTangTien = New System.Windows.Forms.RadioButton
        Me.radGiamPhanTram = New System.Windows.Forms.RadioButton
        Me.radTangPhanTram = New System.Windows.Forms.RadioButton
        Me.gPrice = New sg_Controls.sg_Grid
        Me.txtDishID = New sg_Controls.sg_TextBox
        Me.btnF4 = New System.Windows.Forms.Button
        Me.btnF8 = New System.Windows.Forms.Button
        Me.chkThu02 = New sg_Controls.sg_CheckBox
        Me.chkThu03 = New sg_Controls.sg_CheckBox
        Me.chkThu04 = New sg_Controls.sg_CheckBox
        Me.chkThu05 = New sg_Controls.sg_CheckBox
        Me.chkThu06 = New sg_Controls.sg_CheckBox
        Me.chkThu07 = New sg_Controls.sg_CheckBox
        Me.chkChuNhat = New sg_Controls.sg_CheckBox
        Me.tabBangGia.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.gCol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnESC
        '
        Me.btnESC.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.btnESC.Location = New System.Drawing.Point(698, 529)
        Me.btnESC.Size = New System.Drawing.Size(71, 27)
        '
        'tabBangGia
        '
        Me.tabBangGia.Controls.Add(Me.TabPage1)
        Me.tabBangGia.Controls.Add(Me.TabPage2)
        Me.tabBangGia.Location = New System.Drawing.Point(8, 1)
        Me.tabBangGia.Name = "tabBangGia"
        Me.tabBangGia.SelectedIndex = 0
        Me.tabBangGia.Size = New System.Drawing.Size(768, 522)
        Me.tabBangGia.TabIndex = 69
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.gCol)
        Me.TabPage1.Controls.Add(Me.btnXoa)
        Me.TabPage1.Controls.Add(Me.btnThem)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(760, 493)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "DS bảng giá & Chương trình Giờ Vàng"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkChuNhat)
        Me.GroupBox2.Controls.Add(Me.chkThu07)
        Me.GroupBox2.Controls.Add(Me.chkThu06)
        Me.GroupBox2.Controls.Add(Me.chkThu05)
        Me.GroupBox2.Controls.Add(Me.chkThu04)
        Me.GroupBox2.Controls.Add(Me.chkThu03)
        Me.GroupBox2.Controls.Add(Me.chkThu02)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cboBangGiaGioVang)
        Me.GroupBox2.Controls.Add(Me.txtSoPhutTre)
        Me.GroupBox2.Controls.Add(Me.txtSoPhutSom)
        Me.GroupBox2.Controls.Add(Me.chkSuDung)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cboPhutKetThuc)
        Me.GroupBox2.Controls.Add(Me.cboGioKetThuc)
        Me.GroupBox2.Controls.Add(Me.cboPhutBatDau)
        Me.GroupBox2.Controls.Add(Me.cboGioBatDau)
        Me.GroupBox2.Controls.Add(Me.dtpDenNgay)
        Me.GroupBox2.Controls.Add(Me.dtpTuNgay)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 345)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(752, 141)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thông tin chương trình"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(193, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 16)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Giờ bắt đầu"
        '
        'cboBangGiaGioVang
        '
        Me.cboBangGiaGioVang.aaAcceptNextControl = True
        Me.cboBangGiaGioVang.aaBorderLine = False
        Me.cboBangGiaGioVang.aaCodeWidth = 100
        Me.cboBangGiaGioVang.aaField3 = ""
        Me.cboBangGiaGioVang.aaField4 = ""
        Me.cboBangGiaGioVang.aaField5 = ""
        Me.cboBangGiaGioVang.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboBangGiaGioVang.aaLabel = "Bảng giá chương trình giờ vàng"
        Me.cboBangGiaGioVang.aaLabelWidth = 200
        Me.cboBangGiaGioVang.aaListColWidth = "100,100,100,100"
        Me.cboBangGiaGioVang.aaMaxDropDownItems = 4
        Me.cboBangGiaGioVang.aaSelectIndex = -1
        Me.cboBangGiaGioVang.aaValueCode = ""
        Me.cboBangGiaGioVang.aaValueName = ""
        Me.cboBangGiaGioVang.aaVisibleAddNew = False
        Me.cboBangGiaGioVang.aaVisibleText = True
        Me.cboBangGiaGioVang.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboBangGiaGioVang.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cboBangGiaGioVang.Location = New System.Drawing.Point(8, 20)
        Me.cboBangGiaGioVang.Name = "cboBangGiaGioVang"
        Me.cboBangGiaGioVang.Size = New System.Drawing.Size(653, 24)
        Me.cboBangGiaGioVang.TabIndex = 1
        '
        'txtSoPhutTre
        '
        Me.txtSoPhutTre.aaAcceptNextControl = True
        Me.txtSoPhutTre.aaBorderLine = False
        Me.txtSoPhutTre.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtSoPhutTre.aaCustomFormat = "##,##0.########"
        Me.txtSoPhutTre.aaDecimalPoint = False
        Me.txtSoPhutTre.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtSoPhutTre.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSoPhutTre.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtSoPhutTre.aaFormatThousands = False
        Me.txtSoPhutTre.aaLabel = "Số phút trễ"
        Me.txtSoPhutTre.aaLabelSize = 10
        Me.txtSoPhutTre.aaLabelWidth = 90
        Me.txtSoPhutTre.aaMultiline = False
        Me.txtSoPhutTre.aaOnlyNumber = True
        Me.txtSoPhutTre.aaReadOnly = False
        Me.txtSoPhutTre.aaSelectAllFocus = True
        Me.txtSoPhutTre.aaText = "0"
        Me.txtSoPhutTre.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoPhutTre.aaVisibleText = True
        Me.txtSoPhutTre.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtSoPhutTre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoPhutTre.Location = New System.Drawing.Point(536, 76)
        Me.txtSoPhutTre.Name = "txtSoPhutTre"
        Me.txtSoPhutTre.Size = New System.Drawing.Size(125, 24)
        Me.txtSoPhutTre.TabIndex = 17
        Me.txtSoPhutTre.TabStop = False
        Me.txtSoPhutTre.Tag = ""
        '
        'txtSoPhutSom
        '
        Me.txtSoPhutSom.aaAcceptNextControl = True
        Me.txtSoPhutSom.aaBorderLine = False
        Me.txtSoPhutSom.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtSoPhutSom.aaCustomFormat = "##,##0.########"
        Me.txtSoPhutSom.aaDecimalPoint = False
        Me.txtSoPhutSom.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtSoPhutSom.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSoPhutSom.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtSoPhutSom.aaFormatThousands = False
        Me.txtSoPhutSom.aaLabel = "Số phút sớm"
        Me.txtSoPhutSom.aaLabelSize = 10
        Me.txtSoPhutSom.aaLabelWidth = 90
        Me.txtSoPhutSom.aaMultiline = False
        Me.txtSoPhutSom.aaOnlyNumber = True
        Me.txtSoPhutSom.aaReadOnly = False
        Me.txtSoPhutSom.aaSelectAllFocus = True
        Me.txtSoPhutSom.aaText = "0"
        Me.txtSoPhutSom.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoPhutSom.aaVisibleText = True
        Me.txtSoPhutSom.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtSoPhutSom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoPhutSom.Location = New System.Drawing.Point(536, 53)
        Me.txtSoPhutSom.Name = "txtSoPhutSom"
        Me.txtSoPhutSom.Size = New System.Drawing.Size(125, 24)
        Me.txtSoPhutSom.TabIndex = 16
        Me.txtSoPhutSom.TabStop = False
        Me.txtSoPhutSom.Tag = ""
        '
        'chkSuDung
        '
        Me.chkSuDung.aaAcceptNextControl = True
        Me.chkSuDung.aaChecked = True
        Me.chkSuDung.aaEnterNextControl = True
        Me.chkSuDung.aaLabel = "Sử dụng"
        Me.chkSuDung.AutoSize = True
        Me.chkSuDung.Checked = True
        Me.chkSuDung.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSuDung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuDung.Location = New System.Drawing.Point(672, 25)
        Me.chkSuDung.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSuDung.Name = "chkSuDung"
        Me.chkSuDung.Size = New System.Drawing.Size(76, 20)
        Me.chkSuDung.TabIndex = 15
        Me.chkSuDung.Tag = "N"
        Me.chkSuDung.Text = "Sử dụng"
        Me.chkSuDung.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(353, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Phút kết thúc"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(193, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 16)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Giờ kết thúc"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(353, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Phút bắt đầu"
        '
        'cboPhutKetThuc
        '
        Me.cboPhutKetThuc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPhutKetThuc.FormattingEnabled = True
        Me.cboPhutKetThuc.Location = New System.Drawing.Point(446, 78)
        Me.cboPhutKetThuc.Name = "cboPhutKetThuc"
        Me.cboPhutKetThuc.Size = New System.Drawing.Size(72, 24)
        Me.cboPhutKetThuc.TabIndex = 10
        '
        'cboGioKetThuc
        '
        Me.cboGioKetThuc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGioKetThuc.FormattingEnabled = True
        Me.cboGioKetThuc.Location = New System.Drawing.Point(280, 78)
        Me.cboGioKetThuc.Name = "cboGioKetThuc"
        Me.cboGioKetThuc.Size = New System.Drawing.Size(66, 24)
        Me.cboGioKetThuc.TabIndex = 9
        '
        'cboPhutBatDau
        '
        Me.cboPhutBatDau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPhutBatDau.FormattingEnabled = True
        Me.cboPhutBatDau.Location = New System.Drawing.Point(446, 50)
        Me.cboPhutBatDau.Name = "cboPhutBatDau"
        Me.cboPhutBatDau.Size = New System.Drawing.Size(72, 24)
        Me.cboPhutBatDau.TabIndex = 8
        '
        'cboGioBatDau
        '
        Me.cboGioBatDau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGioBatDau.FormattingEnabled = True
        Me.cboGioBatDau.Location = New System.Drawing.Point(280, 50)
        Me.cboGioBatDau.Name = "cboGioBatDau"
        Me.cboGioBatDau.Size = New System.Drawing.Size(66, 24)
        Me.cboGioBatDau.TabIndex = 7
        '
        'dtpDenNgay
        '
        Me.dtpDenNgay.aaAcceptNextControl = True
        Me.dtpDenNgay.aaBorderLine = False
        Me.dtpDenNgay.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpDenNgay.aaLabel = "Đến ngày"
        Me.dtpDenNgay.aaLabelWidth = 80
        Me.dtpDenNgay.aaSeSelectionRange = New System.Windows.Forms.SelectionRange(New Date(2012, 5, 11, 0, 0, 0, 0), New Date(2012, 5, 11, 0, 0, 0, 0))
        Me.dtpDenNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpDenNgay.aaVisibleText = True
        Me.dtpDenNgay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpDenNgay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.dtpDenNgay.Location = New System.Drawing.Point(9, 79)
        Me.dtpDenNgay.Name = "dtpDenNgay"
        Me.dtpDenNgay.Size = New System.Drawing.Size(178, 24)
        Me.dtpDenNgay.TabIndex = 6
        '
        'dtpTuNgay
        '
        Me.dtpTuNgay.aaAcceptNextControl = True
        Me.dtpTuNgay.aaBorderLine = False
        Me.dtpTuNgay.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpTuNgay.aaLabel = "Từ ngày"
        Me.dtpTuNgay.aaLabelWidth = 80
        Me.dtpTuNgay.aaSeSelectionRange = New System.Windows.Forms.SelectionRange(New Date(2012, 5, 11, 0, 0, 0, 0), New Date(2012, 5, 11, 0, 0, 0, 0))
        Me.dtpTuNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpTuNgay.aaVisibleText = True
        Me.dtpTuNgay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpTuNgay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.dtpTuNgay.Location = New System.Drawing.Point(9, 49)
        Me.dtpTuNgay.Name = "dtpTuNgay"
        Me.dtpTuNgay.Size = New System.Drawing.Size(178, 24)
        Me.dtpTuNgay.TabIndex = 5
        '
        'gCol
        '
        Me.gCol.aaColNotNull = ""
        Me.gCol.aaCopy = False
        Me.gCol.aaPaste = False
        Me.gCol.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.gCol.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.gCol.ColumnInfo = resources.GetString("gCol.ColumnInfo")
        Me.gCol.DragMode = C1.Win.C1FlexGrid.DragModeEnum.Automatic
        Me.gCol.ExtendLastCol = True
        Me.gCol.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.gCol.Location = New System.Drawing.Point(6, 42)
        Me.gCol.Name = "gCol"
        Me.gCol.Rows.DefaultSize = 20
        Me.gCol.Size = New System.Drawing.Size(748, 296)
        Me.gCol.StyleInfo = resources.GetString("gCol.StyleInfo")
        Me.gCol.TabIndex = 37
        '
        'btnXoa
        '
        Me.btnXoa.Image = CType(resources.GetObject("btnXoa.Image"), System.Drawing.Image)
        Me.btnXoa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnXoa.Location = New System.Drawing.Point(668, 8)
        Me.btnXoa.Name = "btnXoa"
        Me.btnXoa.Size = New System.Drawing.Size(78, 27)
        Me.btnXoa.TabIndex = 35
        Me.btnXoa.Text = "Xóa BG"
        Me.btnXoa.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnXoa.UseVisualStyleBackColor = True
        '
        'btnThem
        '
        Me.btnThem.Image = CType(resources.GetObject("btnThem.Image"), System.Drawing.Image)
        Me.btnThem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnThem.Location = New System.Drawing.Point(573, 8)
        Me.btnThem.Name = "btnThem"
        Me.btnThem.Size = New System.Drawing.Size(89, 27)
        Me.btnThem.TabIndex = 34
        Me.btnThem.Text = "Thêm mới"
        Me.btnThem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnThem.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.gPrice)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(760, 493)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Bảng giá"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtGiaTri)
        Me.GroupBox1.Controls.Add(Me.btnDieuChinh)
        Me.GroupBox1.Controls.Add(Me.cboBangGia)
        Me.GroupBox1.Controls.Add(Me.radGiamTien)
        Me.GroupBox1.Controls.Add(Me.radTangTien)
        Me.GroupBox1.Controls.Add(Me.radGiamPhanTram)
        Me.GroupBox1.Controls.Add(Me.radTangPhanTram)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(742, 59)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Điều chỉnh giá"
        '
        'txtGiaTri
        '
        Me.txtGiaTri.aaAcceptNextControl = True
        Me.txtGiaTri.aaBorderLine = False
        Me.txtGiaTri.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtGiaTri.aaCustomFormat = "##,##0.########"
        Me.txtGiaTri.aaDecimalPoint = False
        Me.txtGiaTri.aaFontText = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGiaTri.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGiaTri.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtGiaTri.aaFormatThousands = False
        Me.txtGiaTri.aaLabel = "Giá trị"
        Me.txtGiaTri.aaLabelSize = 10
        Me.txtGiaTri.aaLabelWidth = 80
        Me.txtGiaTri.aaMultiline = False
        Me.txtGiaTri.aaOnlyNumber = True
        Me.txtGiaTri.aaReadOnly = False
        Me.txtGiaTri.aaSelectAllFocus = True
        Me.txtGiaTri.aaText = "0"
        Me.txtGiaTri.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGiaTri.aaVisibleText = True
        Me.txtGiaTri.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtGiaTri.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGiaTri.Location = New System.Drawing.Point(477, 30)
        Me.txtGiaTri.Name = "txtGiaTri"
        Me.txtGiaTri.Size = New System.Drawing.Size(157, 24)
        Me.txtGiaTri.TabIndex = 92
        '
        'btnDieuChinh
        '
        Me.btnDieuChinh.Location = New System.Drawing.Point(654, 28)
        Me.btnDieuChinh.Name = "btnDieuChinh"
        Me.btnDieuChinh.Size = New System.Drawing.Size(85, 27)
        Me.btnDieuChinh.TabIndex = 10
        Me.btnDieuChinh.Text = "Điều chỉnh"
        Me.btnDieuChinh.UseVisualStyleBackColor = True
        '
        'cboBangGia
        '
        Me.cboBangGia.aaAcceptNextControl = True
        Me.cboBangGia.aaBorderLine = False
        Me.cboBangGia.aaCodeWidth = 70
        Me.cboBangGia.aaField3 = ""
        Me.cboBangGia.aaField4 = ""
        Me.cboBangGia.aaField5 = ""
        Me.cboBangGia.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboBangGia.aaLabel = "Bảng giá"
        Me.cboBangGia.aaLabelWidth = 70
        Me.cboBangGia.aaListColWidth = "100,100,100,100"
        Me.cboBangGia.aaMaxDropDownItems = 3
        Me.cboBangGia.aaSelectIndex = -1
        Me.cboBangGia.aaValueCode = ""
        Me.cboBangGia.aaValueName = ""
        Me.cboBangGia.aaVisibleAddNew = False
        Me.cboBangGia.aaVisibleText = True
        Me.cboBangGia.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboBangGia.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBangGia.Location = New System.Drawing.Point(5, 24)
        Me.cboBangGia.Name = "cboBangGia"
        Me.cboBangGia.Size = New System.Drawing.Size(290, 24)
        Me.cboBangGia.TabIndex = 9
        '
        'radGiamTien
        '
        Me.radGiamTien.AutoSize = True
        Me.radGiamTien.Location = New System.Drawing.Point(392, 35)
        Me.radGiamTien.Name = "radGiamTien"
        Me.radGiamTien.Size = New System.Drawing.Size(82, 20)
        Me.radGiamTien.TabIndex = 3
        Me.radGiamTien.TabStop = True
        Me.radGiamTien.Text = "Giảm tiền"
        Me.radGiamTien.UseVisualStyleBackColor = True
        '
        'radTangTien
        '
        Me.radTangTien.AutoSize = True
        Me.radTangTien.Location = New System.Drawing.Point(392, 9)
        Me.radTangTien.Name = "radTangTien"
        Me.radTangTien.Size = New System.Drawing.Size(79, 20)
        Me.radTangTien.TabIndex = 2
        Me.radTangTien.TabStop = True
        Me.radTangTien.Text = "Tăng tiền"
        Me.radTangTien.UseVisualStyleBackColor = True
        '
        'radGiamPhanTram
        '
        Me.radGiamPhanTram.AutoSize = True
        Me.radGiamPhanTram.Location = New System.Drawing.Point(303, 35)
        Me.radGiamPhanTram.Name = "radGiamPhanTram"
        Me.radGiamPhanTram.Size = New System.Drawing.Size(73, 20)
        Me.radGiamPhanTram.TabIndex = 1
        Me.radGiamPhanTram.TabStop = True
        Me.radGiamPhanTram.Text = "Giảm %"
        Me.radGiamPhanTram.UseVisualStyleBackColor = True
        '
        'radTangPhanTram
        '
        Me.radTangPhanTram.AutoSize = True
        Me.radTangPhanTram.Checked = True
        Me.radTangPhanTram.Location = New System.Drawing.Point(303, 9)
        Me.radTangPhanTram.Name = "radTangPhanTram"
        Me.radTangPhanTram.Size = New System.Drawing.Size(70, 20)
        Me.radTangPhanTram.TabIndex = 0
        Me.radTangPhanTram.TabStop = True
        Me.radTangPhanTram.Text = "Tăng %"
        Me.radTangPhanTram.UseVisualStyleBackColor = True
        '
        'gPrice
        '
        Me.gPrice.aaColNotNull = ""
        Me.gPrice.aaCopy = False
        Me.gPrice.aaPaste = False
        Me.gPrice.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.gPrice.ColumnInfo = resources.GetString("gPrice.ColumnInfo")
        Me.gPrice.Cursor = System.Windows.Forms.Cursors.Default
        Me.gPrice.DragMode = C1.Win.C1FlexGrid.DragModeEnum.Automatic
        Me.gPrice.ExtendLastCol = True
        Me.gPrice.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.gPrice.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.gPrice.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.gPrice.Location = New System.Drawing.Point(6, 71)
        Me.gPrice.Name = "gPrice"
        Me.gPrice.Rows.DefaultSize = 20
        Me.gPrice.Size = New System.Drawing.Size(748, 414)
        Me.gPrice.StyleInfo = resources.GetString("gPrice.StyleInfo")
        Me.gPrice.TabIndex = 0
        '
        'txtDishID
        '
        Me.txtDishID.aaAcceptNextControl = True
        Me.txtDishID.aaBorderLine = False
        Me.txtDishID.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtDishID.aaCustomFormat = "##,##0.########"
        Me.txtDishID.aaDecimalPoint = False
        Me.txtDishID.aaFontText = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDishID.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDishID.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDishID.aaFormatThousands = False
        Me.txtDishID.aaLabel = "Tìm mã/tên"
        Me.txtDishID.aaLabelSize = 10
        Me.txtDishID.aaLabelWidth = 80
        Me.txtDishID.aaMultiline = False
        Me.txtDishID.aaOnlyNumber = False
        Me.txtDishID.aaReadOnly = False
        Me.txtDishID.aaSelectAllFocus = True
        Me.txtDishID.aaText = ""
        Me.txtDishID.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDishID.aaVisibleText = True
        Me.txtDishID.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDishID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDishID.Location = New System.Drawing.Point(8, 529)
        Me.txtDishID.Name = "txtDishID"
        Me.txtDishID.Size = New System.Drawing.Size(330, 24)
        Me.txtDishID.TabIndex = 1
        '
        'btnF4
        '
        Me.btnF4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF4.Image = CType(resources.GetObject("btnF4.Image"), System.Drawing.Image)
        Me.btnF4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF4.Location = New System.Drawing.Point(476, 529)
        Me.btnF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(64, 27)
        Me.btnF4.TabIndex = 89
        Me.btnF4.Text = "Lưu"
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnF4.UseVisualStyleBackColor = True
        '
        'btnF8
        '
        Me.btnF8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF8.Image = CType(resources.GetObject("btnF8.Image"), System.Drawing.Image)
        Me.btnF8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF8.Location = New System.Drawing.Point(588, 529)
        Me.btnF8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnF8.Name = "btnF8"
        Me.btnF8.Size = New System.Drawing.Size(64, 27)
        Me.btnF8.TabIndex = 90
        Me.btnF8.Text = "Export"
        Me.btnF8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnF8.UseVisualStyleBackColor = True
        '
        'chkThu02
        '
        Me.chkThu02.aaAcceptNextControl = True
        Me.chkThu02.aaChecked = True
        Me.chkThu02.aaEnterNextControl = True
        Me.chkThu02.aaLabel = "Thứ 2"
        Me.chkThu02.AutoSize = True
        Me.chkThu02.Checked = True
        Me.chkThu02.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThu02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThu02.Location = New System.Drawing.Point(9, 114)
        Me.chkThu02.Margin = New System.Windows.Forms.Padding(4)
        Me.chkThu02.Name = "chkThu02"
        Me.chkThu02.Size = New System.Drawing.Size(60, 20)
        Me.chkThu02.TabIndex = 100
        Me.chkThu02.Tag = "N"
        Me.chkThu02.Text = "Thứ 2"
        Me.chkThu02.UseVisualStyleBackColor = True
        '
        'chkThu03
        '
        Me.chkThu03.aaAcceptNextControl = True
        Me.chkThu03.aaChecked = True
        Me.chkThu03.aaEnterNextControl = True
        Me.chkThu03.aaLabel = "Thứ 3"
        Me.chkThu03.AutoSize = True
        Me.chkThu03.Checked = True
        Me.chkThu03.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThu03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThu03.Location = New System.Drawing.Point(105, 114)
        Me.chkThu03.Margin = New System.Windows.Forms.Padding(4)
        Me.chkThu03.Name = "chkThu03"
        Me.chkThu03.Size = New System.Drawing.Size(60, 20)
        Me.chkThu03.TabIndex = 101
        Me.chkThu03.Tag = "N"
        Me.chkThu03.Text = "Thứ 3"
        Me.chkThu03.UseVisualStyleBackColor = True
        '
        'chkThu04
        '
        Me.chkThu04.aaAcceptNextControl = True
        Me.chkThu04.aaChecked = True
        Me.chkThu04.aaEnterNextControl = True
        Me.chkThu04.aaLabel = "Thứ 4"
        Me.chkThu04.AutoSize = True
        Me.chkThu04.Checked = True
        Me.chkThu04.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThu04.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThu04.Location = New System.Drawing.Point(200, 114)
        Me.chkThu04.Margin = New System.Windows.Forms.Padding(4)
        Me.chkThu04.Name = "chkThu04"
        Me.chkThu04.Size = New System.Drawing.Size(60, 20)
        Me.chkThu04.TabIndex = 102
        Me.chkThu04.Tag = "N"
        Me.chkThu04.Text = "Thứ 4"
        Me.chkThu04.UseVisualStyleBackColor = True
        '
        'chkThu05
        '
        Me.chkThu05.aaAcceptNextControl = True
        Me.chkThu05.aaChecked = True
        Me.chkThu05.aaEnterNextControl = True
        Me.chkThu05.aaLabel = "Thứ 5"
        Me.chkThu05.AutoSize = True
        Me.chkThu05.Checked = True
        Me.chkThu05.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThu05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThu05.Location = New System.Drawing.Point(302, 114)
        Me.chkThu05.Margin = New System.Windows.Forms.Padding(4)
        Me.chkThu05.Name = "chkThu05"
        Me.chkThu05.Size = New System.Drawing.Size(60, 20)
        Me.chkThu05.TabIndex = 103
        Me.chkThu05.Tag = "N"
        Me.chkThu05.Text = "Thứ 5"
        Me.chkThu05.UseVisualStyleBackColor = True
        '
        'chkThu06
        '
        Me.chkThu06.aaAcceptNextControl = True
        Me.chkThu06.aaChecked = True
        Me.chkThu06.aaEnterNextControl = True
        Me.chkThu06.aaLabel = "Thứ 6"
        Me.chkThu06.AutoSize = True
        Me.chkThu06.Checked = True
        Me.chkThu06.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThu06.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThu06.Location = New System.Drawing.Point(420, 114)
        Me.chkThu06.Margin = New System.Windows.Forms.Padding(4)
        Me.chkThu06.Name = "chkThu06"
        Me.chkThu06.Size = New System.Drawing.Size(60, 20)
        Me.chkThu06.TabIndex = 104
        Me.chkThu06.Tag = "N"
        Me.chkThu06.Text = "Thứ 6"
        Me.chkThu06.UseVisualStyleBackColor = True
        '
        'chkThu07
        '
        Me.chkThu07.aaAcceptNextControl = True
        Me.chkThu07.aaChecked = True
        Me.chkThu07.aaEnterNextControl = True
        Me.chkThu07.aaLabel = "Thứ 7"
        Me.chkThu07.AutoSize = True
        Me.chkThu07.Checked = True
        Me.chkThu07.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThu07.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThu07.Location = New System.Drawing.Point(539, 114)
        Me.chkThu07.Margin = New System.Windows.Forms.Padding(4)
        Me.chkThu07.Name = "chkThu07"
        Me.chkThu07.Size = New System.Drawing.Size(60, 20)
        Me.chkThu07.TabIndex = 105
        Me.chkThu07.Tag = "N"
        Me.chkThu07.Text = "Thứ 7"
        Me.chkThu07.UseVisualStyleBackColor = True
        '
        'chkChuNhat
        '
        Me.chkChuNhat.aaAcceptNextControl = True
        Me.chkChuNhat.aaChecked = True
        Me.chkChuNhat.aaEnterNextControl = True
        Me.chkChuNhat.aaLabel = "Chủ nhật"
        Me.chkChuNhat.AutoSize = True
        Me.chkChuNhat.Checked = True
        Me.chkChuNhat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkChuNhat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChuNhat.Location = New System.Drawing.Point(644, 114)
        Me.chkChuNhat.Margin = New System.Windows.Forms.Padding(4)
        Me.chkChuNhat.Name = "chkChuNhat"
        Me.chkChuNhat.Size = New System.Drawing.Size(78, 20)
        Me.chkChuNhat.TabIndex = 106
        Me.chkChuNhat.Tag = "N"
        Me.chkChuNhat.Text = "Chủ nhật"
        Me.chkChuNhat.UseVisualStyleBackColor = True
        '
        'S00F_BangGia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.btnF8)
        Me.Controls.Add(Me.txtDishID)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.tabBangGia)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "S00F_BangGia"
        Me.Text = "BANG GIA"
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.tabBangGia, 0)
        Me.Controls.SetChildIndex(Me.btnF4, 0)
        Me.Controls.SetChildIndex(Me.txtDishID, 0)
        Me.Controls.SetChildIndex(Me.btnF8, 0)
        Me.tabBangGia.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.gCol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.gPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabBangGia As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents gCol As sg_Controls.sg_Grid
    Friend WithEvents btnXoa As System.Windows.Forms.Button
    Friend WithEvents btnThem As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtDishID As sg_Controls.sg_TextBox
    Friend WithEvents gPrice As sg_Controls.sg_Grid
    Public WithEvents btnF4 As System.Windows.Forms.Button
    Public WithEvents btnF8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radGiamTien As System.Windows.Forms.RadioButton
    Friend WithEvents radTangTien As System.Windows.Forms.RadioButton
    Friend WithEvents radGiamPhanTram As System.Windows.Forms.RadioButton
    Friend WithEvents radTangPhanTram As System.Windows.Forms.RadioButton
    Friend WithEvents cboBangGia As sg_Controls.sg_ComboTwoCol
    Friend WithEvents btnDieuChinh As System.Windows.Forms.Button
    Friend WithEvents txtGiaTri As sg_Controls.sg_TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cboBangGiaGioVang As sg_Controls.sg_ComboTwoCol
    Friend WithEvents txtSoPhutTre As sg_Controls.sg_TextBox
    Friend WithEvents txtSoPhutSom As sg_Controls.sg_TextBox
    Friend WithEvents chkSuDung As sg_Controls.sg_CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPhutKetThuc As System.Windows.Forms.ComboBox
    Friend WithEvents cboGioKetThuc As System.Windows.Forms.ComboBox
    Friend WithEvents cboPhutBatDau As System.Windows.Forms.ComboBox
    Friend WithEvents cboGioBatDau As System.Windows.Forms.ComboBox
    Friend WithEvents dtpDenNgay As sg_Controls.sg_DateTimePicker
    Friend WithEvents dtpTuNgay As sg_Controls.sg_DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkThu02 As sg_Controls.sg_CheckBox
    Friend WithEvents chkChuNhat As sg_Controls.sg_CheckBox
    Friend WithEvents chkThu07 As sg_Controls.sg_CheckBox
    Friend WithEvents chkThu06 As sg_Controls.sg_CheckBox
    Friend WithEvents chkThu05 As sg_Controls.sg_CheckBox
    Friend WithEvents chkThu04 As sg_Controls.sg_CheckBox
    Friend WithEvents chkThu03 As sg_Controls.sg_CheckBox
End Class
