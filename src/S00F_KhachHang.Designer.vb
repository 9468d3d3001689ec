<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_KhachHang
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_KhachHang))
        Me.txtMaKH = New sg_Controls.sg_TextBox()
        Me.txtFax = New sg_Controls.sg_TextBox()
        Me.txtDienThoai = New sg_Controls.sg_TextBox()
        Me.txtDiaChi = New sg_Controls.sg_TextBox()
        Me.txtTenKH_E = New sg_Controls.sg_TextBox()
        Me.txtTenKH_V = New sg_Controls.sg_TextBox()
        Me.txtMoTa = New sg_Controls.sg_TextBox()
        Me.txtMST = New sg_Controls.sg_TextBox()
        Me.txtEmail = New sg_Controls.sg_TextBox()
        Me.cboNhomKH = New sg_Controls.sg_ComboTwoCol()
        Me.cboMaBoPhan = New sg_Controls.sg_ComboTwoCol()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpNgayTao = New sg_Controls.sg_DateTimePicker()
        Me.btnF3 = New System.Windows.Forms.Button()
        Me.btnF2 = New System.Windows.Forms.Button()
        Me.btnF4 = New System.Windows.Forms.Button()
        Me.btnF5 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSuDung = New sg_Controls.sg_CheckBox()
        Me.chkKH = New sg_Controls.sg_CheckBox()
        Me.chkNCC = New sg_Controls.sg_CheckBox()
        Me.chkNV = New sg_Controls.sg_CheckBox()
        Me.dtpSinhNhat = New sg_Controls.sg_DateTimePicker()
        Me.txtChiTieuDoanhSo = New sg_Controls.sg_TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Location = New System.Drawing.Point(572, -1)
        '
        'btnF11
        '
        Me.btnF11.Location = New System.Drawing.Point(550, -1)
        '
        'btnESC
        '
        Me.btnESC.Location = New System.Drawing.Point(519, 386)
        Me.btnESC.TabIndex = 21
        '
        'txtMaKH
        '
        Me.txtMaKH.aaAcceptNextControl = True
        Me.txtMaKH.aaBorderLine = False
        Me.txtMaKH.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMaKH.aaCustomFormat = "##,##0.########"
        Me.txtMaKH.aaDecimalPoint = False
        Me.txtMaKH.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaKH.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaKH.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMaKH.aaFormatThousands = False
        Me.txtMaKH.aaLabel = "Mã đối tác"
        Me.txtMaKH.aaLabelSize = 10
        Me.txtMaKH.aaLabelWidth = 120
        Me.txtMaKH.aaMultiline = False
        Me.txtMaKH.aaOnlyNumber = False
        Me.txtMaKH.aaReadOnly = False
        Me.txtMaKH.aaSelectAllFocus = True
        Me.txtMaKH.aaText = ""
        Me.txtMaKH.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMaKH.aaVisibleText = True
        Me.txtMaKH.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMaKH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaKH.Location = New System.Drawing.Point(12, 12)
        Me.txtMaKH.Name = "txtMaKH"
        Me.txtMaKH.Size = New System.Drawing.Size(367, 24)
        Me.txtMaKH.TabIndex = 0
        '
        'txtFax
        '
        Me.txtFax.aaAcceptNextControl = True
        Me.txtFax.aaBorderLine = False
        Me.txtFax.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtFax.aaCustomFormat = "##,##0.########"
        Me.txtFax.aaDecimalPoint = False
        Me.txtFax.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtFax.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFax.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtFax.aaFormatThousands = False
        Me.txtFax.aaLabel = "Fax"
        Me.txtFax.aaLabelSize = 10
        Me.txtFax.aaLabelWidth = 120
        Me.txtFax.aaMultiline = False
        Me.txtFax.aaOnlyNumber = False
        Me.txtFax.aaReadOnly = False
        Me.txtFax.aaSelectAllFocus = True
        Me.txtFax.aaText = ""
        Me.txtFax.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtFax.aaVisibleText = True
        Me.txtFax.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(12, 158)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(297, 24)
        Me.txtFax.TabIndex = 7
        '
        'txtDienThoai
        '
        Me.txtDienThoai.aaAcceptNextControl = True
        Me.txtDienThoai.aaBorderLine = False
        Me.txtDienThoai.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtDienThoai.aaCustomFormat = "##,##0.########"
        Me.txtDienThoai.aaDecimalPoint = False
        Me.txtDienThoai.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDienThoai.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDienThoai.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDienThoai.aaFormatThousands = False
        Me.txtDienThoai.aaLabel = "Điện thoại"
        Me.txtDienThoai.aaLabelSize = 10
        Me.txtDienThoai.aaLabelWidth = 80
        Me.txtDienThoai.aaMultiline = False
        Me.txtDienThoai.aaOnlyNumber = False
        Me.txtDienThoai.aaReadOnly = False
        Me.txtDienThoai.aaSelectAllFocus = True
        Me.txtDienThoai.aaText = ""
        Me.txtDienThoai.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDienThoai.aaVisibleText = True
        Me.txtDienThoai.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDienThoai.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienThoai.Location = New System.Drawing.Point(312, 135)
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Size = New System.Drawing.Size(255, 24)
        Me.txtDienThoai.TabIndex = 6
        '
        'txtDiaChi
        '
        Me.txtDiaChi.aaAcceptNextControl = True
        Me.txtDiaChi.aaBorderLine = False
        Me.txtDiaChi.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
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
        Me.txtDiaChi.aaVisibleText = True
        Me.txtDiaChi.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDiaChi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiaChi.Location = New System.Drawing.Point(12, 112)
        Me.txtDiaChi.Name = "txtDiaChi"
        Me.txtDiaChi.Size = New System.Drawing.Size(555, 24)
        Me.txtDiaChi.TabIndex = 4
        '
        'txtTenKH_E
        '
        Me.txtTenKH_E.aaAcceptNextControl = True
        Me.txtTenKH_E.aaBorderLine = False
        Me.txtTenKH_E.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtTenKH_E.aaCustomFormat = "##,##0.########"
        Me.txtTenKH_E.aaDecimalPoint = False
        Me.txtTenKH_E.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTenKH_E.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTenKH_E.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTenKH_E.aaFormatThousands = False
        Me.txtTenKH_E.aaLabel = "Tên tiếng anh"
        Me.txtTenKH_E.aaLabelSize = 10
        Me.txtTenKH_E.aaLabelWidth = 120
        Me.txtTenKH_E.aaMultiline = False
        Me.txtTenKH_E.aaOnlyNumber = False
        Me.txtTenKH_E.aaReadOnly = False
        Me.txtTenKH_E.aaSelectAllFocus = True
        Me.txtTenKH_E.aaText = ""
        Me.txtTenKH_E.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenKH_E.aaVisibleText = True
        Me.txtTenKH_E.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenKH_E.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKH_E.Location = New System.Drawing.Point(12, 58)
        Me.txtTenKH_E.Name = "txtTenKH_E"
        Me.txtTenKH_E.Size = New System.Drawing.Size(555, 24)
        Me.txtTenKH_E.TabIndex = 2
        '
        'txtTenKH_V
        '
        Me.txtTenKH_V.aaAcceptNextControl = True
        Me.txtTenKH_V.aaBorderLine = False
        Me.txtTenKH_V.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtTenKH_V.aaCustomFormat = "##,##0.########"
        Me.txtTenKH_V.aaDecimalPoint = False
        Me.txtTenKH_V.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTenKH_V.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTenKH_V.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTenKH_V.aaFormatThousands = False
        Me.txtTenKH_V.aaLabel = "Tên đối tác"
        Me.txtTenKH_V.aaLabelSize = 10
        Me.txtTenKH_V.aaLabelWidth = 120
        Me.txtTenKH_V.aaMultiline = False
        Me.txtTenKH_V.aaOnlyNumber = False
        Me.txtTenKH_V.aaReadOnly = False
        Me.txtTenKH_V.aaSelectAllFocus = True
        Me.txtTenKH_V.aaText = ""
        Me.txtTenKH_V.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenKH_V.aaVisibleText = True
        Me.txtTenKH_V.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenKH_V.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenKH_V.Location = New System.Drawing.Point(12, 35)
        Me.txtTenKH_V.Name = "txtTenKH_V"
        Me.txtTenKH_V.Size = New System.Drawing.Size(555, 24)
        Me.txtTenKH_V.TabIndex = 1
        '
        'txtMoTa
        '
        Me.txtMoTa.aaAcceptNextControl = True
        Me.txtMoTa.aaBorderLine = False
        Me.txtMoTa.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtMoTa.aaCustomFormat = "##,##0.########"
        Me.txtMoTa.aaDecimalPoint = False
        Me.txtMoTa.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMoTa.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMoTa.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMoTa.aaFormatThousands = False
        Me.txtMoTa.aaLabel = "Mô tả"
        Me.txtMoTa.aaLabelSize = 10
        Me.txtMoTa.aaLabelWidth = 120
        Me.txtMoTa.aaMultiline = True
        Me.txtMoTa.aaOnlyNumber = False
        Me.txtMoTa.aaReadOnly = False
        Me.txtMoTa.aaSelectAllFocus = True
        Me.txtMoTa.aaText = ""
        Me.txtMoTa.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMoTa.aaVisibleText = True
        Me.txtMoTa.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMoTa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMoTa.Location = New System.Drawing.Point(12, 292)
        Me.txtMoTa.Name = "txtMoTa"
        Me.txtMoTa.Size = New System.Drawing.Size(555, 61)
        Me.txtMoTa.TabIndex = 16
        '
        'txtMST
        '
        Me.txtMST.aaAcceptNextControl = True
        Me.txtMST.aaBorderLine = False
        Me.txtMST.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtMST.aaCustomFormat = "##,##0.########"
        Me.txtMST.aaDecimalPoint = False
        Me.txtMST.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMST.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMST.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMST.aaFormatThousands = False
        Me.txtMST.aaLabel = "Mã số thuế"
        Me.txtMST.aaLabelSize = 10
        Me.txtMST.aaLabelWidth = 120
        Me.txtMST.aaMultiline = False
        Me.txtMST.aaOnlyNumber = False
        Me.txtMST.aaReadOnly = False
        Me.txtMST.aaSelectAllFocus = True
        Me.txtMST.aaText = ""
        Me.txtMST.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMST.aaVisibleText = True
        Me.txtMST.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMST.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMST.Location = New System.Drawing.Point(12, 135)
        Me.txtMST.Name = "txtMST"
        Me.txtMST.Size = New System.Drawing.Size(297, 24)
        Me.txtMST.TabIndex = 5
        '
        'txtEmail
        '
        Me.txtEmail.aaAcceptNextControl = True
        Me.txtEmail.aaBorderLine = False
        Me.txtEmail.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtEmail.aaCustomFormat = "##,##0.########"
        Me.txtEmail.aaDecimalPoint = False
        Me.txtEmail.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtEmail.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtEmail.aaFormatThousands = False
        Me.txtEmail.aaLabel = "Email"
        Me.txtEmail.aaLabelSize = 10
        Me.txtEmail.aaLabelWidth = 80
        Me.txtEmail.aaMultiline = False
        Me.txtEmail.aaOnlyNumber = False
        Me.txtEmail.aaReadOnly = False
        Me.txtEmail.aaSelectAllFocus = True
        Me.txtEmail.aaText = ""
        Me.txtEmail.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtEmail.aaVisibleText = True
        Me.txtEmail.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(312, 158)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(255, 24)
        Me.txtEmail.TabIndex = 8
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
        Me.cboNhomKH.aaLabel = "Nhóm khách hàng"
        Me.cboNhomKH.aaLabelWidth = 120
        Me.cboNhomKH.aaListColWidth = "100,100,100,100"
        Me.cboNhomKH.aaMaxDropDownItems = 6
        Me.cboNhomKH.aaSelectIndex = -1
        Me.cboNhomKH.aaValueCode = ""
        Me.cboNhomKH.aaValueName = ""
        Me.cboNhomKH.aaVisibleAddNew = False
        Me.cboNhomKH.aaVisibleText = True
        Me.cboNhomKH.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboNhomKH.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNhomKH.Location = New System.Drawing.Point(12, 181)
        Me.cboNhomKH.Name = "cboNhomKH"
        Me.cboNhomKH.Size = New System.Drawing.Size(555, 24)
        Me.cboNhomKH.TabIndex = 9
        '
        'cboMaBoPhan
        '
        Me.cboMaBoPhan.aaAcceptNextControl = True
        Me.cboMaBoPhan.aaBorderLine = False
        Me.cboMaBoPhan.aaCodeWidth = 100
        Me.cboMaBoPhan.aaField3 = ""
        Me.cboMaBoPhan.aaField4 = ""
        Me.cboMaBoPhan.aaField5 = ""
        Me.cboMaBoPhan.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboMaBoPhan.aaLabel = "Bộ phận"
        Me.cboMaBoPhan.aaLabelWidth = 120
        Me.cboMaBoPhan.aaListColWidth = "100,100,100,100"
        Me.cboMaBoPhan.aaMaxDropDownItems = 4
        Me.cboMaBoPhan.aaSelectIndex = -1
        Me.cboMaBoPhan.aaValueCode = ""
        Me.cboMaBoPhan.aaValueName = ""
        Me.cboMaBoPhan.aaVisibleAddNew = False
        Me.cboMaBoPhan.aaVisibleText = True
        Me.cboMaBoPhan.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboMaBoPhan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMaBoPhan.Location = New System.Drawing.Point(12, 269)
        Me.cboMaBoPhan.Name = "cboMaBoPhan"
        Me.cboMaBoPhan.Size = New System.Drawing.Size(555, 24)
        Me.cboMaBoPhan.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 244)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 16)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Loại đối tác"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(382, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 16)
        Me.Label2.TabIndex = 25
        Me.Label2.Tag = "s,l"
        Me.Label2.Text = "( * )"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(570, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 16)
        Me.Label3.TabIndex = 26
        Me.Label3.Tag = "s,l"
        Me.Label3.Text = "( * )"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(535, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 16)
        Me.Label4.TabIndex = 27
        Me.Label4.Tag = "s,l"
        Me.Label4.Text = "( * )"
        '
        'dtpNgayTao
        '
        Me.dtpNgayTao.aaAcceptNextControl = True
        Me.dtpNgayTao.aaBorderLine = False
        Me.dtpNgayTao.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpNgayTao.aaLabel = "Ngày tạo"
        Me.dtpNgayTao.aaLabelWidth = 120
        Me.dtpNgayTao.aaSeSelectionRange = New System.Windows.Forms.SelectionRange(New Date(2012, 5, 10, 0, 0, 0, 0), New Date(2012, 5, 10, 0, 0, 0, 0))
        Me.dtpNgayTao.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpNgayTao.aaVisibleText = True
        Me.dtpNgayTao.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpNgayTao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgayTao.Location = New System.Drawing.Point(107, 359)
        Me.dtpNgayTao.Name = "dtpNgayTao"
        Me.dtpNgayTao.Size = New System.Drawing.Size(108, 24)
        Me.dtpNgayTao.TabIndex = 22
        Me.dtpNgayTao.Visible = False
        '
        'btnF3
        '
        Me.btnF3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF3.Image = CType(resources.GetObject("btnF3.Image"), System.Drawing.Image)
        Me.btnF3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF3.Location = New System.Drawing.Point(245, 386)
        Me.btnF3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(64, 25)
        Me.btnF3.TabIndex = 17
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
        Me.btnF2.Location = New System.Drawing.Point(375, 386)
        Me.btnF2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(64, 25)
        Me.btnF2.TabIndex = 19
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
        Me.btnF4.Location = New System.Drawing.Point(310, 386)
        Me.btnF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(64, 25)
        Me.btnF4.TabIndex = 18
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
        Me.btnF5.Location = New System.Drawing.Point(440, 386)
        Me.btnF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(64, 25)
        Me.btnF5.TabIndex = 20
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
        Me.chkSuDung.Location = New System.Drawing.Point(132, 87)
        Me.chkSuDung.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSuDung.Name = "chkSuDung"
        Me.chkSuDung.Size = New System.Drawing.Size(94, 20)
        Me.chkSuDung.TabIndex = 3
        Me.chkSuDung.Text = "Có sử dụng"
        Me.chkSuDung.UseVisualStyleBackColor = True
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
        Me.chkKH.Location = New System.Drawing.Point(132, 244)
        Me.chkKH.Margin = New System.Windows.Forms.Padding(4)
        Me.chkKH.Name = "chkKH"
        Me.chkKH.Size = New System.Drawing.Size(97, 20)
        Me.chkKH.TabIndex = 12
        Me.chkKH.Tag = "N"
        Me.chkKH.Text = "Khách hàng"
        Me.chkKH.UseVisualStyleBackColor = True
        '
        'chkNCC
        '
        Me.chkNCC.aaAcceptNextControl = True
        Me.chkNCC.aaChecked = False
        Me.chkNCC.aaEnterNextControl = True
        Me.chkNCC.aaLabel = "Nhà cung cấp"
        Me.chkNCC.AutoSize = True
        Me.chkNCC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNCC.Location = New System.Drawing.Point(260, 244)
        Me.chkNCC.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNCC.Name = "chkNCC"
        Me.chkNCC.Size = New System.Drawing.Size(110, 20)
        Me.chkNCC.TabIndex = 13
        Me.chkNCC.Tag = "N"
        Me.chkNCC.Text = "Nhà cung cấp"
        Me.chkNCC.UseVisualStyleBackColor = True
        '
        'chkNV
        '
        Me.chkNV.aaAcceptNextControl = True
        Me.chkNV.aaChecked = False
        Me.chkNV.aaEnterNextControl = True
        Me.chkNV.aaLabel = "Nhân viên nội bộ"
        Me.chkNV.AutoSize = True
        Me.chkNV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNV.Location = New System.Drawing.Point(390, 244)
        Me.chkNV.Margin = New System.Windows.Forms.Padding(4)
        Me.chkNV.Name = "chkNV"
        Me.chkNV.Size = New System.Drawing.Size(127, 20)
        Me.chkNV.TabIndex = 14
        Me.chkNV.Tag = "N"
        Me.chkNV.Text = "Nhân viên nội bộ"
        Me.chkNV.UseVisualStyleBackColor = True
        '
        'dtpSinhNhat
        '
        Me.dtpSinhNhat.aaAcceptNextControl = True
        Me.dtpSinhNhat.aaBorderLine = False
        Me.dtpSinhNhat.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpSinhNhat.aaLabel = "Sinh nhật"
        Me.dtpSinhNhat.aaLabelWidth = 120
        Me.dtpSinhNhat.aaSeSelectionRange = New System.Windows.Forms.SelectionRange(New Date(2012, 5, 10, 0, 0, 0, 0), New Date(2012, 5, 10, 0, 0, 0, 0))
        Me.dtpSinhNhat.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpSinhNhat.aaVisibleText = True
        Me.dtpSinhNhat.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpSinhNhat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpSinhNhat.Location = New System.Drawing.Point(12, 204)
        Me.dtpSinhNhat.Name = "dtpSinhNhat"
        Me.dtpSinhNhat.Size = New System.Drawing.Size(236, 24)
        Me.dtpSinhNhat.TabIndex = 10
        '
        'txtChiTieuDoanhSo
        '
        Me.txtChiTieuDoanhSo.aaAcceptNextControl = True
        Me.txtChiTieuDoanhSo.aaBorderLine = False
        Me.txtChiTieuDoanhSo.aaCharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txtChiTieuDoanhSo.aaCustomFormat = "##,##0.########"
        Me.txtChiTieuDoanhSo.aaDecimalPoint = False
        Me.txtChiTieuDoanhSo.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtChiTieuDoanhSo.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChiTieuDoanhSo.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtChiTieuDoanhSo.aaFormatThousands = False
        Me.txtChiTieuDoanhSo.aaLabel = "Chỉ tiêu doanh số"
        Me.txtChiTieuDoanhSo.aaLabelSize = 9
        Me.txtChiTieuDoanhSo.aaLabelWidth = 120
        Me.txtChiTieuDoanhSo.aaMultiline = False
        Me.txtChiTieuDoanhSo.aaOnlyNumber = True
        Me.txtChiTieuDoanhSo.aaReadOnly = False
        Me.txtChiTieuDoanhSo.aaSelectAllFocus = True
        Me.txtChiTieuDoanhSo.aaText = "0"
        Me.txtChiTieuDoanhSo.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtChiTieuDoanhSo.aaVisibleText = True
        Me.txtChiTieuDoanhSo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtChiTieuDoanhSo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChiTieuDoanhSo.Location = New System.Drawing.Point(250, 204)
        Me.txtChiTieuDoanhSo.Name = "txtChiTieuDoanhSo"
        Me.txtChiTieuDoanhSo.Size = New System.Drawing.Size(317, 24)
        Me.txtChiTieuDoanhSo.TabIndex = 11
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(9, 390)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 16)
        Me.LinkLabel1.TabIndex = 112
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Làm mới dữ liệu"
        '
        'S00F_KhachHang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 421)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.cboNhomKH)
        Me.Controls.Add(Me.txtChiTieuDoanhSo)
        Me.Controls.Add(Me.dtpSinhNhat)
        Me.Controls.Add(Me.chkNV)
        Me.Controls.Add(Me.chkNCC)
        Me.Controls.Add(Me.chkKH)
        Me.Controls.Add(Me.chkSuDung)
        Me.Controls.Add(Me.btnF3)
        Me.Controls.Add(Me.btnF2)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.dtpNgayTao)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDiaChi)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.cboMaBoPhan)
        Me.Controls.Add(Me.txtDienThoai)
        Me.Controls.Add(Me.txtMST)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtMoTa)
        Me.Controls.Add(Me.txtTenKH_V)
        Me.Controls.Add(Me.txtTenKH_E)
        Me.Controls.Add(Me.txtMaKH)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "S00F_KhachHang"
        Me.Text = "DOI TAC"
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.txtMaKH, 0)
        Me.Controls.SetChildIndex(Me.txtTenKH_E, 0)
        Me.Controls.SetChildIndex(Me.txtTenKH_V, 0)
        Me.Controls.SetChildIndex(Me.txtMoTa, 0)
        Me.Controls.SetChildIndex(Me.txtEmail, 0)
        Me.Controls.SetChildIndex(Me.txtMST, 0)
        Me.Controls.SetChildIndex(Me.txtDienThoai, 0)
        Me.Controls.SetChildIndex(Me.cboMaBoPhan, 0)
        Me.Controls.SetChildIndex(Me.txtFax, 0)
        Me.Controls.SetChildIndex(Me.txtDiaChi, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.dtpNgayTao, 0)
        Me.Controls.SetChildIndex(Me.btnF5, 0)
        Me.Controls.SetChildIndex(Me.btnF4, 0)
        Me.Controls.SetChildIndex(Me.btnF2, 0)
        Me.Controls.SetChildIndex(Me.btnF3, 0)
        Me.Controls.SetChildIndex(Me.chkSuDung, 0)
        Me.Controls.SetChildIndex(Me.chkKH, 0)
        Me.Controls.SetChildIndex(Me.chkNCC, 0)
        Me.Controls.SetChildIndex(Me.chkNV, 0)
        Me.Controls.SetChildIndex(Me.dtpSinhNhat, 0)
        Me.Controls.SetChildIndex(Me.txtChiTieuDoanhSo, 0)
        Me.Controls.SetChildIndex(Me.cboNhomKH, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtMaKH As sg_Controls.sg_TextBox
    Friend WithEvents txtFax As sg_Controls.sg_TextBox
    Friend WithEvents txtDienThoai As sg_Controls.sg_TextBox
    Friend WithEvents txtDiaChi As sg_Controls.sg_TextBox
    Friend WithEvents txtTenKH_E As sg_Controls.sg_TextBox
    Friend WithEvents txtTenKH_V As sg_Controls.sg_TextBox
    Friend WithEvents txtMoTa As sg_Controls.sg_TextBox
    Friend WithEvents txtMST As sg_Controls.sg_TextBox
    Friend WithEvents txtEmail As sg_Controls.sg_TextBox
    Friend WithEvents cboNhomKH As sg_Controls.sg_ComboTwoCol
    Friend WithEvents cboMaBoPhan As sg_Controls.sg_ComboTwoCol
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpNgayTao As sg_Controls.sg_DateTimePicker
    Public WithEvents btnF3 As System.Windows.Forms.Button
    Public WithEvents btnF2 As System.Windows.Forms.Button
    Public WithEvents btnF4 As System.Windows.Forms.Button
    Public WithEvents btnF5 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSuDung As sg_Controls.sg_CheckBox
    Friend WithEvents chkKH As sg_Controls.sg_CheckBox
    Friend WithEvents chkNCC As sg_Controls.sg_CheckBox
    Friend WithEvents chkNV As sg_Controls.sg_CheckBox
    Friend WithEvents dtpSinhNhat As sg_Controls.sg_DateTimePicker
    Friend WithEvents txtChiTieuDoanhSo As sg_Controls.sg_TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
