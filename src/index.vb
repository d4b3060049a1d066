''' <summary>
''' A form that plays Flash movies from a playlist held in the liebiao list. dakai fills the list
''' from every .swf in a movie's folder or from the lines of an .sxm file, then selects one entry.
''' The SelectedIndexChanged handler passes each selection to bofang, which disposes the previous
''' flash1 and plays the path through tianchong or yuanshidaxiao, depending on tianchongmoshi. The
''' previous and next buttons and ProcessCmdKey only move the selection, so moving between movies
''' always goes through that handler. guanlian writes or removes per-user registry keys that open
''' .swf and .sxm files with this executable.
''' </summary>
Public Class index

    Public gamems As Boolean
    Public PBLink As Boolean
    Public YXFSCommand As Boolean
    Public zairuts As Boolean
    ''' <summary>
    ''' True sends bofang to tianchong and False to yuanshidaxiao; xsfs_Click flips it.
    ''' </summary>
    Public tianchongmoshi As Boolean = True
    '当前播放的Flash文件
    Public dangqian As String = ""
    ''' <summary>
    ''' It may be Nothing before the first movie, hence the null-conditional calls in bofang and
    ''' ProcessCmdKey.
    ''' </summary>
    Public flash1 As AxShockwaveFlashObjects.AxShockwaveFlash

    Private Sub index_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the first argument is used, which matches the single quoted "%1" that guanlian
        ' registers.
        If My.Application.CommandLineArgs.Count > 0 Then dakai(My.Application.CommandLineArgs(0))
    End Sub

    'swf：同一目录的swf文件载入播放列表；sxm：播放列表文件，每行一个路径
    Public Sub dakai(ByVal pathx As String)
        Dim wenjian As String()
        ' The extension is lower-cased, so ".SWF" also matches; any other extension returns and
        ' leaves the list untouched.
        Select Case Path.GetExtension(pathx).ToLower
            Case ".swf"
                ' GetFiles returns entries built on the directory it is given, so a full path here
                ' makes pathx equal one of them and lets the later SelectedItem assignment find
                ' it. For example, b.swf in a folder with a.swf and c.swf gives the list a, b, c
                ' with b selected.
                pathx = Path.GetFullPath(pathx)
                wenjian = Directory.GetFiles(Path.GetDirectoryName(pathx), "*.swf")
                ' GetFiles has no guaranteed order, so the sort fixes the playlist and the meaning
                ' of previous and next.
                Array.Sort(wenjian, StringComparer.OrdinalIgnoreCase)
            Case ".sxm"
                wenjian = File.ReadAllLines(pathx)
                ' An empty .sxm gives an empty list and Nothing here, so nothing is selected or
                ' played.
                pathx = wenjian.FirstOrDefault
            Case Else
                Return
        End Select
        liebiao.Items.Clear()
        liebiao.Items.AddRange(wenjian)
        If zairuts Then tishi(wenjian.Length)
        '选中即播放
        liebiao.SelectedItem = pathx
    End Sub

    Private Sub bofang(ByVal pathx As String)
        '旧的Flash控件释放时即从CF2.Panel1中移除
        flash1?.Dispose()
        If tianchongmoshi Then
            tianchong(pathx)
        Else
            yuanshidaxiao(pathx)
        End If
    End Sub

    Private Sub liebiao_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles liebiao.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, for example after Items.Clear in dakai.
        If liebiao.SelectedIndex >= 0 Then bofang(liebiao.SelectedItem)
    End Sub

    Private Sub SYG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SYG.Click
        ' Nothing happens on the first item, and there is no wrap-around; the index change raises
        ' SelectedIndexChanged, which plays the movie.
        If liebiao.SelectedIndex > 0 Then liebiao.SelectedIndex -= 1
    End Sub

    Private Sub XYG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles XYG.Click
        If liebiao.SelectedIndex < liebiao.Items.Count - 1 Then liebiao.SelectedIndex += 1
    End Sub

    Private Sub xsfs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles xsfs.Click
        tianchongmoshi = Not tianchongmoshi
        ' This replays the same movie in the new mode, but only once dangqian differs from its
        ' starting empty string.
        If dangqian <> "" Then bofang(dangqian)
    End Sub

    Private Sub QP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles QP.Click
        ' The border style doubles as the full-screen flag, so the same click toggles in both
        ' directions.
        If FormBorderStyle = FormBorderStyle.None Then
            WindowState = FormWindowState.Normal
            FormBorderStyle = FormBorderStyle.Sizable
        Else
            FormBorderStyle = FormBorderStyle.None
            WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub SZ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SZ.Click
        Using f As New shezhi
            f.ShowDialog(Me)
        End Using
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Page keys always navigate, and arrow keys only when gamems is set.
        If keyData = Keys.PageUp OrElse (gamems AndAlso keyData = Keys.Left) Then
            SYG.PerformClick()
        ElseIf keyData = Keys.PageDown OrElse (gamems AndAlso keyData = Keys.Right) Then
            XYG.PerformClick()
        ElseIf gamems AndAlso keyData = Keys.Up Then
            ' The zoom factors are relative, so Up then Down (0.5 × 2) returns to the starting
            ' scale.
            flash1?.Zoom(50)
        ElseIf gamems AndAlso keyData = Keys.Down Then
            flash1?.Zoom(200)
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
        ' Returning True stops the focused list from also acting on the arrow key, which would
        ' otherwise move the selection a second time.
        Return True
    End Function

    Public Sub guanlian(ByVal b As Boolean)
        Dim leibie = "Software\Classes\"
        Dim kuozhan = "Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\"
        With My.Computer.Registry.CurrentUser
            For Each houzhui In {".swf", ".sxm"}
                If b Then
                    .CreateSubKey(leibie & houzhui).SetValue("", "LoonFlash")
                    .CreateSubKey(kuozhan & houzhui).SetValue("Progid", "LoonFlash")
                Else
                    ' The False argument means a missing key raises no error, so unregistering
                    ' twice is allowed; OpenSubKey gives Nothing for a missing key, hence the ?.
                    .DeleteSubKeyTree(leibie & houzhui, False)
                    .OpenSubKey(kuozhan & houzhui, True)?.DeleteValue("Progid", False)
                End If
            Next
            If b Then
                ' The executable path is quoted, and so is the %1, so paths with spaces arrive
                ' whole as the first command-line argument.
                .CreateSubKey(leibie & "LoonFlash\shell\open\command").SetValue("", Chr(34) & Application.ExecutablePath & Chr(34) & " ""%1""")
            Else
                .DeleteSubKeyTree(leibie & "LoonFlash", False)
            End If
        End With
    End Sub

    '在屏幕右下角提示载入的文件数，几秒后自动消失
    Private Sub tishi(ByVal shu As Integer)
        Dim chuang As New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .TopMost = True,
                                     .StartPosition = FormStartPosition.Manual, .Size = New Size(260, 40)}
        chuang.Controls.Add(New Label With {.Dock = DockStyle.Fill, .Text = "已载入 " & shu & " 个Flash文件到播放列表"})
        With Screen.PrimaryScreen.WorkingArea
            ' A Point plus a Size minus a Size is a Point. With a working area at 0,0 of
            ' 1920×1040, the window goes to 1660,1000, above the taskbar.
            chuang.Location = .Location + .Size - chuang.Size
        End With
        Dim jishi As New Timer With {.Interval = 3000}
        ' The handler disposes the timer first, so it fires only once; it runs on the UI thread,
        ' which is where the form must be closed.
        AddHandler jishi.Tick, Sub()
                                   jishi.Dispose()
                                   chuang.Close()
                               End Sub
        chuang.Show()
        jishi.Start()
    End Sub

End Class
