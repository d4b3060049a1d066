''' <summary>
''' Tests playback in the main form on small movies written to the test folder. It covers playlists
''' from a folder and from .sxm, navigation by buttons and keys, switching between fill and original
''' size, and fscommand calls that act only when YXFSCommand allows them.
''' </summary>
Public Class ZhuchuangCeshi
    Inherits Ceshi

    <Fact>
    Public Sub Qidong_MuluNeiDeFlashJinRuLiebiao_HuanYiGe()
        Dim a = Swf("a.swf", 100, 100), b = Swf("b.swf", 100, 100), c = Swf("c.swf", 100, 100)
        zhuchuang.Show()
        zhuchuang.dakai(a)
        ' Files a, b and c are listed in sorted order, and the opened file becomes dangqian
        ' through the selection.
        Assert.Equal({a, b, c}, zhuchuang.liebiao.Items.Cast(Of String)())
        Assert.Equal(a, zhuchuang.dangqian)
        zhuchuang.XYG.PerformClick()
        Assert.Equal(b, zhuchuang.dangqian)
        Anjian(Keys.PageDown)
        Assert.Equal(c, zhuchuang.dangqian)
        Anjian(Keys.PageUp)
        ' gamems is still off, so Right is ignored and b stays current.
        Anjian(Keys.Right)
        Assert.Equal(b, zhuchuang.dangqian)
        zhuchuang.gamems = True
        Anjian(Keys.Right)
        ' The first Right moves from b to c; the second, on the last item, does nothing.
        Anjian(Keys.Right)
        Assert.Equal(c, zhuchuang.dangqian)
        Assert.Equal(c, zhuchuang.liebiao.SelectedItem)
    End Sub

    <Fact>
    Public Sub Qidong_SxmBofangDiyiXiang_TishiWenjianShu()
        Dim a = Swf("a.swf", 100, 100), b = Swf("b.swf", 100, 100)
        Dim sxm = Path.Combine(mulu, "liebiao.sxm")
        File.WriteAllLines(sxm, {b, a})
        zhuchuang.zairuts = True
        zhuchuang.Show()
        zhuchuang.dakai(sxm)
        Assert.Equal({b, a}, zhuchuang.liebiao.Items.Cast(Of String)())
        Assert.Equal(b, zhuchuang.dangqian)
        ' The tishi notice is the open form with a single label, whose text contains the count 2.
        Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(f) f.Controls.Count = 1 AndAlso f.Controls(0).Text.Contains(" 2 "))
    End Sub

    <Fact>
    Public Sub Xianshifangshi_TianchongHeYuanshiDaxiao()
        Dim a = Swf("a.swf", 320, 240)
        ' A file with this header is not a readable movie, and moving to it gives the player
        ' 700×500 instead of a frame size.
        File.WriteAllText(Path.Combine(mulu, "b.swf"), "ZWS")
        zhuchuang.Show()
        zhuchuang.dakai(a)
        Assert.Equal(DockStyle.Fill, zhuchuang.flash1.Dock)
        Assert.Equal(2, zhuchuang.flash1.ScaleMode)
        Dim jiu = zhuchuang.flash1
        zhuchuang.xsfs.PerformClick()
        Assert.True(jiu.IsDisposed)
        Assert.False(zhuchuang.tianchongmoshi)
        Assert.Equal(New Size(320, 240), zhuchuang.flash1.Size)
        ' Disposing the old player also removed it from the panel, leaving only the new one.
        Assert.Same(zhuchuang.flash1, zhuchuang.CF2.Panel1.Controls.Cast(Of Control)().Single())
        zhuchuang.XYG.PerformClick()
        Assert.Equal(New Size(700, 500), zhuchuang.flash1.Size)
    End Sub

    <Fact>
    Public Sub FSCommand_QuanpingZhiZaiYunxuShi()
        Dim a = Swf("a.swf", 100, 100, "fullscreen")
        zhuchuang.Show()
        zhuchuang.dakai(a)
        ' Dengdai lets the player's load timer raise the movie's fscommand.
        Dengdai()
        Assert.Equal(FormBorderStyle.Sizable, zhuchuang.FormBorderStyle)
        zhuchuang.YXFSCommand = True
        zhuchuang.dakai(a)
        Dengdai()
        ' Once allowed, "fullscreen" leaves the window borderless, just as the QP button does.
        Assert.Equal(FormBorderStyle.None, zhuchuang.FormBorderStyle)
    End Sub

    <Fact>
    Public Sub FSCommand_ExecZhiYunxingFscommandMuluNei()
        Dim jiaoben = Path.Combine(mulu, "x.sh"), nei = Directory.CreateDirectory(Path.Combine(mulu, "fscommand")).FullName & "/x.sh"
        ' The script creates "<its own path>.ran", so the marker shows which copy ran.
        File.WriteAllText(jiaoben, "#!/bin/sh" & vbLf & "touch $0.ran")
        File.Copy(jiaoben, nei)
        Process.Start("chmod", "+x " & jiaoben & " " & nei).WaitForExit()
        zhuchuang.YXFSCommand = True
        zhuchuang.Show()
        zhuchuang.dakai(Swf("a.swf", 100, 100, "exec", jiaoben))
        Dengdai()
        ' A script outside the fscommand folder, given by its full path, must not run within a
        ' second.
        Assert.False(Threading.SpinWait.SpinUntil(Function() File.Exists(jiaoben & ".ran"), 1000))
        zhuchuang.dakai(Swf("b.swf", 100, 100, "exec", "x.sh"))
        Dengdai()
        ' A bare name resolves inside the fscommand folder next to the movie, so that copy runs.
        Assert.True(Threading.SpinWait.SpinUntil(Function() File.Exists(nei & ".ran"), 5000))
    End Sub
End Class
