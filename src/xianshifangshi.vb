Imports FlashInfo

Module xianshifangshi

    ''' <summary>
    ''' Creates a Flash control that fills Panel1 of CF2 and stores it in index.flash1, where the
    ''' FSCommand handler acts on it. It records pathx in index.dangqian, which the exec command
    ''' uses to find its folder.
    ''' </summary>
    Public Sub tianchong(ByVal pathx As String)
        Dim flash = New AxShockwaveFlashObjects.AxShockwaveFlash
        AddHandler flash.FSCommand, AddressOf flash_FSCommand
        index.flash1 = flash
        index.CF2.Panel1.Controls.Add(flash)
        flash.Dock = DockStyle.Fill
        '视图（填充模式）
        flash.ScaleMode = 2
        flash.SendToBack()
        flash.Movie = pathx
        '化解显示当前flash文件时用户会遇到的安全警告问题
        If index.PBLink = True Then
            flash.AllowNetworking = "internal"
        End If
        index.Text = pathx
        index.dangqian = pathx
    End Sub

    ''' <summary>
    ''' Works like tianchong but without docking. fweizhi sizes and places the control, so it must
    ''' run after index.flash1 is set and the control has been added to Panel1.
    ''' </summary>
    Public Sub yuanshidaxiao(ByVal pathx As String)
        Dim flash = New AxShockwaveFlashObjects.AxShockwaveFlash
        AddHandler flash.FSCommand, AddressOf flash_FSCommand
        index.flash1 = flash
        index.CF2.Panel1.Controls.Add(flash)

        fweizhi(pathx)
        flash.ScaleMode = 2
        flash.SendToBack()
        flash.Movie = pathx
        If index.PBLink = True Then
            flash.AllowNetworking = "internal"
        End If
        ' The width and height come from fweizhi, for example 700 and 500 when the movie's size
        ' could not be read.
        index.Text = pathx & "      (宽：" & flash.Width & "   高：" & flash.Height & ")"
        index.dangqian = pathx
    End Sub

    ''' <summary>
    ''' Commands are handled only while index.YXFSCommand is True. Names are compared in lower case,
    ''' and unknown commands are ignored.
    ''' </summary>
    Private Sub flash_FSCommand(ByVal sender As Object, ByVal e As AxShockwaveFlashObjects._IShockwaveFlashEvents_FSCommandEvent)
        If index.YXFSCommand = True Then
            Select Case e.command.ToLower
                Case "quit"
                    index.Close()
                Case "fullscreen"
                    index.QP.PerformClick()
                Case "showmenu"
                    index.flash1.Menu = (e.args.ToLower = "true")
                Case "allowscale"
                    ' Because xsfs is clicked only when fill mode is off, allowscale can switch
                    ' into fill mode but never out of it.
                    If index.tianchongmoshi = False Then
                        index.xsfs.PerformClick()
                    End If
                Case "exec"
                    Try
                        '只运行Flash文件所在文件夹下fscommand文件夹中的程序
                        Dim mulu = Path.GetFullPath(Path.Combine(Path.GetDirectoryName(index.dangqian), "fscommand")) & Path.DirectorySeparatorChar
                        Dim chengxu = Path.GetFullPath(Path.Combine(mulu, e.args))
                        If chengxu.StartsWith(mulu) Then Process.Start(chengxu)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "错误", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                Case "geturl"
                    ' Double quotes are stripped from the argument before wrapping it, so the URL
                    ' stays a single argument.
                    Shell("C:\Program Files\Internet Explorer\iexplore.exe " & Chr(34) & Replace(e.args, Chr(34), "") & Chr(34), AppWinStyle.MinimizedFocus, False)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' If FlashInfo throws, the size falls back to 700 by 500. The control is then centred when the
    ''' panel is larger, or the form grows when the panel is smaller.
    ''' </summary>
    Public Sub fweizhi(ByVal pathx As String)
        Try
            Dim info = New FlashInfo(pathx)
            index.flash1.Width = info.Width
            index.flash1.Height = info.Height
        Catch ex As Exception
            index.flash1.Width = 700
            index.flash1.Height = 500
        End Try
        If index.CF2.Panel1.Width > index.flash1.Width Then
            ' For example, a panel 1000 wide with a 700-wide movie gives Left = 150.
            index.flash1.Left = (index.CF2.Panel1.Width - index.flash1.Width) \ 2
        ElseIf index.CF2.Panel1.Width < index.flash1.Width Then
            index.Width = index.Width + index.flash1.Width - index.CF2.Panel1.Width
        End If

        If (index.CF2.Height - index.CF2.Panel2.Height) > index.flash1.Height Then
            index.flash1.Top = (index.CF2.Height - index.CF2.Panel2.Height - index.flash1.Height) \ 2
        ElseIf (index.CF2.Height - index.CF2.Panel2.Height) < index.flash1.Height Then
            index.Height = index.Height + (index.flash1.Height - index.CF2.Panel1.Height)
        End If

        ' Clearing the anchor keeps the computed position fixed when the form is resized.
        index.flash1.Anchor = Nothing
    End Sub

End Module
