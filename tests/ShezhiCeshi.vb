''' <summary>
''' Tests the settings dialog through the main form. OK copies the checkbox states into the form's
''' flags, button tooltips and flash1.AllowNetworking, Cancel leaves them unchanged, and reopening
''' the dialog shows the saved states.
''' </summary>
Public Class ShezhiCeshi
    Inherits Ceshi

    <Fact>
    Public Sub Queding_ShezhiDaoZhuchuang_QuxiaoBuBian()
        zhuchuang.Show()
        zhuchuang.dakai(Swf("a.swf", 100, 100))
        Dim huxiangQingchu = False
        Shezhi(Sub(f)
                   f.gamems.Checked = True
                   f.chaolianjie.Checked = True
                   f.fscommand.Checked = True
                   ' Checking fscommand must clear chaolianjie, and rechecking chaolianjie must
                   ' clear fscommand. That leaves fscommand off, as the later YXFSCommand
                   ' assertion expects.
                   huxiangQingchu = Not f.chaolianjie.Checked
                   f.chaolianjie.Checked = True
                   huxiangQingchu = huxiangQingchu AndAlso Not f.fscommand.Checked
                   f.zairuts.Checked = True
                   f.queding.PerformClick()
               End Sub)
        Assert.True(huxiangQingchu)
        Assert.True(zhuchuang.gamems And zhuchuang.PBLink And zhuchuang.zairuts)
        Assert.False(zhuchuang.YXFSCommand)
        Assert.Contains("向右键", zhuchuang.XYG.ToolTipText)
        ' With chaolianjie confirmed, the running control is limited to "internal".
        Assert.Equal("internal", zhuchuang.flash1.AllowNetworking)

        Dim zairu = False
        Shezhi(Sub(f)
                   zairu = f.gamems.Checked And f.chaolianjie.Checked And f.zairuts.Checked
                   f.gamems.Checked = False
                   f.fscommand.Checked = True
                   f.quxiao.PerformClick()
               End Sub)
        Assert.True(zairu)
        ' Cancel discarded both the cleared gamems and the checked fscommand.
        Assert.True(zhuchuang.gamems And zhuchuang.PBLink)

        Shezhi(Sub(f)
                   f.gamems.Checked = False
                   f.chaolianjie.Checked = False
                   f.queding.PerformClick()
               End Sub)
        ' With gamems off, the tooltip names only PageUp.
        Assert.Equal("上一个Flash文件" & ChrW(10) & "快捷键：PageUP", zhuchuang.SYG.ToolTipText)
        Assert.Equal("all", zhuchuang.flash1.AllowNetworking)
    End Sub

    <Fact>
    Public Sub Guanlian_KaiGuanDouNengDuHui()
        zhuchuang.Show()
        Dim zairu As New List(Of Boolean)
        For Each guan In {True, False, False}
            Shezhi(Sub(f)
                       zairu.Add(f.guanlian.Checked)
                       f.guanlian.Checked = guan
                       f.queding.PerformClick()
                   End Sub)
        Next
        ' The first read assumes no association exists yet. The second False pass shows that
        ' removing an association that is already gone succeeds.
        Assert.Equal({False, True, False}, zairu)
        Assert.Null(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\LoonFlash\shell\open\command", "", Nothing))
    End Sub
End Class
