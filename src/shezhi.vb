''' <summary>
''' Loads four index fields and the .swf association into checkboxes, and writes them back to index
''' only when queding is clicked; quxiao closes without writing anything. The chaolianjie and
''' fscommand boxes exclude each other, so checking one clears the other. On queding the SYG and XYG
''' tooltips are rewritten to match the gamems setting, and the networking limit is applied to
''' flash1 at once if a file is open.
''' </summary>
Public Class shezhi

    Private Sub shezhi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Checked only when the current user's .swf Progid value equals "LoonFlash".
        guanlian.Checked = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\.swf", "Progid", "") = "LoonFlash"
        gamems.Checked = index.gamems
        chaolianjie.Checked = index.PBLink
        fscommand.Checked = index.YXFSCommand
        zairuts.Checked = index.zairuts
    End Sub

    Private Sub quxiao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles quxiao.Click
        Me.Close()
    End Sub

    Private Sub queding_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles queding.Click
        If guanlian.Checked Then
            index.guanlian(True)
        Else
            index.guanlian(False)
        End If
        index.gamems = gamems.Checked
        If gamems.Checked = False Then
            index.SYG.ToolTipText = "上一个Flash文件" & Chr(10) & "快捷键：PageUP"
            index.XYG.ToolTipText = "下一个Flash文件" & Chr(10) & "快捷键：PageDown"
        Else
            index.SYG.ToolTipText = "上一个Flash文件" & Chr(10) & "快捷键：向左键或PageUP"
            index.XYG.ToolTipText = "下一个Flash文件" & Chr(10) & "快捷键：向右键或PageDown"
        End If
        index.PBLink = chaolianjie.Checked
        ' Applies only while a file is open: dangqian is neither empty nor the text "Nothing".
        If index.dangqian <> "" And index.dangqian <> "Nothing" Then
            If chaolianjie.Checked = True Then
                ' "internal" limits flash1's networking, "all" lifts the limit.
                index.flash1.AllowNetworking = "internal"
            Else
                index.flash1.AllowNetworking = "all"
            End If
        End If
        index.YXFSCommand = fscommand.Checked
        index.zairuts = zairuts.Checked
        Me.Close()
    End Sub

    Private Sub fscommand_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fscommand.CheckedChanged
        If fscommand.Checked Then chaolianjie.Checked = False
    End Sub

    Private Sub chaolianjie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chaolianjie.CheckedChanged
        If chaolianjie.Checked Then fscommand.Checked = False
    End Sub

    Private Sub gamems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles gamems.Click
        ' The warning appears only when the box becomes checked.
        If gamems.Checked Then
            MessageBox.Show("启用该项后，可能会与一些Flash游戏自身的快捷键相冲突，到时取消该项即可！", "温馨提示：", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If


    End Sub
End Class
