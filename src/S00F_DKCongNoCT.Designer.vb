<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_DKCongNoCT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_DKCongNoCT))
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtMota = New sg_Controls.sg_TextBox
        Me.txtSoTien = New sg_Controls.sg_TextBox
        Me.txtMaCT = New sg_Controls.sg_TextBox
        Me.dtpNgayNhap = New sg_Controls.sg_DateTimePicker
        Me.cboMaKH = New sg_Controls.sg_ComboTwoCol
        Me.g = New sg_Controls.sg_Grid
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnF2 = New System.Windows.Forms.Button
        Me.btnF4 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnF5 = New System.Windows.Forms.Button
        Me.txtDKL_MaCT = New sg_Controls.sg_TextBox
        Me.txtDKL_MaKH = New sg_Controls.sg_TextBox
        Me.txtDKL_TenKH = New sg_Controls.sg_TextBox
        Me.txtID = New sg_Controls.sg_TextBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtDKL_Nam = New sg_Controls.sg_TextBox
        Me.cboLoaiCN = New sg_Controls.sg_ComboTwoCol
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtNam = New sg_Controls.sg_TextBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        CType(Me.g, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.TabIndex = 12
        Me.btnF1.TabStop = False
        '
        'btnF11
        '
        Me.btnF11.TabIndex = 13
        Me.btnF11.TabStop = False
        '
        'btnESC
        '
        Me.btnESC.Location = New System.Drawing.Point(714, 533)
        Me.btnESC.TabIndex = 11
        Me.btnESC.TabStop = False
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(543, 116)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(65, 26)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.TabStop = False
        Me.btnAdd.Text = "Thêm"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAdd, "F3")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtMota
        '
        Me.txtMota.aaAcceptNextControl = True
        Me.txtMota.aaBorderLine = False
        Me.txtMota.aaCustomFormat = "##,##0.########"
        Me.txtMota.aaDecimalPoint = False
        Me.txtMota.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMota.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMota.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMota.aaFormatThousands = False
        Me.txtMota.aaLabel = "Mô tả"
        Me.txtMota.aaLabelSize = 10
        Me.txtMota.aaLabelWidth = 100
        Me.txtMota.aaMultiline = False
        Me.txtMota.aaOnlyNumber = False
        Me.txtMota.aaReadOnly = False
        Me.txtMota.aaSelectAllFocus = True
        Me.txtMota.aaText = ""
        Me.txtMota.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMota.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMota.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMota.Location = New System.Drawing.Point(14, 117)
        Me.txtMota.Name = "txtMota"
        Me.txtMota.Size = New System.Drawing.Size(485, 25)
        Me.txtMota.TabIndex = 5
        '
        'txtSoTien
        '
        Me.txtSoTien.aaAcceptNextControl = True
        Me.txtSoTien.aaBorderLine = False
        Me.txtSoTien.aaCustomFormat = "##,##0.########"
        Me.txtSoTien.aaDecimalPoint = False
        Me.txtSoTien.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtSoTien.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSoTien.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtSoTien.aaFormatThousands = True
        Me.txtSoTien.aaLabel = "Số tiền"
        Me.txtSoTien.aaLabelSize = 10
        Me.txtSoTien.aaLabelWidth = 100
        Me.txtSoTien.aaMultiline = False
        Me.txtSoTien.aaOnlyNumber = True
        Me.txtSoTien.aaReadOnly = False
        Me.txtSoTien.aaSelectAllFocus = True
        Me.txtSoTien.aaText = "0"
        Me.txtSoTien.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSoTien.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtSoTien.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtSoTien.Location = New System.Drawing.Point(14, 94)
        Me.txtSoTien.Name = "txtSoTien"
        Me.txtSoTien.Size = New System.Drawing.Size(257, 24)
        Me.txtSoTien.TabIndex = 3
        '
        'txtMaCT
        '
        Me.txtMaCT.aaAcceptNextControl = True
        Me.txtMaCT.aaBorderLine = False
        Me.txtMaCT.aaCustomFormat = "##,##0.########"
        Me.txtMaCT.aaDecimalPoint = False
        Me.txtMaCT.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaCT.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaCT.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMaCT.aaFormatThousands = False
        Me.txtMaCT.aaLabel = "Mã chứng từ"
        Me.txtMaCT.aaLabelSize = 10
        Me.txtMaCT.aaLabelWidth = 100
        Me.txtMaCT.aaMultiline = False
        Me.txtMaCT.aaOnlyNumber = False
        Me.txtMaCT.aaReadOnly = False
        Me.txtMaCT.aaSelectAllFocus = True
        Me.txtMaCT.aaText = ""
        Me.txtMaCT.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMaCT.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMaCT.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaCT.Location = New System.Drawing.Point(14, 48)
        Me.txtMaCT.Name = "txtMaCT"
        Me.txtMaCT.Size = New System.Drawing.Size(257, 24)
        Me.txtMaCT.TabIndex = 1
        '
        'dtpNgayNhap
        '
        Me.dtpNgayNhap.aaAcceptNextControl = True
        Me.dtpNgayNhap.aaBorderLine = False
        Me.dtpNgayNhap.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpNgayNhap.aaLabel = "Ngày nhập"
        Me.dtpNgayNhap.aaLabelWidth = 80
        Me.dtpNgayNhap.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpNgayNhap.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpNgayNhap.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.dtpNgayNhap.Location = New System.Drawing.Point(315, 94)
        Me.dtpNgayNhap.Name = "dtpNgayNhap"
        Me.dtpNgayNhap.Size = New System.Drawing.Size(184, 24)
        Me.dtpNgayNhap.TabIndex = 4
        '
        'cboMaKH
        '
        Me.cboMaKH.aaAcceptNextControl = True
        Me.cboMaKH.aaBorderLine = False
        Me.cboMaKH.aaCodeWidth = 150
        Me.cboMaKH.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboMaKH.aaLabel = "Khách hàng"
        Me.cboMaKH.aaLabelWidth = 100
        Me.cboMaKH.aaMaxDropDownItems = 6
        Me.cboMaKH.aaSelectIndex = -1
        Me.cboMaKH.aaValueCode = ""
        Me.cboMaKH.aaValueName = ""
        Me.cboMaKH.aaVisibleAddNew = False
        Me.cboMaKH.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboMaKH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cboMaKH.Location = New System.Drawing.Point(14, 71)
        Me.cboMaKH.Name = "cboMaKH"
        Me.cboMaKH.Size = New System.Drawing.Size(485, 24)
        Me.cboMaKH.TabIndex = 2
        '
        'g
        '
        Me.g.aaColNotNull = ""
        Me.g.AllowEditing = False
        Me.g.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.g.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.g.ColumnInfo = resources.GetString("g.ColumnInfo")
        Me.g.ExtendLastCol = True
        Me.g.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.g.Location = New System.Drawing.Point(8, 148)
        Me.g.Name = "g"
        Me.g.Rows.DefaultSize = 20
        Me.g.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.g.Size = New System.Drawing.Size(769, 369)
        Me.g.StyleInfo = resources.GetString("g.StyleInfo")
        Me.g.TabIndex = 9
        Me.g.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(508, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "s,l"
        Me.Label2.Text = "( * )"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(276, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Tag = "s,l"
        Me.Label1.Text = "( * )"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(276, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Tag = "s,l"
        Me.Label3.Text = "( * )"
        '
        'btnF2
        '
        Me.btnF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF2.Image = CType(resources.GetObject("btnF2.Image"), System.Drawing.Image)
        Me.btnF2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF2.Location = New System.Drawing.Point(615, 117)
        Me.btnF2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(64, 25)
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
        Me.btnF4.Location = New System.Drawing.Point(622, 533)
        Me.btnF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(64, 25)
        Me.btnF4.TabIndex = 3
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
        Me.btnF5.Location = New System.Drawing.Point(687, 117)
        Me.btnF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(64, 25)
        Me.btnF5.TabIndex = 8
        Me.btnF5.TabStop = False
        Me.btnF5.Text = "Xoá"
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF5, "F5")
        Me.btnF5.UseVisualStyleBackColor = True
        '
        'txtDKL_MaCT
        '
        Me.txtDKL_MaCT.aaAcceptNextControl = True
        Me.txtDKL_MaCT.aaBorderLine = False
        Me.txtDKL_MaCT.aaCustomFormat = "##,##0.########"
        Me.txtDKL_MaCT.aaDecimalPoint = False
        Me.txtDKL_MaCT.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_MaCT.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDKL_MaCT.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDKL_MaCT.aaFormatThousands = False
        Me.txtDKL_MaCT.aaLabel = "Mã CT"
        Me.txtDKL_MaCT.aaLabelSize = 10
        Me.txtDKL_MaCT.aaLabelWidth = 50
        Me.txtDKL_MaCT.aaMultiline = False
        Me.txtDKL_MaCT.aaOnlyNumber = False
        Me.txtDKL_MaCT.aaReadOnly = False
        Me.txtDKL_MaCT.aaSelectAllFocus = True
        Me.txtDKL_MaCT.aaText = ""
        Me.txtDKL_MaCT.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDKL_MaCT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDKL_MaCT.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDKL_MaCT.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_MaCT.Location = New System.Drawing.Point(114, 5)
        Me.txtDKL_MaCT.Name = "txtDKL_MaCT"
        Me.txtDKL_MaCT.Size = New System.Drawing.Size(182, 24)
        Me.txtDKL_MaCT.TabIndex = 0
        Me.txtDKL_MaCT.TabStop = False
        Me.txtDKL_MaCT.Tag = "N"
        '
        'txtDKL_MaKH
        '
        Me.txtDKL_MaKH.aaAcceptNextControl = True
        Me.txtDKL_MaKH.aaBorderLine = False
        Me.txtDKL_MaKH.aaCustomFormat = "##,##0.########"
        Me.txtDKL_MaKH.aaDecimalPoint = False
        Me.txtDKL_MaKH.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_MaKH.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDKL_MaKH.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDKL_MaKH.aaFormatThousands = False
        Me.txtDKL_MaKH.aaLabel = "Mã khách"
        Me.txtDKL_MaKH.aaLabelSize = 10
        Me.txtDKL_MaKH.aaLabelWidth = 70
        Me.txtDKL_MaKH.aaMultiline = False
        Me.txtDKL_MaKH.aaOnlyNumber = False
        Me.txtDKL_MaKH.aaReadOnly = False
        Me.txtDKL_MaKH.aaSelectAllFocus = True
        Me.txtDKL_MaKH.aaText = ""
        Me.txtDKL_MaKH.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDKL_MaKH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDKL_MaKH.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDKL_MaKH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_MaKH.Location = New System.Drawing.Point(5, 5)
        Me.txtDKL_MaKH.Name = "txtDKL_MaKH"
        Me.txtDKL_MaKH.Size = New System.Drawing.Size(185, 24)
        Me.txtDKL_MaKH.TabIndex = 0
        Me.txtDKL_MaKH.TabStop = False
        Me.txtDKL_MaKH.Tag = "N"
        '
        'txtDKL_TenKH
        '
        Me.txtDKL_TenKH.aaAcceptNextControl = True
        Me.txtDKL_TenKH.aaBorderLine = False
        Me.txtDKL_TenKH.aaCustomFormat = "##,##0.########"
        Me.txtDKL_TenKH.aaDecimalPoint = False
        Me.txtDKL_TenKH.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_TenKH.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDKL_TenKH.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDKL_TenKH.aaFormatThousands = False
        Me.txtDKL_TenKH.aaLabel = "Tên khách"
        Me.txtDKL_TenKH.aaLabelSize = 10
        Me.txtDKL_TenKH.aaLabelWidth = 70
        Me.txtDKL_TenKH.aaMultiline = False
        Me.txtDKL_TenKH.aaOnlyNumber = False
        Me.txtDKL_TenKH.aaReadOnly = False
        Me.txtDKL_TenKH.aaSelectAllFocus = True
        Me.txtDKL_TenKH.aaText = ""
        Me.txtDKL_TenKH.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDKL_TenKH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDKL_TenKH.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDKL_TenKH.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_TenKH.Location = New System.Drawing.Point(3, 5)
        Me.txtDKL_TenKH.Name = "txtDKL_TenKH"
        Me.txtDKL_TenKH.Size = New System.Drawing.Size(215, 24)
        Me.txtDKL_TenKH.TabIndex = 0
        Me.txtDKL_TenKH.TabStop = False
        Me.txtDKL_TenKH.Tag = "N"
        '
        'txtID
        '
        Me.txtID.aaAcceptNextControl = True
        Me.txtID.aaBorderLine = False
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
        Me.txtID.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.Location = New System.Drawing.Point(454, 210)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(126, 24)
        Me.txtID.TabIndex = 55
        Me.txtID.Tag = ""
        Me.txtID.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(296, 523)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtDKL_MaKH)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtDKL_TenKH)
        Me.SplitContainer1.Size = New System.Drawing.Size(414, 34)
        Me.SplitContainer1.SplitterDistance = 192
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 10
        Me.SplitContainer1.TabStop = False
        Me.SplitContainer1.Tag = "S,L"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.txtDKL_Nam)
        Me.Panel1.Controls.Add(Me.txtDKL_MaCT)
        Me.Panel1.Location = New System.Drawing.Point(-2, 523)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(297, 34)
        Me.Panel1.TabIndex = 10
        '
        'txtDKL_Nam
        '
        Me.txtDKL_Nam.aaAcceptNextControl = True
        Me.txtDKL_Nam.aaBorderLine = False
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
        Me.txtDKL_Nam.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDKL_Nam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_Nam.Location = New System.Drawing.Point(3, 5)
        Me.txtDKL_Nam.Name = "txtDKL_Nam"
        Me.txtDKL_Nam.Size = New System.Drawing.Size(108, 24)
        Me.txtDKL_Nam.TabIndex = 63
        Me.txtDKL_Nam.TabStop = False
        Me.txtDKL_Nam.Tag = "N"
        '
        'cboLoaiCN
        '
        Me.cboLoaiCN.aaAcceptNextControl = True
        Me.cboLoaiCN.aaBorderLine = False
        Me.cboLoaiCN.aaCodeWidth = 150
        Me.cboLoaiCN.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboLoaiCN.aaLabel = "Loại công nợ"
        Me.cboLoaiCN.aaLabelWidth = 100
        Me.cboLoaiCN.aaMaxDropDownItems = 6
        Me.cboLoaiCN.aaSelectIndex = -1
        Me.cboLoaiCN.aaValueCode = ""
        Me.cboLoaiCN.aaValueName = ""
        Me.cboLoaiCN.aaVisibleAddNew = False
        Me.cboLoaiCN.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboLoaiCN.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cboLoaiCN.Location = New System.Drawing.Point(14, 25)
        Me.cboLoaiCN.Name = "cboLoaiCN"
        Me.cboLoaiCN.Size = New System.Drawing.Size(485, 24)
        Me.cboLoaiCN.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(508, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 16)
        Me.Label4.TabIndex = 58
        Me.Label4.Tag = "s,l"
        Me.Label4.Text = "( * )"
        '
        'txtNam
        '
        Me.txtNam.aaAcceptNextControl = True
        Me.txtNam.aaBorderLine = False
        Me.txtNam.aaCustomFormat = ""
        Me.txtNam.aaDecimalPoint = False
        Me.txtNam.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtNam.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNam.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtNam.aaFormatThousands = False
        Me.txtNam.aaLabel = "Năm"
        Me.txtNam.aaLabelSize = 10
        Me.txtNam.aaLabelWidth = 100
        Me.txtNam.aaMultiline = False
        Me.txtNam.aaOnlyNumber = True
        Me.txtNam.aaReadOnly = True
        Me.txtNam.aaSelectAllFocus = True
        Me.txtNam.aaText = "0"
        Me.txtNam.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNam.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtNam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtNam.Location = New System.Drawing.Point(14, 2)
        Me.txtNam.Name = "txtNam"
        Me.txtNam.Size = New System.Drawing.Size(257, 24)
        Me.txtNam.TabIndex = 62
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(656, 9)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 16)
        Me.LinkLabel1.TabIndex = 108
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Làm mới dữ liệu"
        '
        'S00F_DKCongNoCT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.txtNam)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboLoaiCN)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.btnF2)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboMaKH)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtMota)
        Me.Controls.Add(Me.txtSoTien)
        Me.Controls.Add(Me.txtMaCT)
        Me.Controls.Add(Me.dtpNgayNhap)
        Me.Controls.Add(Me.g)
        Me.Name = "S00F_DKCongNoCT"
        Me.Text = "DAU KY CONG NO THEO CHUNG TU"
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.g, 0)
        Me.Controls.SetChildIndex(Me.dtpNgayNhap, 0)
        Me.Controls.SetChildIndex(Me.txtMaCT, 0)
        Me.Controls.SetChildIndex(Me.txtSoTien, 0)
        Me.Controls.SetChildIndex(Me.txtMota, 0)
        Me.Controls.SetChildIndex(Me.btnAdd, 0)
        Me.Controls.SetChildIndex(Me.cboMaKH, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.btnF4, 0)
        Me.Controls.SetChildIndex(Me.btnF2, 0)
        Me.Controls.SetChildIndex(Me.btnF5, 0)
        Me.Controls.SetChildIndex(Me.txtID, 0)
        Me.Controls.SetChildIndex(Me.SplitContainer1, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.cboLoaiCN, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.txtNam, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        CType(Me.g, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtMota As sg_Controls.sg_TextBox
    Friend WithEvents txtSoTien As sg_Controls.sg_TextBox
    Friend WithEvents txtMaCT As sg_Controls.sg_TextBox
    Friend WithEvents dtpNgayNhap As sg_Controls.sg_DateTimePicker
    Friend WithEvents cboMaKH As sg_Controls.sg_ComboTwoCol
    Friend WithEvents g As sg_Controls.sg_Grid
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnF2 As System.Windows.Forms.Button
    Public WithEvents btnF4 As System.Windows.Forms.Button
    Friend WithEvents txtDKL_MaCT As sg_Controls.sg_TextBox
    Friend WithEvents txtDKL_MaKH As sg_Controls.sg_TextBox
    Public WithEvents btnF5 As System.Windows.Forms.Button
    Friend WithEvents txtDKL_TenKH As sg_Controls.sg_TextBox
    Friend WithEvents txtID As sg_Controls.sg_TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboLoaiCN As sg_Controls.sg_ComboTwoCol
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNam As sg_Controls.sg_TextBox
    Friend WithEvents txtDKL_Nam As sg_Controls.sg_TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
