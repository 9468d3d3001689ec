<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_Ban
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_Ban))
        Me.gTable = New sg_Controls.sg_Grid
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnF5 = New System.Windows.Forms.Button
        Me.btnXoaALL = New System.Windows.Forms.Button
        Me.btnThemBan = New System.Windows.Forms.Button
        Me.cboMaKV = New sg_Controls.sg_ComboTwoCol
        Me.txtMaBan = New sg_Controls.sg_TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnTaoTuDong = New System.Windows.Forms.Button
        Me.txtDenSo = New sg_Controls.sg_TextBox
        Me.txtTuSo = New sg_Controls.sg_TextBox
        Me.txtChieuDai = New sg_Controls.sg_TextBox
        Me.txtKyHieu = New sg_Controls.sg_TextBox
        CType(Me.gTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Location = New System.Drawing.Point(556, -1)
        '
        'btnF11
        '
        Me.btnF11.Location = New System.Drawing.Point(533, -1)
        '
        'btnESC
        '
        Me.btnESC.Location = New System.Drawing.Point(506, 531)
        Me.btnESC.Size = New System.Drawing.Size(64, 27)
        Me.btnESC.TabIndex = 5
        '
        'gTable
        '
        Me.gTable.aaColNotNull = "MaNhom"
        Me.gTable.AllowEditing = False
        Me.gTable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gTable.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.gTable.ColumnInfo = resources.GetString("gTable.ColumnInfo")
        Me.gTable.ExtendLastCol = True
        Me.gTable.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.gTable.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.gTable.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.gTable.Location = New System.Drawing.Point(8, 120)
        Me.gTable.Name = "gTable"
        Me.gTable.Rows.DefaultSize = 20
        Me.gTable.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.gTable.Size = New System.Drawing.Size(562, 404)
        Me.gTable.StyleInfo = resources.GetString("gTable.StyleInfo")
        Me.gTable.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(20, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(151, 16)
        Me.Label1.TabIndex = 89
        Me.Label1.Tag = "s"
        Me.Label1.Text = "-> Sơ đồ khu vực và bàn"
        '
        'btnF5
        '
        Me.btnF5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF5.Image = CType(resources.GetObject("btnF5.Image"), System.Drawing.Image)
        Me.btnF5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF5.Location = New System.Drawing.Point(409, 531)
        Me.btnF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(73, 27)
        Me.btnF5.TabIndex = 4
        Me.btnF5.Text = "Xoá bàn"
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF5, "F5")
        Me.btnF5.UseVisualStyleBackColor = True
        '
        'btnXoaALL
        '
        Me.btnXoaALL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnXoaALL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnXoaALL.Image = CType(resources.GetObject("btnXoaALL.Image"), System.Drawing.Image)
        Me.btnXoaALL.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnXoaALL.Location = New System.Drawing.Point(397, 4)
        Me.btnXoaALL.Margin = New System.Windows.Forms.Padding(4)
        Me.btnXoaALL.Name = "btnXoaALL"
        Me.btnXoaALL.Size = New System.Drawing.Size(135, 27)
        Me.btnXoaALL.TabIndex = 91
        Me.btnXoaALL.Text = "Xoá các bàn thuộc KV"
        Me.btnXoaALL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnXoaALL, "F5")
        Me.btnXoaALL.UseVisualStyleBackColor = True
        '
        'btnThemBan
        '
        Me.btnThemBan.Image = CType(resources.GetObject("btnThemBan.Image"), System.Drawing.Image)
        Me.btnThemBan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnThemBan.Location = New System.Drawing.Point(137, 20)
        Me.btnThemBan.Name = "btnThemBan"
        Me.btnThemBan.Size = New System.Drawing.Size(86, 27)
        Me.btnThemBan.TabIndex = 1
        Me.btnThemBan.Text = "Thêm bàn"
        Me.btnThemBan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnThemBan.UseVisualStyleBackColor = True
        '
        'cboMaKV
        '
        Me.cboMaKV.aaAcceptNextControl = True
        Me.cboMaKV.aaBorderLine = False
        Me.cboMaKV.aaCodeWidth = 100
        Me.cboMaKV.aaForeColorLabel = System.Drawing.Color.Black
        Me.cboMaKV.aaLabel = "Chọn khu vực"
        Me.cboMaKV.aaLabelWidth = 100
        Me.cboMaKV.aaMaxDropDownItems = 6
        Me.cboMaKV.aaSelectIndex = -1
        Me.cboMaKV.aaValueCode = ""
        Me.cboMaKV.aaValueName = ""
        Me.cboMaKV.aaVisibleAddNew = False
        Me.cboMaKV.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cboMaKV.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cboMaKV.Location = New System.Drawing.Point(3, 4)
        Me.cboMaKV.Name = "cboMaKV"
        Me.cboMaKV.Size = New System.Drawing.Size(387, 24)
        Me.cboMaKV.TabIndex = 0
        '
        'txtMaBan
        '
        Me.txtMaBan.aaAcceptNextControl = False
        Me.txtMaBan.aaBorderLine = False
        Me.txtMaBan.aaCustomFormat = "##,##0.########"
        Me.txtMaBan.aaDecimalPoint = False
        Me.txtMaBan.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaBan.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMaBan.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtMaBan.aaFormatThousands = False
        Me.txtMaBan.aaLabel = "Bàn"
        Me.txtMaBan.aaLabelSize = 9
        Me.txtMaBan.aaLabelWidth = 40
        Me.txtMaBan.aaMultiline = False
        Me.txtMaBan.aaOnlyNumber = False
        Me.txtMaBan.aaReadOnly = False
        Me.txtMaBan.aaSelectAllFocus = True
        Me.txtMaBan.aaText = ""
        Me.txtMaBan.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMaBan.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMaBan.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtMaBan.Location = New System.Drawing.Point(6, 21)
        Me.txtMaBan.Name = "txtMaBan"
        Me.txtMaBan.Size = New System.Drawing.Size(124, 24)
        Me.txtMaBan.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtMaBan)
        Me.GroupBox1.Controls.Add(Me.btnThemBan)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 53)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tạo từng bàn"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnTaoTuDong)
        Me.GroupBox2.Controls.Add(Me.txtDenSo)
        Me.GroupBox2.Controls.Add(Me.txtTuSo)
        Me.GroupBox2.Controls.Add(Me.txtChieuDai)
        Me.GroupBox2.Controls.Add(Me.txtKyHieu)
        Me.GroupBox2.Location = New System.Drawing.Point(244, 34)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(323, 76)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tạo bàn tự động"
        '
        'btnTaoTuDong
        '
        Me.btnTaoTuDong.Image = CType(resources.GetObject("btnTaoTuDong.Image"), System.Drawing.Image)
        Me.btnTaoTuDong.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTaoTuDong.Location = New System.Drawing.Point(217, 29)
        Me.btnTaoTuDong.Name = "btnTaoTuDong"
        Me.btnTaoTuDong.Size = New System.Drawing.Size(98, 27)
        Me.btnTaoTuDong.TabIndex = 4
        Me.btnTaoTuDong.Text = "Tạo tự động"
        Me.btnTaoTuDong.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTaoTuDong.UseVisualStyleBackColor = True
        '
        'txtDenSo
        '
        Me.txtDenSo.aaAcceptNextControl = True
        Me.txtDenSo.aaBorderLine = False
        Me.txtDenSo.aaCustomFormat = "##,##0.########"
        Me.txtDenSo.aaDecimalPoint = False
        Me.txtDenSo.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDenSo.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDenSo.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtDenSo.aaFormatThousands = False
        Me.txtDenSo.aaLabel = "Đến số"
        Me.txtDenSo.aaLabelSize = 9
        Me.txtDenSo.aaLabelWidth = 55
        Me.txtDenSo.aaMultiline = False
        Me.txtDenSo.aaOnlyNumber = True
        Me.txtDenSo.aaReadOnly = False
        Me.txtDenSo.aaSelectAllFocus = True
        Me.txtDenSo.aaText = "50"
        Me.txtDenSo.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDenSo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDenSo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtDenSo.Location = New System.Drawing.Point(116, 45)
        Me.txtDenSo.Name = "txtDenSo"
        Me.txtDenSo.Size = New System.Drawing.Size(95, 24)
        Me.txtDenSo.TabIndex = 3
        '
        'txtTuSo
        '
        Me.txtTuSo.aaAcceptNextControl = True
        Me.txtTuSo.aaBorderLine = False
        Me.txtTuSo.aaCustomFormat = "##,##0.########"
        Me.txtTuSo.aaDecimalPoint = False
        Me.txtTuSo.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTuSo.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTuSo.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtTuSo.aaFormatThousands = False
        Me.txtTuSo.aaLabel = "Từ số"
        Me.txtTuSo.aaLabelSize = 9
        Me.txtTuSo.aaLabelWidth = 55
        Me.txtTuSo.aaMultiline = False
        Me.txtTuSo.aaOnlyNumber = True
        Me.txtTuSo.aaReadOnly = False
        Me.txtTuSo.aaSelectAllFocus = True
        Me.txtTuSo.aaText = "1"
        Me.txtTuSo.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtTuSo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTuSo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtTuSo.Location = New System.Drawing.Point(116, 22)
        Me.txtTuSo.Name = "txtTuSo"
        Me.txtTuSo.Size = New System.Drawing.Size(95, 24)
        Me.txtTuSo.TabIndex = 2
        '
        'txtChieuDai
        '
        Me.txtChieuDai.aaAcceptNextControl = True
        Me.txtChieuDai.aaBorderLine = False
        Me.txtChieuDai.aaCustomFormat = "##,##0.########"
        Me.txtChieuDai.aaDecimalPoint = False
        Me.txtChieuDai.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtChieuDai.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChieuDai.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtChieuDai.aaFormatThousands = False
        Me.txtChieuDai.aaLabel = "Chiều dài"
        Me.txtChieuDai.aaLabelSize = 9
        Me.txtChieuDai.aaLabelWidth = 65
        Me.txtChieuDai.aaMultiline = False
        Me.txtChieuDai.aaOnlyNumber = True
        Me.txtChieuDai.aaReadOnly = False
        Me.txtChieuDai.aaSelectAllFocus = True
        Me.txtChieuDai.aaText = "2"
        Me.txtChieuDai.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtChieuDai.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtChieuDai.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtChieuDai.Location = New System.Drawing.Point(6, 45)
        Me.txtChieuDai.Name = "txtChieuDai"
        Me.txtChieuDai.Size = New System.Drawing.Size(106, 24)
        Me.txtChieuDai.TabIndex = 1
        '
        'txtKyHieu
        '
        Me.txtKyHieu.aaAcceptNextControl = True
        Me.txtKyHieu.aaBorderLine = False
        Me.txtKyHieu.aaCustomFormat = "##,##0.########"
        Me.txtKyHieu.aaDecimalPoint = False
        Me.txtKyHieu.aaFontText = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtKyHieu.aaForeColor = System.Drawing.SystemColors.WindowText
        Me.txtKyHieu.aaForeColorLabel = System.Drawing.Color.Black
        Me.txtKyHieu.aaFormatThousands = False
        Me.txtKyHieu.aaLabel = "Ký hiệu"
        Me.txtKyHieu.aaLabelSize = 9
        Me.txtKyHieu.aaLabelWidth = 65
        Me.txtKyHieu.aaMultiline = False
        Me.txtKyHieu.aaOnlyNumber = False
        Me.txtKyHieu.aaReadOnly = False
        Me.txtKyHieu.aaSelectAllFocus = True
        Me.txtKyHieu.aaText = ""
        Me.txtKyHieu.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtKyHieu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtKyHieu.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.txtKyHieu.Location = New System.Drawing.Point(6, 23)
        Me.txtKyHieu.Name = "txtKyHieu"
        Me.txtKyHieu.Size = New System.Drawing.Size(106, 24)
        Me.txtKyHieu.TabIndex = 0
        '
        'S00F_Ban
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(579, 562)
        Me.Controls.Add(Me.btnXoaALL)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboMaKV)
        Me.Controls.Add(Me.gTable)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "S00F_Ban"
        Me.Text = "THIET LAP BAN"
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.gTable, 0)
        Me.Controls.SetChildIndex(Me.cboMaKV, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.btnF5, 0)
        Me.Controls.SetChildIndex(Me.btnXoaALL, 0)
        CType(Me.gTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gTable As sg_Controls.sg_Grid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents btnF5 As System.Windows.Forms.Button
    Friend WithEvents cboMaKV As sg_Controls.sg_ComboTwoCol
    Friend WithEvents txtMaBan As sg_Controls.sg_TextBox
    Friend WithEvents btnThemBan As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDenSo As sg_Controls.sg_TextBox
    Friend WithEvents txtTuSo As sg_Controls.sg_TextBox
    Friend WithEvents txtChieuDai As sg_Controls.sg_TextBox
    Friend WithEvents txtKyHieu As sg_Controls.sg_TextBox
    Friend WithEvents btnTaoTuDong As System.Windows.Forms.Button
    Public WithEvents btnXoaALL As System.Windows.Forms.Button
End Class
