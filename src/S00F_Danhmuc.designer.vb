<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class S00F_Danhmuc
    Inherits System.Windows.Forms.Form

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
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(28, 14)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 33)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Khách hàng"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(28, 155)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(122, 33)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Hàng hoá"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(320, 14)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(122, 33)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Nhom Hang"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(28, 202)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(122, 33)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Bảng giá"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(28, 248)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(122, 33)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Tồn kho đầu kỳ"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(171, 248)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(122, 35)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Đầu kỳ công nợ theo chứng từ"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(171, 14)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(122, 33)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Xem DS KH"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(171, 155)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(122, 33)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Xem DS Hàng hoá"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(171, 202)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(122, 33)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Xem DS bảng giá"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(320, 62)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(122, 33)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "Bộ phận"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(320, 109)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(122, 33)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "Chi phí"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(320, 155)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(122, 33)
        Me.Button12.TabIndex = 11
        Me.Button12.Text = "DM Kho"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(467, 14)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(122, 33)
        Me.Button13.TabIndex = 12
        Me.Button13.Text = "Thuế suất"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(467, 62)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(122, 33)
        Me.Button14.TabIndex = 13
        Me.Button14.Text = "Nhom KH"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(28, 289)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(122, 50)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "Đầu kỳ công nợ theo khách hàng"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(467, 109)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(122, 33)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = "Thẻ vip"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(467, 155)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(122, 33)
        Me.Button17.TabIndex = 16
        Me.Button17.Text = "Xem DS Thẻ vip"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(171, 289)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(122, 33)
        Me.Button18.TabIndex = 17
        Me.Button18.Text = "Khu vực"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(320, 196)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(122, 33)
        Me.Button19.TabIndex = 18
        Me.Button19.Text = "Bàn"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(467, 196)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(122, 33)
        Me.Button20.TabIndex = 19
        Me.Button20.Text = "Hình thức tiền"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(171, 329)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(122, 33)
        Me.Button21.TabIndex = 20
        Me.Button21.Text = "Thời điểm"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(320, 236)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(122, 33)
        Me.Button22.TabIndex = 21
        Me.Button22.Text = "Liên kết BG"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(467, 235)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(122, 33)
        Me.Button23.TabIndex = 22
        Me.Button23.Text = "Nhom Hang cha"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(171, 62)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(122, 33)
        Me.Button24.TabIndex = 24
        Me.Button24.Text = "Xem DS NCC"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(28, 62)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(122, 33)
        Me.Button25.TabIndex = 23
        Me.Button25.Text = "Nhà cung cấp"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(171, 109)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(122, 33)
        Me.Button26.TabIndex = 26
        Me.Button26.Text = "Xem DS Nhân viên"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(28, 109)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(122, 33)
        Me.Button27.TabIndex = 25
        Me.Button27.Text = "Nhân viên"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(320, 289)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(122, 33)
        Me.Button28.TabIndex = 27
        Me.Button28.Text = "Tỷ giá"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(467, 289)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(122, 33)
        Me.Button29.TabIndex = 28
        Me.Button29.Text = "Dang ky ban quyen"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(320, 329)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(122, 33)
        Me.Button30.TabIndex = 29
        Me.Button30.Text = "Thiết lập tiền giờ"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'S00F_Danhmuc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 385)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Name = "S00F_Danhmuc"
        Me.Text = "S00F_Danhmuc"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
End Class
