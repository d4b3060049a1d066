<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class index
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
        Me.CF = New System.Windows.Forms.SplitContainer()
        Me.CF2 = New System.Windows.Forms.SplitContainer()
        Me.gongju = New System.Windows.Forms.ToolStrip()
        Me.SYG = New System.Windows.Forms.ToolStripButton()
        Me.XYG = New System.Windows.Forms.ToolStripButton()
        Me.xsfs = New System.Windows.Forms.ToolStripButton()
        Me.QP = New System.Windows.Forms.ToolStripButton()
        Me.SZ = New System.Windows.Forms.ToolStripButton()
        Me.liebiao = New System.Windows.Forms.ListBox()
        CType(Me.CF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CF.Panel1.SuspendLayout()
        Me.CF.Panel2.SuspendLayout()
        Me.CF.SuspendLayout()
        CType(Me.CF2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CF2.Panel2.SuspendLayout()
        Me.CF2.SuspendLayout()
        Me.gongju.SuspendLayout()
        Me.SuspendLayout()
        '
        'CF
        '
        Me.CF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CF.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.CF.Name = "CF"
        '
        'CF.Panel1
        '
        Me.CF.Panel1.Controls.Add(Me.CF2)
        '
        'CF.Panel2
        '
        Me.CF.Panel2.Controls.Add(Me.liebiao)
        Me.CF.Size = New System.Drawing.Size(884, 561)
        Me.CF.SplitterDistance = 700
        Me.CF.TabIndex = 0
        '
        'CF2
        '
        Me.CF2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CF2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.CF2.Name = "CF2"
        Me.CF2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'CF2.Panel2
        '
        Me.CF2.Panel2.Controls.Add(Me.gongju)
        Me.CF2.Size = New System.Drawing.Size(700, 561)
        Me.CF2.SplitterDistance = 528
        Me.CF2.TabIndex = 0
        '
        'gongju
        '
        Me.gongju.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gongju.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.gongju.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SYG, Me.XYG, Me.xsfs, Me.QP, Me.SZ})
        Me.gongju.Name = "gongju"
        Me.gongju.TabIndex = 0
        '
        'SYG
        '
        Me.SYG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SYG.Name = "SYG"
        Me.SYG.Text = "上一个"
        Me.SYG.ToolTipText = "上一个Flash文件" & Global.Microsoft.VisualBasic.ChrW(10) & "快捷键：PageUP"
        '
        'XYG
        '
        Me.XYG.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.XYG.Name = "XYG"
        Me.XYG.Text = "下一个"
        Me.XYG.ToolTipText = "下一个Flash文件" & Global.Microsoft.VisualBasic.ChrW(10) & "快捷键：PageDown"
        '
        'xsfs
        '
        Me.xsfs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.xsfs.Name = "xsfs"
        Me.xsfs.Text = "显示方式"
        '
        'QP
        '
        Me.QP.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.QP.Name = "QP"
        Me.QP.Text = "全屏"
        '
        'SZ
        '
        Me.SZ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SZ.Name = "SZ"
        Me.SZ.Text = "设置"
        '
        'liebiao
        '
        Me.liebiao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.liebiao.Name = "liebiao"
        Me.liebiao.TabIndex = 0
        '
        'index
        '
        Me.ClientSize = New System.Drawing.Size(884, 561)
        Me.Controls.Add(Me.CF)
        Me.Name = "index"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "快闪"
        Me.CF.Panel1.ResumeLayout(False)
        Me.CF.Panel2.ResumeLayout(False)
        CType(Me.CF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CF.ResumeLayout(False)
        Me.CF2.Panel2.ResumeLayout(False)
        Me.CF2.Panel2.PerformLayout()
        CType(Me.CF2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CF2.ResumeLayout(False)
        Me.gongju.ResumeLayout(False)
        Me.gongju.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CF As System.Windows.Forms.SplitContainer
    Friend WithEvents CF2 As System.Windows.Forms.SplitContainer
    Friend WithEvents gongju As System.Windows.Forms.ToolStrip
    Friend WithEvents SYG As System.Windows.Forms.ToolStripButton
    Friend WithEvents XYG As System.Windows.Forms.ToolStripButton
    Friend WithEvents xsfs As System.Windows.Forms.ToolStripButton
    Friend WithEvents QP As System.Windows.Forms.ToolStripButton
    Friend WithEvents SZ As System.Windows.Forms.ToolStripButton
    Friend WithEvents liebiao As System.Windows.Forms.ListBox
End Class
