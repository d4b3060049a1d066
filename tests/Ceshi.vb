Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'测试经由程序自己的默认窗体 index，用完释放
Public MustInherit Class Ceshi
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a fresh instance for each test, so each test gets its own random temporary
    ''' folder, and Dispose deletes it with everything inside.
    ''' </summary>
    Protected ReadOnly mulu As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Protected ReadOnly Property zhuchuang As index
        Get
            ' The My.Forms default instance is created when it is first read.
            Return Global.LoonFlash.My.MyProject.Forms.index
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Assigning Nothing disposes the default form, so the next test starts with a new form and
        ' default field values.
        Global.LoonFlash.My.MyProject.Forms.index = Nothing
        Directory.Delete(mulu, True)
    End Sub

    '最小的swf：文件头、帧尺寸（16位坐标）、可选含FSCommand的DoAction标签、End标签
    Protected Function Swf(ByVal ming As String, ByVal kuan As Integer, ByVal gao As Integer, Optional ByVal fscommand As String = Nothing, Optional ByVal canshu As String = "true") As String
        ' "10000" is Nbits = 16. Four 16-bit twip values follow: Xmin 0, Xmax = width × 20, Ymin
        ' 0, Ymax = height × 20; width 100 gives 2000, which is 0000011111010000.
        Dim wei = "10000"
        For Each zhi In {0, kuan * 20, 0, gao * 20}
            wei &= Convert.ToString(zhi, 2).PadLeft(16, "0"c)
        Next
        Dim shuju As New List(Of Byte)(Text.Encoding.ASCII.GetBytes("FWS" & ChrW(10) & New String(ChrW(0), 4)))
        ' 5 + 64 = 69 bits are padded to 72, and i takes the values 0, 8 … 64, giving 9 bytes.
        For i = 0 To 64 Step 8
            shuju.Add(Convert.ToByte(wei.PadRight(72, "0"c).Substring(i, 8), 2))
        Next
        ' These are frame rate 12.0 (8.8 format, fraction byte first) and a frame count of 1,
        ' which is little-endian.
        shuju.AddRange({0, 12, 1, 0})
        If fscommand IsNot Nothing Then
            Dim url = Text.Encoding.ASCII.GetBytes("FSCommand:" & fscommand & ChrW(0) & canshu & ChrW(0))
            ' The low byte is the tag length: the action code, 2 size bytes, the strings and the
            ' ending 0 byte. The high byte 3 is 768, which is 12 << 6, a DoAction tag. The short
            ' form holds lengths up to 62 only, so the two strings together must stay within 58
            ' bytes.
            shuju.AddRange({CByte(url.Length + 4), 3, &H83, CByte(url.Length), 0})
            shuju.AddRange(url)
            shuju.Add(0)
        End If
        shuju.AddRange({0, 0})
        Dim lujing = Path.Combine(mulu, ming)
        File.WriteAllBytes(lujing, shuju.ToArray())
        Return lujing
    End Function

    '按键送到焦点所在的播放列表，经由ProcessCmdKey上传到窗体
    Protected Sub Anjian(ByVal jian As Keys)
        ' ProcessCmdKey is Protected, so reflection is the way to call it on the list; the ByRef
        ' Message gets an empty value.
        GetType(Control).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(zhuchuang.liebiao, {New Message(), jian})
    End Sub

    '处理消息，让计时器运行
    Protected Sub Dengdai()
        ' 300 ms of pumping messages is enough for short timers, such as the player's load timer,
        ' to fire.
        Dim jieshu = Now.AddMilliseconds(300)
        While Now < jieshu
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    '点“设置”，在打开的对话框中执行caozuo，之后对话框必定关闭
    Protected Sub Shezhi(ByVal caozuo As Action(Of shezhi))
        Dim cuowu As Exception = Nothing
        ' PerformClick blocks in ShowDialog, so this timer runs inside the dialog's message loop.
        ' It stops before running caozuo so the action cannot re-enter. The exception is stored
        ' and rethrown after the dialog returns, so it fails the test, and the Finally closes the
        ' dialog even after a failed assertion.
        Dim jishi As New Timer With {.Interval = 20}
        AddHandler jishi.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of shezhi)().FirstOrDefault()
                                   If f Is Nothing OrElse Not f.Visible Then Return
                                   jishi.Stop()
                                   Try
                                       caozuo(f)
                                   Catch ex As Exception
                                       cuowu = ex
                                   Finally
                                       If f.Visible Then f.Close()
                                   End Try
                               End Sub
        jishi.Start()
        zhuchuang.SZ.PerformClick()
        jishi.Dispose()
        If cuowu IsNot Nothing Then Throw cuowu
    End Sub
End Class
