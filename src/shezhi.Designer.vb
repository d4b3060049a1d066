<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class shezhi
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(shezhi))
        Me.IFormPanel1 = New iFormControls.iFormPanel()
        Me.IFormAlphaColor1 = New iFormControls.iFormAlphaColor()
        Me.IFormAlphaColor2 = New iFormControls.iFormAlphaColor()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.zairuts = New System.Windows.Forms.CheckBox()
        Me.gamems = New System.Windows.Forms.CheckBox()
        Me.quxiao = New System.Windows.Forms.Button()
        Me.queding = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chaolianjie = New System.Windows.Forms.CheckBox()
        Me.fscommand = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.guanlian = New System.Windows.Forms.CheckBox()
        Me.help = New System.Windows.Forms.ToolTip(Me.components)
        Me.IFormPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'IFormPanel1
        '
        Me.IFormPanel1.BackColor = System.Drawing.Color.Transparent
        Me.IFormPanel1.Border = True
        Me.IFormPanel1.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor1)
        Me.IFormPanel1.Colors.Add(Me.IFormAlphaColor2)
        Me.IFormPanel1.ContentPadding = New System.Windows.Forms.Padding(0)
        Me.IFormPanel1.Controls.Add(Me.Panel3)
        Me.IFormPanel1.Controls.Add(Me.quxiao)
        Me.IFormPanel1.Controls.Add(Me.queding)
        Me.IFormPanel1.Controls.Add(Me.Panel2)
        Me.IFormPanel1.Controls.Add(Me.Panel1)
        Me.IFormPanel1.CornerRadius = 20
        Me.IFormPanel1.Corners = CType(15, iFormControls.Corner)
        Me.IFormPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IFormPanel1.Gradient = True
        Me.IFormPanel1.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.IFormPanel1.GradientOffset = 1.0!
        Me.IFormPanel1.GradientSize = New System.Drawing.Size(0, 0)
        Me.IFormPanel1.GradientWrapMode = System.Drawing.Drawing2D.WrapMode.Tile
        Me.IFormPanel1.Grayscale = False
        Me.IFormPanel1.Image = CType(resources.GetObject("IFormPanel1.Image"), System.Drawing.Image)
        Me.IFormPanel1.ImageAlpha = 90
        Me.IFormPanel1.ImagePadding = New System.Windows.Forms.Padding(5)
        Me.IFormPanel1.ImagePosition = iFormControls.ImagePosition.BottomRight
        Me.IFormPanel1.ImageSize = New System.Drawing.Size(48, 48)
        Me.IFormPanel1.Location = New System.Drawing.Point(0, 0)
        Me.IFormPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.IFormPanel1.Name = "IFormPanel1"
        Me.IFormPanel1.Rounded = True
        Me.IFormPanel1.Size = New System.Drawing.Size(327, 173)
        Me.IFormPanel1.TabIndex = 0
        '
        'IFormAlphaColor1
        '
        Me.IFormAlphaColor1.Alpha = 255
        Me.IFormAlphaColor1.Color = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.IFormAlphaColor1.Parent = Me.IFormPanel1
        '
        'IFormAlphaColor2
        '
        Me.IFormAlphaColor2.Alpha = 255
        Me.IFormAlphaColor2.Color = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.IFormAlphaColor2.Parent = Me.IFormPanel1
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.zairuts)
        Me.Panel3.Controls.Add(Me.gamems)
        Me.Panel3.Location = New System.Drawing.Point(12, 93)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(303, 42)
        Me.Panel3.TabIndex = 5
        '
        'zairuts
        '
        Me.zairuts.AutoSize = True
        Me.zairuts.Location = New System.Drawing.Point(3, 19)
        Me.zairuts.Name = "zairuts"
        Me.zairuts.Size = New System.Drawing.Size(260, 21)
        Me.zairuts.TabIndex = 4
        Me.zairuts.Text = "提示每次连带载入到播放列表的Flash文件数"
        Me.help.SetToolTip(Me.zairuts, "启用该项后，每次打开一个新的Flash文件，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "都会在屏幕右下角显示一同载入到播放列表的同一个目录" & _
                "内的Flash文件个数")
        Me.zairuts.UseVisualStyleBackColor = True
        '
        'gamems
        '
        Me.gamems.AutoSize = True
        Me.gamems.Location = New System.Drawing.Point(3, 2)
        Me.gamems.Name = "gamems"
        Me.gamems.Size = New System.Drawing.Size(183, 21)
        Me.gamems.TabIndex = 3
        Me.gamems.Text = "允许方向键成为快闪的快捷键"
        Me.help.SetToolTip(Me.gamems, "启用该项后，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "向左和向右键会成为浏览上一个、下一个Flash的快捷键" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "向上和向下键会成为放大、缩小Flash的快捷键")
        Me.gamems.UseVisualStyleBackColor = True
        '
        'quxiao
        '
        Me.quxiao.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.quxiao.Location = New System.Drawing.Point(202, 141)
        Me.quxiao.Name = "quxiao"
        Me.quxiao.Size = New System.Drawing.Size(75, 23)
        Me.quxiao.TabIndex = 4
        Me.quxiao.Text = "取消"
        Me.quxiao.UseVisualStyleBackColor = True
        '
        'queding
        '
        Me.queding.Location = New System.Drawing.Point(121, 141)
        Me.queding.Name = "queding"
        Me.queding.Size = New System.Drawing.Size(75, 23)
        Me.queding.TabIndex = 1
        Me.queding.Text = "确定"
        Me.queding.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chaolianjie)
        Me.Panel2.Controls.Add(Me.fscommand)
        Me.Panel2.Location = New System.Drawing.Point(12, 46)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(303, 41)
        Me.Panel2.TabIndex = 3
        '
        'chaolianjie
        '
        Me.chaolianjie.AutoSize = True
        Me.chaolianjie.Location = New System.Drawing.Point(3, -1)
        Me.chaolianjie.Name = "chaolianjie"
        Me.chaolianjie.Size = New System.Drawing.Size(152, 21)
        Me.chaolianjie.TabIndex = 2
        Me.chaolianjie.Text = "屏蔽Flash文件中超链接"
        Me.help.SetToolTip(Me.chaolianjie, "选中此项后，将不能打开Flash文件中包含的链接！(推荐选择该项)")
        Me.chaolianjie.UseVisualStyleBackColor = True
        '
        'fscommand
        '
        Me.fscommand.AutoSize = True
        Me.fscommand.Location = New System.Drawing.Point(3, 17)
        Me.fscommand.Name = "fscommand"
        Me.fscommand.Size = New System.Drawing.Size(261, 21)
        Me.fscommand.TabIndex = 1
        Me.fscommand.Text = "允许快闪与Flash文件进行FSCommand交互"
        Me.help.SetToolTip(Me.fscommand, "如果你不了解FSCommand，请不要选中此项！" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(注：该项与上边的屏蔽Flash超链接相关联，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "允许与FSC" & _
                "ommand交互后，就无法屏蔽Flash中的超链接)")
        Me.fscommand.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.guanlian)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(303, 28)
        Me.Panel1.TabIndex = 2
        '
        'guanlian
        '
        Me.guanlian.AutoSize = True
        Me.guanlian.Location = New System.Drawing.Point(3, 3)
        Me.guanlian.Name = "guanlian"
        Me.guanlian.Size = New System.Drawing.Size(153, 21)
        Me.guanlian.TabIndex = 0
        Me.guanlian.Text = "关联swf文件和sxm文件"
        Me.help.SetToolTip(Me.guanlian, "关联swf文件后，电脑中的Flash文件将会默认用快闪打开" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sxm文件为快闪的播放列表文件。(推荐选择该项)")
        Me.guanlian.UseVisualStyleBackColor = True
        '
        'shezhi
        '
        Me.AcceptButton = Me.queding
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Pink
        Me.CancelButton = Me.quxiao
        Me.ClientSize = New System.Drawing.Size(327, 173)
        Me.Controls.Add(Me.IFormPanel1)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "shezhi"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "设置"
        Me.TransparencyKey = System.Drawing.Color.Pink
        Me.IFormPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IFormPanel1 As iFormControls.iFormPanel
    Friend WithEvents IFormAlphaColor1 As iFormControls.iFormAlphaColor
    Friend WithEvents IFormAlphaColor2 As iFormControls.iFormAlphaColor
    Friend WithEvents guanlian As System.Windows.Forms.CheckBox
    Friend WithEvents help As System.Windows.Forms.ToolTip
    Friend WithEvents fscommand As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chaolianjie As System.Windows.Forms.CheckBox
    Friend WithEvents quxiao As System.Windows.Forms.Button
    Friend WithEvents queding As System.Windows.Forms.Button
    Friend WithEvents gamems As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents zairuts As System.Windows.Forms.CheckBox
End Class
