<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_ThietLapTienGio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_ThietLapTienGio))
        Me.tabThietLapTienGio = New System.Windows.Forms.TabControl()
        Me.TabNgayThuong = New System.Windows.Forms.TabPage()
        Me.g = New sg_Controls.sg_Grid()
        Me.TabNgayLe = New System.Windows.Forms.TabPage()
        Me.btnF3 = New System.Windows.Forms.Button()
        Me.dtpNgayLe = New sg_Controls.sg_DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.g3 = New sg_Controls.sg_Grid()
        Me.g2 = New sg_Controls.sg_Grid()
        Me.btnF4 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tabThietLapTienGio.SuspendLayout()
        Me.TabNgayThuong.SuspendLayout()
        CType(Me.g, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNgayLe.SuspendLayout()
        CType(Me.g3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabThietLapTienGio
        '
        Me.tabThietLapTienGio.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabThietLapTienGio.Controls.Add(Me.TabNgayThuong)
        Me.tabThietLapTienGio.Controls.Add(Me.TabNgayLe)
        Me.tabThietLapTienGio.Location = New System.Drawing.Point(6, 12)
        Me.tabThietLapTienGio.Name = "tabThietLapTienGio"
        Me.tabThietLapTienGio.SelectedIndex = 0
        Me.tabThietLapTienGio.Size = New System.Drawing.Size(769, 513)
        Me.tabThietLapTienGio.TabIndex = 69
        '
        'TabNgayThuong
        '
        Me.TabNgayThuong.Controls.Add(Me.Label2)
        Me.TabNgayThuong.Controls.Add(Me.g)
        Me.TabNgayThuong.Location = New System.Drawing.Point(4, 25)
        Me.TabNgayThuong.Name = "TabNgayThuong"
        Me.TabNgayThuong.Padding = New System.Windows.Forms.Padding(3)
        Me.TabNgayThuong.Size = New System.Drawing.Size(761, 484)
        Me.TabNgayThuong.TabIndex = 0
        Me.TabNgayThuong.Text = "Thiết lập tiền giờ"
        Me.TabNgayThuong.UseVisualStyleBackColor = True
        '
        'g
        '
        Me.g.aaColNotNull = ""
        Me.g.aaCopy = False
        Me.g.aaPaste = False
        Me.g.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.g.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.g.ColumnInfo = resources.GetString("g.ColumnInfo")
        Me.g.DragMode = CType(2, C1.Win.C1FlexGrid.DragModeEnum)
        Me.g.ExtendLastCol = True
        Me.g.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.g.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.g.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.g.Location = New System.Drawing.Point(6, 27)
        Me.g.Name = "g"
        Me.g.Rows.DefaultSize = 20
        Me.g.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.g.Size = New System.Drawing.Size(748, 451)
        Me.g.StyleInfo = resources.GetString("g.StyleInfo")
        Me.g.TabIndex = 4
        '
        'TabNgayLe
        '
        Me.TabNgayLe.Controls.Add(Me.btnF3)
        Me.TabNgayLe.Controls.Add(Me.dtpNgayLe)
        Me.TabNgayLe.Controls.Add(Me.Label1)
        Me.TabNgayLe.Controls.Add(Me.g3)
        Me.TabNgayLe.Controls.Add(Me.g2)
        Me.TabNgayLe.Location = New System.Drawing.Point(4, 25)
        Me.TabNgayLe.Name = "TabNgayLe"
        Me.TabNgayLe.Padding = New System.Windows.Forms.Padding(3)
        Me.TabNgayLe.Size = New System.Drawing.Size(761, 484)
        Me.TabNgayLe.TabIndex = 1
        Me.TabNgayLe.Text = "Thiết lập tiền giờ ngày lễ-cuối tuần"
        Me.TabNgayLe.UseVisualStyleBackColor = True
        '
        'btnF3
        '
        Me.btnF3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF3.Image = CType(resources.GetObject("btnF3.Image"), System.Drawing.Image)
        Me.btnF3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF3.Location = New System.Drawing.Point(685, 217)
        Me.btnF3.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(64, 25)
        Me.btnF3.TabIndex = 18
        Me.btnF3.Text = "Thêm mới"
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnF3.UseVisualStyleBackColor = True
        '
        'dtpNgayLe
        '
        Me.dtpNgayLe.aaAcceptNextControl = True
        Me.dtpNgayLe.aaBorderLine = False
        Me.dtpNgayLe.aaForeColorLabel = System.Drawing.Color.Black
        Me.dtpNgayLe.aaLabel = "Chọn ngày lễ"
        Me.dtpNgayLe.aaLabelWidth = 100
        Me.dtpNgayLe.aaSeSelectionRange = New System.Windows.Forms.SelectionRange(New Date(2012, 5, 10, 0, 0, 0, 0), New Date(2012, 5, 10, 0, 0, 0, 0))
        Me.dtpNgayLe.aaValue = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dtpNgayLe.aaVisibleText = True
        Me.dtpNgayLe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpNgayLe.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.dtpNgayLe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgayLe.Location = New System.Drawing.Point(446, 217)
        Me.dtpNgayLe.Name = "dtpNgayLe"
        Me.dtpNgayLe.Size = New System.Drawing.Size(214, 24)
        Me.dtpNgayLe.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 221)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Danh sách ngày lễ"
        '
        'g3
        '
        Me.g3.aaColNotNull = ""
        Me.g3.aaCopy = False
        Me.g3.aaPaste = False
        Me.g3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.g3.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.g3.ColumnInfo = resources.GetString("g3.ColumnInfo")
        Me.g3.DragMode = CType(2, C1.Win.C1FlexGrid.DragModeEnum)
        Me.g3.ExtendLastCol = True
        Me.g3.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.g3.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.g3.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.g3.Location = New System.Drawing.Point(6, 243)
        Me.g3.Name = "g3"
        Me.g3.Rows.DefaultSize = 20
        Me.g3.Size = New System.Drawing.Size(744, 232)
        Me.g3.StyleInfo = resources.GetString("g3.StyleInfo")
        Me.g3.TabIndex = 6
        '
        'g2
        '
        Me.g2.aaColNotNull = ""
        Me.g2.aaCopy = False
        Me.g2.aaPaste = False
        Me.g2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.g2.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.g2.ColumnInfo = resources.GetString("g2.ColumnInfo")
        Me.g2.DragMode = CType(2, C1.Win.C1FlexGrid.DragModeEnum)
        Me.g2.ExtendLastCol = True
        Me.g2.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.g2.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.g2.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.g2.Location = New System.Drawing.Point(6, 6)
        Me.g2.Name = "g2"
        Me.g2.Rows.DefaultSize = 20
        Me.g2.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
        Me.g2.Size = New System.Drawing.Size(748, 205)
        Me.g2.StyleInfo = resources.GetString("g2.StyleInfo")
        Me.g2.TabIndex = 5
        '
        'btnF4
        '
        Me.btnF4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF4.Image = CType(resources.GetObject("btnF4.Image"), System.Drawing.Image)
        Me.btnF4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF4.Location = New System.Drawing.Point(552, 532)
        Me.btnF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(64, 25)
        Me.btnF4.TabIndex = 70
        Me.btnF4.Text = "Lưu"
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnF4.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(9, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(311, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Danh sách các ngày trong tuần từ thứ 02 đến thứ 06"
        '
        'S00F_ThietLapTienGio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.tabThietLapTienGio)
        Me.Name = "S00F_ThietLapTienGio"
        Me.Text = "THIET LAP TIEN GIO"
        Me.Controls.SetChildIndex(Me.tabThietLapTienGio, 0)
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.btnF4, 0)
        Me.tabThietLapTienGio.ResumeLayout(False)
        Me.TabNgayThuong.ResumeLayout(False)
        Me.TabNgayThuong.PerformLayout()
        CType(Me.g, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabNgayLe.ResumeLayout(False)
        Me.TabNgayLe.PerformLayout()
        CType(Me.g3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabThietLapTienGio As System.Windows.Forms.TabControl
    Friend WithEvents TabNgayThuong As System.Windows.Forms.TabPage
    Friend WithEvents TabNgayLe As System.Windows.Forms.TabPage
    Friend WithEvents g As sg_Controls.sg_Grid
    Public WithEvents btnF4 As System.Windows.Forms.Button
    Friend WithEvents g2 As sg_Controls.sg_Grid
    Friend WithEvents g3 As sg_Controls.sg_Grid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpNgayLe As sg_Controls.sg_DateTimePicker
    Public WithEvents btnF3 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
