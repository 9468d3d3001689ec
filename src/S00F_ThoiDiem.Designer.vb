<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_ThoiDiem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(S00F_ThoiDiem))
        Me.btnF4 = New System.Windows.Forms.Button
        Me.g = New sg_Controls.sg_Grid
        Me.cboStartM1 = New System.Windows.Forms.ComboBox
        Me.cboStartH1 = New System.Windows.Forms.ComboBox
        Me.btnF5 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.g, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Location = New System.Drawing.Point(486, -1)
        '
        'btnF11
        '
        Me.btnF11.Location = New System.Drawing.Point(463, -1)
        '
        'btnESC
        '
        Me.btnESC.Location = New System.Drawing.Point(439, 242)
        '
        'btnF4
        '
        Me.btnF4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF4.Image = CType(resources.GetObject("btnF4.Image"), System.Drawing.Image)
        Me.btnF4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF4.Location = New System.Drawing.Point(283, 242)
        Me.btnF4.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(64, 25)
        Me.btnF4.TabIndex = 78
        Me.btnF4.Text = "Lưu"
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF4, "F4")
        Me.btnF4.UseVisualStyleBackColor = True
        '
        'g
        '
        Me.g.aaColNotNull = "MaThoiDiem"
        Me.g.AllowAddNew = True
        Me.g.AllowDelete = True
        Me.g.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.g.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.g.ColumnInfo = resources.GetString("g.ColumnInfo")
        Me.g.ExtendLastCol = True
        Me.g.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.g.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
        Me.g.Location = New System.Drawing.Point(15, 12)
        Me.g.Name = "g"
        Me.g.Rows.DefaultSize = 20
        Me.g.Size = New System.Drawing.Size(482, 223)
        Me.g.StyleInfo = resources.GetString("g.StyleInfo")
        Me.g.TabIndex = 79
        '
        'cboStartM1
        '
        Me.cboStartM1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStartM1.FormattingEnabled = True
        Me.cboStartM1.Location = New System.Drawing.Point(65, 216)
        Me.cboStartM1.Name = "cboStartM1"
        Me.cboStartM1.Size = New System.Drawing.Size(55, 24)
        Me.cboStartM1.TabIndex = 81
        Me.cboStartM1.Visible = False
        '
        'cboStartH1
        '
        Me.cboStartH1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStartH1.FormattingEnabled = True
        Me.cboStartH1.Location = New System.Drawing.Point(11, 216)
        Me.cboStartH1.Name = "cboStartH1"
        Me.cboStartH1.Size = New System.Drawing.Size(55, 24)
        Me.cboStartH1.TabIndex = 80
        Me.cboStartH1.Visible = False
        '
        'btnF5
        '
        Me.btnF5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnF5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF5.Image = CType(resources.GetObject("btnF5.Image"), System.Drawing.Image)
        Me.btnF5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnF5.Location = New System.Drawing.Point(350, 242)
        Me.btnF5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(64, 25)
        Me.btnF5.TabIndex = 91
        Me.btnF5.Text = "Xoá"
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnF5, "F5")
        Me.btnF5.UseVisualStyleBackColor = True
        '
        'S00F_ThoiDiem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(509, 272)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.cboStartM1)
        Me.Controls.Add(Me.cboStartH1)
        Me.Controls.Add(Me.g)
        Me.Controls.Add(Me.btnF4)
        Me.Name = "S00F_ThoiDiem"
        Me.Text = "THIET LAP THOI DIEM"
        Me.Controls.SetChildIndex(Me.btnF1, 0)
        Me.Controls.SetChildIndex(Me.btnF11, 0)
        Me.Controls.SetChildIndex(Me.btnESC, 0)
        Me.Controls.SetChildIndex(Me.btnF4, 0)
        Me.Controls.SetChildIndex(Me.g, 0)
        Me.Controls.SetChildIndex(Me.cboStartH1, 0)
        Me.Controls.SetChildIndex(Me.cboStartM1, 0)
        Me.Controls.SetChildIndex(Me.btnF5, 0)
        CType(Me.g, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents btnF4 As System.Windows.Forms.Button
    Friend WithEvents g As sg_Controls.sg_Grid
    Friend WithEvents cboStartM1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboStartH1 As System.Windows.Forms.ComboBox
    Public WithEvents btnF5 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
