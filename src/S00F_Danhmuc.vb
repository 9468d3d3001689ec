''' <summary>
''' Opens catalogue and setup windows from a single panel of buttons, with one handler per button.
''' Every handler that has code builds a new form and calls Show on it, so the windows are modeless
''' and this panel stays usable. Nothing records which forms are already open, so a second click
''' opens a second copy. Most forms are built with no arguments. S00F_KhachHang and
''' S00F_BK_KhachHang instead receive a fresh sys_ConData, a fresh sg_Sercurity, the literals "v"
''' and "admin", and a group code. Their edit and list buttons are paired, and each pair's codes
''' must agree: Button1 with Button7, Button25 with Button24, and Button27 with Button26.
''' </summary>
Public Class S00F_Danhmuc

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' S00F_KhachHang serves three buttons. Only the last argument tells them apart: "KH" here for
        ' Khách hàng, "NCC" for Nhà cung cấp, "NV" for Nhân viên. Each click builds its own sys_ConData
        ' and sg_Sercurity instead of sharing one.
        Dim frm As New S00F_KhachHang(New sys_ConData.sys_ConData, New sg_Sercurity.sg_Sercurity, "v", "admin", "KH")
        ' Show returns at once rather than waiting like ShowDialog, so this handler finishes while
        ' the form is still open. The local frm reference is then dropped, and the window lives on
        ' as an open form.
        frm.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Built with the parameterless constructor, so unlike the customer-style forms it receives
        ' no connection or security object from this panel.
        Dim frm As New S00F_HangHoa
        frm.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim frm As New S00F_NhomHang
        frm.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim frm As New S00F_BangGia
        frm.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim frm As New S00F_DKTonKho
        frm.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim frm As New S00F_DKCongNoCT
        frm.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The list view takes the same arguments as S00F_KhachHang. The trailing "KH" must match the
        ' value Button1 passes, or this list shows a different group from the one edited there.
        Dim frm As New S00F_BK_KhachHang(New sys_ConData.sys_ConData, New sg_Sercurity.sg_Sercurity, "v", "admin", "KH")
        ' This click and Button1 each create their own objects, so the list and edit windows share
        ' no connection or security state through this panel. Nothing here passes a change saved
        ' in one window to the other.
        frm.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim frm As New S00F_BK_HangHoa
        frm.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim frm As New S00F_BoPhan
        frm.Show()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim frm As New S00F_ChiPhi
        frm.Show()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim frm As New S00F_DMKho
        frm.Show()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim frm As New S00F_ThueSuat
        frm.Show()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        Dim frm As New S00F_NhomKH
        frm.Show()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        Dim frm As New S00F_DKTien
        frm.Show()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        Dim frm As New S00F_TheVip
        frm.Show()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Dim frm As New S00F_BK_TheVip
        frm.Show()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim frm As New S00F_KhuVuc
        frm.Show()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Dim frm As New S00F_Ban
        frm.Show()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Dim frm As New S00F_HinhThucTT
        frm.Show()
    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim frm As New S00F_ThoiDiem
        frm.Show()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim frm As New S00F_LienKetBG
        frm.Show()
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Dim frm As New S00F_NhomHangCha
        frm.Show()
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        ' The trailing "NCC" is the Nhà cung cấp case and must stay equal to the value in
        ' Button24_Click.
        Dim frm As New S00F_KhachHang(New sys_ConData.sys_ConData, New sg_Sercurity.sg_Sercurity,"v" ,"admin" ,"NCC")
        frm.Show()
    End Sub

    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        ' The trailing "NV" is the Nhân viên case and must stay equal to the value in Button26_Click.
        Dim frm As New S00F_KhachHang(New sys_ConData.sys_ConData, New sg_Sercurity.sg_Sercurity,"v" ,"admin" ,"NV")
        frm.Show()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ' The trailing "NCC" lists the entries Button25 edits.
        Dim frm As New S00F_BK_KhachHang(New sys_ConData.sys_ConData, New sg_Sercurity.sg_Sercurity,"v" ,"admin" ,"NCC")
        frm.Show()
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        ' The trailing "NV" lists the entries Button27 edits.
        Dim frm As New S00F_BK_KhachHang(New sys_ConData.sys_ConData, New sg_Sercurity.sg_Sercurity,"v" ,"admin" ,"NV")
        frm.Show()
    End Sub

    Private Sub Button28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button28.Click
        Dim frm As New S00F_TyGia
        frm.Show()
    End Sub

    Private Sub Button29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button29.Click
        ' Unlike the S00F_ forms, this one comes from the sg_Controls namespace, yet it is opened
        ' the same way with no arguments.
        Dim frm As New sg_Controls.sg_License
        frm.Show()
    End Sub

    Private Sub Button30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button30.Click
        ' Follows the same pattern as the other parameterless buttons: a new instance per click,
        ' shown modeless, with no reference kept by this class.
        Dim frm As New S00F_ThietLapTienGio
        frm.Show()
    End Sub

End Class
