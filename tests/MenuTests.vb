''' <summary>
''' Opens the screen of each menu button and checks its type and visibility, then tries the licence
''' window with a sample key. Some screens show a filter dialog first. The OnDialog handlers answer
''' it by clicking btnNhan. They are registered again for each button and cleared after each screen
''' closes, so no handler carries over to the next one.
''' </summary>
Public Class MenuTests
    Inherits UiTest

    <Fact>
    Public Sub EachMenuButtonOpensItsScreen()
        ' Several buttons share a type; for example Button1, 25 and 27 all open S00F_KhachHang.
        ' Only the type is checked, not which kind of partner the screen shows.
        Dim screens As New Dictionary(Of String, Type) From {
            {"Button1", GetType(S00F_KhachHang)}, {"Button2", GetType(S00F_HangHoa)}, {"Button3", GetType(S00F_NhomHang)},
            {"Button4", GetType(S00F_BangGia)}, {"Button5", GetType(S00F_DKTonKho)}, {"Button6", GetType(S00F_DKCongNoCT)},
            {"Button7", GetType(S00F_BK_KhachHang)}, {"Button8", GetType(S00F_BK_HangHoa)}, {"Button10", GetType(S00F_BoPhan)},
            {"Button11", GetType(S00F_ChiPhi)}, {"Button12", GetType(S00F_DMKho)}, {"Button13", GetType(S00F_ThueSuat)},
            {"Button14", GetType(S00F_NhomKH)}, {"Button15", GetType(S00F_DKTien)}, {"Button16", GetType(S00F_TheVip)},
            {"Button17", GetType(S00F_BK_TheVip)}, {"Button18", GetType(S00F_KhuVuc)}, {"Button19", GetType(S00F_Ban)},
            {"Button20", GetType(S00F_HinhThucTT)}, {"Button21", GetType(S00F_ThoiDiem)}, {"Button22", GetType(S00F_LienKetBG)},
            {"Button23", GetType(S00F_NhomHangCha)}, {"Button24", GetType(S00F_BK_KhachHang)}, {"Button25", GetType(S00F_KhachHang)},
            {"Button26", GetType(S00F_BK_KhachHang)}, {"Button27", GetType(S00F_KhachHang)}, {"Button28", GetType(S00F_TyGia)},
            {"Button29", GetType(sg_Controls.sg_License)}, {"Button30", GetType(S00F_ThietLapTienGio)}}
        For Each kv In screens
            OnDialog(Of S00F_DKL_KhachHang)(Sub(d) Ctl(Of Button)(d, "btnNhan").PerformClick())
            OnDialog(Of S00F_DKL_HangHoa)(Sub(d) Ctl(Of Button)(d, "btnNhan").PerformClick())
            OnDialog(Of S00F_DKL_TheVip)(Sub(d) Ctl(Of Button)(d, "btnNhan").PerformClick())
            Dim screen = OpenFromMenu(kv.Key)
            Assert.IsType(kv.Value, screen)
            ' The button name is the failure message, so a failure shows which entry broke.
            Assert.True(screen.Visible, kv.Key)
            screen.Close()
            Pump()
            ClearDialogs()
        Next
        ' Messages build up over the whole loop and are checked once. None may contain Lỗi, the
        ' prefix the failed-save test in this suite expects on errors.
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Lỗi"))
    End Sub

    <Fact>
    Public Sub LicenceWindowRefusesAKey()
        Dim licence = OpenFromMenu("Button29")
        ' The first TextBox and the first Button in the window's own Controls are used, so
        ' reordering those controls changes what this test types into and clicks.
        licence.Controls.OfType(Of TextBox)().First().Text = "ABCD-1234-EFGH"
        licence.Controls.OfType(Of Button)().First().PerformClick()
        Assert.Contains(Messages, Function(m) m.StartsWith("Không đăng ký được bản quyền"))
    End Sub
End Class
