<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_DKL_TheVip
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_DKL_TheVip))
        Me.dtpTuNgay = New sg_Controls.sg_DateTimePicker
        Me.dtpDenNgay = New sg_Controls.sg_DateTimePicker
        Me.btnBoQua = New System.Windows.Forms.Button
        Me.btnNhan = New System.Windows.Forms.Button
        Me.txtMaThe = New sg_Controls.sg_TextBox
        Me.txtTenThe = New sg_Controls.sg_TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkSuDung = New sg_Controls.sg_CheckBox
        Me.txtTenChuThe = New sg_Controls.sg_TextBox
        Me.txtDienThoai = New sg_Controls.sg_TextBox
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Location = New System.Drawing.Point(404, 0)
        Me.btnF1.TabIndex = 11
        '
        'btnF11
        '
        Me.btnF11.Location = New System.Drawing.Point(381, 0)
        Me.btnF11.TabIndex = 12
        '
        'btnESC
        '
        Me.btnESC.Location = New System.Drawing.Point(362, 215)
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
        Me.dtpTuNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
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
        Me.dtpDenNgay.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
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
        Me.btnBoQua.Location = New System.Drawing.Point(80, 215)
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
        Me.btnNhan.Location = New System.Drawing.Point(15, 215)
        Me.btnNhan.Margin = New System.Windows.Forms.Padding(4)
        Me.btnNhan.Name = "btnNhan"
        Me.btnNhan.Size = New System.Drawing.Size(64, 25)
        Me.btnNhan.TabIndex = 9
        Me.btnNhan.Tag = "s"
        Me.btnNhan.Text = "Nhận"
        Me.btnNhan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNhan.UseVisualStyleBackColor = True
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
        Me.txtMaThe.aaLabelWidth = 100
        Me.txtMaThe.aaMultiline = False
        Me.txtMaThe.aaOnlyNumber = False
        Me.txtMaThe.aaReadOnly = False
        Me.txtMaThe.aaSelectAllFocus = True
        Me.txtMaThe.aaText = ""
        Me.txtMaThe.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtMaThe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtMaThe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaThe.Location = New System.Drawing.Point(4, 63)
        Me.txtMaThe.Name = "txtMaThe"
        Me.txtMaThe.Size = New System.Drawing.Size(290, 24)
        Me.txtMaThe.TabIndex = 2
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
        Me.txtTenThe.aaLabelWidth = 100
        Me.txtTenThe.aaMultiline = False
        Me.txtTenThe.aaOnlyNumber = False
        Me.txtTenThe.aaReadOnly = False
        Me.txtTenThe.aaSelectAllFocus = True
        Me.txtTenThe.aaText = ""
        Me.txtTenThe.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenThe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenThe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenThe.Location = New System.Drawing.Point(4, 86)
        Me.txtTenThe.Name = "txtTenThe"
        Me.txtTenThe.Size = New System.Drawing.Size(391, 24)
        Me.txtTenThe.TabIndex = 4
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
        Me.txtTenChuThe.aaLabelWidth = 100
        Me.txtTenChuThe.aaMultiline = False
        Me.txtTenChuThe.aaOnlyNumber = False
        Me.txtTenChuThe.aaReadOnly = False
        Me.txtTenChuThe.aaSelectAllFocus = True
        Me.txtTenChuThe.aaText = ""
        Me.txtTenChuThe.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtTenChuThe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtTenChuThe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTenChuThe.Location = New System.Drawing.Point(4, 109)
        Me.txtTenChuThe.Name = "txtTenChuThe"
        Me.txtTenChuThe.Size = New System.Drawing.Size(391, 24)
        Me.txtTenChuThe.TabIndex = 17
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
        Me.txtDienThoai.aaLabelWidth = 100
        Me.txtDienThoai.aaMultiline = False
        Me.txtDienThoai.aaOnlyNumber = False
        Me.txtDienThoai.aaReadOnly = False
        Me.txtDienThoai.aaSelectAllFocus = True
        Me.txtDienThoai.aaText = ""
        Me.txtDienThoai.aaTextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txtDienThoai.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtDienThoai.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDienThoai.Location = New System.Drawing.Point(4, 132)
        Me.txtDienThoai.Name = "txtDienThoai"
        Me.txtDienThoai.Size = New System.Drawing.Size(391, 24)
        Me.txtDienThoai.TabIndex = 18
        '
        'S00F_DKL_TheVip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 253)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtDienThoai)
        Me.Controls.Add(Me.txtTenChuThe)
        Me.Controls.Add(Me.chkSuDung)
        Me.Controls.Add(Me.txtTenThe)
        Me.Controls.Add(Me.txtMaThe)
        Me.Controls.Add(Me.btnBoQua)
        Me.Controls.Add(Me.btnNhan)
        Me.Controls.Add(Me.dtpDenNgay)
        Me.Controls.Add(Me.dtpTuNgay)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "S00F_DKL_TheVip"
        Me.Text = "DIEU KIEN LOC THE VIP"
        Me.Controls.SetChildIndex(Me.dtpTuNgay, 0)
        Me.Controls.SetChildIndex(Me.dtpDenNgay, 0)
        Me.Controls.SetChildIndex(Me.btnNhan, 0)
        Me.Controls.SetChildIndex(Me.btnBoQua, 0)
        Me.Controls.SetChildIndex(Me.txtMaThe, 0)
        Me.Controls.SetChildIndex(Me.txtTenThe, 0)
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.chkSuDung, 0)
        Me.Controls.SetChildIndex(Me.txtTenChuThe, 0)
        Me.Controls.SetChildIndex(Me.txtDienThoai, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpTuNgay As sg_Controls.sg_DateTimePicker
    Friend WithEvents dtpDenNgay As sg_Controls.sg_DateTimePicker
    Public WithEvents btnBoQua As System.Windows.Forms.Button
    Public WithEvents btnNhan As System.Windows.Forms.Button
    Friend WithEvents txtMaThe As sg_Controls.sg_TextBox
    Friend WithEvents txtTenThe As sg_Controls.sg_TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkSuDung As sg_Controls.sg_CheckBox
    Friend WithEvents txtTenChuThe As sg_Controls.sg_TextBox
    Friend WithEvents txtDienThoai As sg_Controls.sg_TextBox
End Class
