<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_DKTien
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_DKTien))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnF2 = New System.Windows.Forms.Button()
        Me.btnF4 = New System.Windows.Forms.Button()
        Me.btnF5 = New System.Windows.Forms.Button()
        Me.txtID = New sg_Controls.sg_TextBox()
        Me.cboMaHTTToan = New sg_Controls.sg_ComboTwoCol()
        Me.txtMota = New sg_Controls.sg_TextBox()
        Me.txtGiaTri = New sg_Controls.sg_TextBox()
        Me.dtpNgayNhap = New sg_Controls.sg_DateTimePicker()
        Me.g = New sg_Controls.sg_Grid()
        Me.txtDKL_Nam = New sg_Controls.sg_TextBox()
        Me.txtNam = New sg_Controls.sg_TextBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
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
        Me.btnESC.Location = New System.Drawing.Point(714, 533)
        Me.btnESC.TabIndex = 14
        Me.btnESC.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(277, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Tag = "s,l"
        Me.Label1.Text = "( * )"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(507, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 16)
        Me.Label2.TabIndex = 16
        Me.Label2.Tag = "s,l"
        Me.Label2.Text = "( * )"
        '
        'btnAdd
        '
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(530, 73)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(65, 26)
        Me.btnAdd.TabIndex = 4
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
        Me.btnF2.Location = New System.Drawing.Point(608, 74)
        Me.btnF2.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(64, 25)
        Me.btnF2.TabIndex = 5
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
        Me.btnF4.Location = New System.Drawing.Point(619, 533)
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
        Me.btnF5.Location = New System.Drawing.Point(680, 74)
        Me.btnF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(64, 25)
        Me.btnF5.TabIndex = 6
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
        Me.txtID.Location = New System.Drawing.Point(608, 46)
        Me.txtID.Name = "txtID"
        Me.txtID.Size = New System.Drawing.Size(163, 24)
        Me.txtID.TabIndex = 9
        Me.txtID.TabStop = False
        Me.txtID.Tag = ""
        Me.txtID.Visible = False
        '
        'cboMaHTTToan
        '
        Me.cboMaHTTToan.aaAcceptNextControl = True
        Me.cboMaHTTToan.aaBorderLine = False
        Me.cboMaHTTToan.aaCodeWidth = 150
        Me.cboMaHTTToan.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboMaHTTToan.aaLabel = "Hình thức"
        Me.cboMaHTTToan.aaLabelWidth = 100
        Me.cboMaHTTToan.aaMaxDropDownItems = 6
        Me.cboMaHTTToan.aaSelectIndex = -1
        Me.cboMaHTTToan.aaValueCode = ""
        Me.cboMaHTTToan.aaValueName = ""
        Me.cboMaHTTToan.aaVisibleAddNew = False
        Me.cboMaHTTToan.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboMaHTTToan.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cboMaHTTToan.Location = New System.Drawing.Point(14, 27)
        Me.cboMaHTTToan.Name = "cboMaHTTToan"
        Me.cboMaHTTToan.Size = New System.Drawing.Size(488, 24)
        Me.cboMaHTTToan.TabIndex = 0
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
        Me.txtMota.Location = New System.Drawing.Point(14, 73)
        Me.txtMota.Name = "txtMota"
        Me.txtMota.Size = New System.Drawing.Size(488, 26)
        Me.txtMota.TabIndex = 3
        '
        'txtGiaTri
        '
        Me.txtGiaTri.aaAcceptNextControl = True
        Me.txtGiaTri.aaBorderLine = False
        Me.txtGiaTri.aaCustomFormat = "##,##0.########"
        Me.txtGiaTri.aaDecimalPoint = False
        Me.txtGiaTri.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtGiaTri.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGiaTri.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtGiaTri.aaFormatThousands = True
        Me.txtGiaTri.aaLabel = "Số tiền"
        Me.txtGiaTri.aaLabelSize = 10
        Me.txtGiaTri.aaLabelWidth = 100
        Me.txtGiaTri.aaMultiline = False
        Me.txtGiaTri.aaOnlyNumber = True
        Me.txtGiaTri.aaReadOnly = False
        Me.txtGiaTri.aaSelectAllFocus = True
        Me.txtGiaTri.aaText = "0"
        Me.txtGiaTri.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGiaTri.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtGiaTri.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtGiaTri.Location = New System.Drawing.Point(14, 50)
        Me.txtGiaTri.Name = "txtGiaTri"
        Me.txtGiaTri.Size = New System.Drawing.Size(256, 24)
        Me.txtGiaTri.TabIndex = 1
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
        Me.dtpNgayNhap.Location = New System.Drawing.Point(318, 50)
        Me.dtpNgayNhap.Name = "dtpNgayNhap"
        Me.dtpNgayNhap.Size = New System.Drawing.Size(184, 24)
        Me.dtpNgayNhap.TabIndex = 2
        '
        'g
        '
        Me.g.aaColNotNull = ""
        Me.g.AllowEditing = False
        Me.g.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.g.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.g.ColumnInfo = resources.GetString("g.ColumnInfo")
        Me.g.ExtendLastCol = True
        Me.g.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.g.Location = New System.Drawing.Point(8, 104)
        Me.g.Name = "g"
        Me.g.Rows.DefaultSize = 20
        Me.g.Size = New System.Drawing.Size(769, 424)
        Me.g.StyleInfo = resources.GetString("g.StyleInfo")
        Me.g.TabIndex = 12
        Me.g.TabStop = False
        '
        'txtDKL_Nam
        '
        Me.txtDKL_Nam.aaAcceptNextControl = True
        Me.txtDKL_Nam.aaBorderLine = False
        Me.txtDKL_Nam.aaCustomFormat = "##,##0.########"
        Me.txtDKL_Nam.aaDecimalPoint = False
        Me.txtDKL_Nam.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_Nam.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDKL_Nam.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDKL_Nam.aaFormatThousands = False
        Me.txtDKL_Nam.aaLabel = "Năm"
        Me.txtDKL_Nam.aaLabelSize = 10
        Me.txtDKL_Nam.aaLabelWidth = 75
        Me.txtDKL_Nam.aaMultiline = False
        Me.txtDKL_Nam.aaOnlyNumber = True
        Me.txtDKL_Nam.aaReadOnly = False
        Me.txtDKL_Nam.aaSelectAllFocus = True
        Me.txtDKL_Nam.aaText = "0"
        Me.txtDKL_Nam.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDKL_Nam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDKL_Nam.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDKL_Nam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDKL_Nam.Location = New System.Drawing.Point(8, 533)
        Me.txtDKL_Nam.Name = "txtDKL_Nam"
        Me.txtDKL_Nam.Size = New System.Drawing.Size(193, 24)
        Me.txtDKL_Nam.TabIndex = 54
        Me.txtDKL_Nam.TabStop = False
        Me.txtDKL_Nam.Tag = "N"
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
        Me.txtNam.Location = New System.Drawing.Point(14, 4)
        Me.txtNam.Name = "txtNam"
        Me.txtNam.Size = New System.Drawing.Size(256, 24)
        Me.txtNam.TabIndex = 103
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(667, 5)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 16)
        Me.LinkLabel1.TabIndex = 109
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Làm mới dữ liệu"
        '
        'S00F_DKTien
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.txtNam)
        Me.Controls.Add(Me.txtDKL_Nam)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.btnF2)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cboMaHTTToan)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtMota)
        Me.Controls.Add(Me.txtGiaTri)
        Me.Controls.Add(Me.dtpNgayNhap)
        Me.Controls.Add(Me.g)
        Me.Name = "S00F_DKTien"
        Me.Text = "SO DU TIEN"
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.g, 0)
        Me.Controls.SetChildIndex(Me.dtpNgayNhap, 0)
        Me.Controls.SetChildIndex(Me.txtGiaTri, 0)
        Me.Controls.SetChildIndex(Me.txtMota, 0)
        Me.Controls.SetChildIndex(Me.btnAdd, 0)
        Me.Controls.SetChildIndex(Me.cboMaHTTToan, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.btnF4, 0)
        Me.Controls.SetChildIndex(Me.btnF2, 0)
        Me.Controls.SetChildIndex(Me.btnF5, 0)
        Me.Controls.SetChildIndex(Me.txtID, 0)
        Me.Controls.SetChildIndex(Me.txtDKL_Nam, 0)
        Me.Controls.SetChildIndex(Me.txtNam, 0)
        Me.Controls.SetChildIndex(Me.LinkLabel1, 0)
        CType(Me.g, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboMaHTTToan As sg_Controls.sg_ComboTwoCol
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtMota As sg_Controls.sg_TextBox
    Friend WithEvents txtGiaTri As sg_Controls.sg_TextBox
    Friend WithEvents dtpNgayNhap As sg_Controls.sg_DateTimePicker
    Friend WithEvents g As sg_Controls.sg_Grid
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnF2 As System.Windows.Forms.Button
    Public WithEvents btnF4 As System.Windows.Forms.Button
    Public WithEvents btnF5 As System.Windows.Forms.Button
    Friend WithEvents txtID As sg_Controls.sg_TextBox
    Friend WithEvents txtDKL_Nam As sg_Controls.sg_TextBox
    Friend WithEvents txtNam As sg_Controls.sg_TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
