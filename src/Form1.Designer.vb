<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GB功能区 = New System.Windows.Forms.GroupBox()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.Label4抓取倒时计 = New System.Windows.Forms.Label()
        Me.漫游倒时计 = New System.Windows.Forms.Label()
        Me.Button导入网址 = New System.Windows.Forms.Button()
        Me.Label漫游数 = New System.Windows.Forms.Label()
        Me.Label漫游倒时 = New System.Windows.Forms.Label()
        Me.GB未漫游地址 = New System.Windows.Forms.GroupBox()
        Me.版本 = New System.Windows.Forms.Label()
        Me.ListBox漫游网址 = New System.Windows.Forms.ListBox()
        Me.CheckBox1自动寻址 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2过虑 = New System.Windows.Forms.CheckBox()
        Me.BT开始漫游 = New System.Windows.Forms.Button()
        Me.CheckBox1关机 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TB漫游时间 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BT确定漫游网站 = New System.Windows.Forms.Button()
        Me.BT添加网站 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB博客地址 = New System.Windows.Forms.ComboBox()
        Me.GB漫游区 = New System.Windows.Forms.GroupBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.Tool浏览器状态 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel导入 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel成功漫游 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel正在漫游 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel自动暂 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer漫游倒时计 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GB功能区.SuspendLayout()
        Me.GB未漫游地址.SuspendLayout()
        Me.GB漫游区.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB功能区
        '
        Me.GB功能区.Controls.Add(Me.WebBrowser2)
        Me.GB功能区.Controls.Add(Me.Label4抓取倒时计)
        Me.GB功能区.Controls.Add(Me.漫游倒时计)
        Me.GB功能区.Controls.Add(Me.Button导入网址)
        Me.GB功能区.Controls.Add(Me.Label漫游数)
        Me.GB功能区.Controls.Add(Me.Label漫游倒时)
        Me.GB功能区.Controls.Add(Me.GB未漫游地址)
        Me.GB功能区.Controls.Add(Me.CheckBox1自动寻址)
        Me.GB功能区.Controls.Add(Me.BT开始漫游)
        Me.GB功能区.Controls.Add(Me.CheckBox1关机)
        Me.GB功能区.Controls.Add(Me.Label3)
        Me.GB功能区.Controls.Add(Me.TB漫游时间)
        Me.GB功能区.Controls.Add(Me.Label2)
        Me.GB功能区.Controls.Add(Me.BT确定漫游网站)
        Me.GB功能区.Controls.Add(Me.BT添加网站)
        Me.GB功能区.Controls.Add(Me.Label1)
        Me.GB功能区.Controls.Add(Me.CB博客地址)
        Me.GB功能区.Location = New System.Drawing.Point(12, 12)
        Me.GB功能区.Name = "GB功能区"
        Me.GB功能区.Size = New System.Drawing.Size(232, 533)
        Me.GB功能区.TabIndex = 0
        Me.GB功能区.TabStop = False
        Me.GB功能区.Text = "功能区"
        '
        'WebBrowser2
        '
        Me.WebBrowser2.Location = New System.Drawing.Point(8, 155)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.ScrollBarsEnabled = False
        Me.WebBrowser2.Size = New System.Drawing.Size(218, 137)
        Me.WebBrowser2.TabIndex = 21
        Me.WebBrowser2.Url = New System.Uri("http://www.roamer-updates.example/My%20Software/万能漫游器2011版/ad.html", System.UriKind.Absolute)
        '
        'Label4抓取倒时计
        '
        Me.Label4抓取倒时计.AutoSize = True
        Me.Label4抓取倒时计.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4抓取倒时计.ForeColor = System.Drawing.Color.Maroon
        Me.Label4抓取倒时计.Location = New System.Drawing.Point(192, 110)
        Me.Label4抓取倒时计.Name = "Label4抓取倒时计"
        Me.Label4抓取倒时计.Size = New System.Drawing.Size(0, 19)
        Me.Label4抓取倒时计.TabIndex = 20
        '
        '漫游倒时计
        '
        Me.漫游倒时计.AutoSize = True
        Me.漫游倒时计.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.漫游倒时计.ForeColor = System.Drawing.Color.Blue
        Me.漫游倒时计.Location = New System.Drawing.Point(62, 112)
        Me.漫游倒时计.Name = "漫游倒时计"
        Me.漫游倒时计.Size = New System.Drawing.Size(0, 19)
        Me.漫游倒时计.TabIndex = 19
        '
        'Button导入网址
        '
        Me.Button导入网址.Location = New System.Drawing.Point(6, 46)
        Me.Button导入网址.Name = "Button导入网址"
        Me.Button导入网址.Size = New System.Drawing.Size(67, 23)
        Me.Button导入网址.TabIndex = 18
        Me.Button导入网址.Text = "导入网址"
        Me.Button导入网址.UseVisualStyleBackColor = True
        '
        'Label漫游数
        '
        Me.Label漫游数.AutoSize = True
        Me.Label漫游数.Location = New System.Drawing.Point(113, 112)
        Me.Label漫游数.Name = "Label漫游数"
        Me.Label漫游数.Size = New System.Drawing.Size(41, 12)
        Me.Label漫游数.TabIndex = 17
        Me.Label漫游数.Text = "漫游数"
        '
        'Label漫游倒时
        '
        Me.Label漫游倒时.AutoSize = True
        Me.Label漫游倒时.Location = New System.Drawing.Point(6, 112)
        Me.Label漫游倒时.Name = "Label漫游倒时"
        Me.Label漫游倒时.Size = New System.Drawing.Size(53, 12)
        Me.Label漫游倒时.TabIndex = 16
        Me.Label漫游倒时.Text = "漫游倒时"
        '
        'GB未漫游地址
        '
        Me.GB未漫游地址.Controls.Add(Me.版本)
        Me.GB未漫游地址.Controls.Add(Me.ListBox漫游网址)
        Me.GB未漫游地址.Location = New System.Drawing.Point(8, 298)
        Me.GB未漫游地址.Name = "GB未漫游地址"
        Me.GB未漫游地址.Size = New System.Drawing.Size(218, 226)
        Me.GB未漫游地址.TabIndex = 12
        Me.GB未漫游地址.TabStop = False
        Me.GB未漫游地址.Text = "未漫游地址"
        '
        '版本
        '
        Me.版本.AutoSize = True
        Me.版本.Location = New System.Drawing.Point(173, 5)
        Me.版本.Name = "版本"
        Me.版本.Size = New System.Drawing.Size(23, 12)
        Me.版本.TabIndex = 1
        Me.版本.Text = "1.1"
        Me.版本.Visible = False
        '
        'ListBox漫游网址
        '
        Me.ListBox漫游网址.FormattingEnabled = True
        Me.ListBox漫游网址.HorizontalScrollbar = True
        Me.ListBox漫游网址.ItemHeight = 12
        Me.ListBox漫游网址.Location = New System.Drawing.Point(6, 20)
        Me.ListBox漫游网址.Name = "ListBox漫游网址"
        Me.ListBox漫游网址.Size = New System.Drawing.Size(206, 196)
        Me.ListBox漫游网址.TabIndex = 0
        '
        'CheckBox1自动寻址
        '
        Me.CheckBox1自动寻址.AutoSize = True
        Me.CheckBox1自动寻址.Location = New System.Drawing.Point(154, 133)
        Me.CheckBox1自动寻址.Name = "CheckBox1自动寻址"
        Me.CheckBox1自动寻址.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1自动寻址.TabIndex = 10
        Me.CheckBox1自动寻址.Text = "自动寻址"
        Me.CheckBox1自动寻址.UseVisualStyleBackColor = True
        '
        'CheckBox2过虑
        '
        Me.CheckBox2过虑.AutoSize = True
        Me.CheckBox2过虑.Location = New System.Drawing.Point(132, 0)
        Me.CheckBox2过虑.Name = "CheckBox2过虑"
        Me.CheckBox2过虑.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox2过虑.TabIndex = 9
        Me.CheckBox2过虑.Text = "进行过虑"
        Me.CheckBox2过虑.UseVisualStyleBackColor = True
        Me.CheckBox2过虑.Visible = False
        '
        'BT开始漫游
        '
        Me.BT开始漫游.Location = New System.Drawing.Point(119, 75)
        Me.BT开始漫游.Name = "BT开始漫游"
        Me.BT开始漫游.Size = New System.Drawing.Size(99, 27)
        Me.BT开始漫游.TabIndex = 8
        Me.BT开始漫游.Text = "开始漫游2"
        Me.BT开始漫游.UseVisualStyleBackColor = True
        '
        'CheckBox1关机
        '
        Me.CheckBox1关机.AutoSize = True
        Me.CheckBox1关机.Location = New System.Drawing.Point(6, 133)
        Me.CheckBox1关机.Name = "CheckBox1关机"
        Me.CheckBox1关机.Size = New System.Drawing.Size(84, 16)
        Me.CheckBox1关机.TabIndex = 7
        Me.CheckBox1关机.Text = "漫游完关机"
        Me.CheckBox1关机.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(96, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "秒"
        '
        'TB漫游时间
        '
        Me.TB漫游时间.Location = New System.Drawing.Point(64, 81)
        Me.TB漫游时间.MaxLength = 6
        Me.TB漫游时间.Name = "TB漫游时间"
        Me.TB漫游时间.Size = New System.Drawing.Size(26, 21)
        Me.TB漫游时间.TabIndex = 5
        Me.TB漫游时间.Text = "30"
        Me.TB漫游时间.WordWrap = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "漫游时间:"
        '
        'BT确定漫游网站
        '
        Me.BT确定漫游网站.Location = New System.Drawing.Point(143, 46)
        Me.BT确定漫游网站.Name = "BT确定漫游网站"
        Me.BT确定漫游网站.Size = New System.Drawing.Size(75, 23)
        Me.BT确定漫游网站.TabIndex = 3
        Me.BT确定漫游网站.Text = "确定网站1"
        Me.BT确定漫游网站.UseVisualStyleBackColor = True
        '
        'BT添加网站
        '
        Me.BT添加网站.Location = New System.Drawing.Point(76, 46)
        Me.BT添加网站.Name = "BT添加网站"
        Me.BT添加网站.Size = New System.Drawing.Size(68, 23)
        Me.BT添加网站.TabIndex = 2
        Me.BT添加网站.Text = "管理网站"
        Me.BT添加网站.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "网站："
        '
        'CB博客地址
        '
        Me.CB博客地址.FormattingEnabled = True
        Me.CB博客地址.Items.AddRange(New Object() {"http://login.sina.com.cn/signup/signin.php?entry=blog", "http://blog.163.com/initActivation.do"})
        Me.CB博客地址.Location = New System.Drawing.Point(47, 20)
        Me.CB博客地址.Name = "CB博客地址"
        Me.CB博客地址.Size = New System.Drawing.Size(171, 20)
        Me.CB博客地址.TabIndex = 0
        '
        'GB漫游区
        '
        Me.GB漫游区.Controls.Add(Me.WebBrowser1)
        Me.GB漫游区.Location = New System.Drawing.Point(250, 12)
        Me.GB漫游区.Name = "GB漫游区"
        Me.GB漫游区.Size = New System.Drawing.Size(590, 533)
        Me.GB漫游区.TabIndex = 1
        Me.GB漫游区.TabStop = False
        Me.GB漫游区.Text = "漫游区"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 17)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(584, 513)
        Me.WebBrowser1.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tool浏览器状态, Me.ToolStripStatusLabel导入, Me.ToolStripStatusLabel成功漫游, Me.ToolStripStatusLabel正在漫游, Me.ToolStripStatusLabel自动暂})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 551)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(840, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'Tool浏览器状态
        '
        Me.Tool浏览器状态.Name = "Tool浏览器状态"
        Me.Tool浏览器状态.Size = New System.Drawing.Size(95, 17)
        Me.Tool浏览器状态.Text = "浏览器状态:正常"
        '
        'ToolStripStatusLabel导入
        '
        Me.ToolStripStatusLabel导入.Name = "ToolStripStatusLabel导入"
        Me.ToolStripStatusLabel导入.Size = New System.Drawing.Size(53, 17)
        Me.ToolStripStatusLabel导入.Text = "导入:0条"
        '
        'ToolStripStatusLabel成功漫游
        '
        Me.ToolStripStatusLabel成功漫游.Name = "ToolStripStatusLabel成功漫游"
        Me.ToolStripStatusLabel成功漫游.Size = New System.Drawing.Size(77, 17)
        Me.ToolStripStatusLabel成功漫游.Text = "成功漫游:0条"
        '
        'ToolStripStatusLabel正在漫游
        '
        Me.ToolStripStatusLabel正在漫游.Name = "ToolStripStatusLabel正在漫游"
        Me.ToolStripStatusLabel正在漫游.Size = New System.Drawing.Size(67, 17)
        Me.ToolStripStatusLabel正在漫游.Text = "正在漫游："
        '
        'ToolStripStatusLabel自动暂
        '
        Me.ToolStripStatusLabel自动暂.Name = "ToolStripStatusLabel自动暂"
        Me.ToolStripStatusLabel自动暂.Size = New System.Drawing.Size(0, 17)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "txt"
        Me.OpenFileDialog1.Filter = "txt文本|*.txt"
        Me.OpenFileDialog1.Multiselect = True
        '
        'Timer漫游倒时计
        '
        Me.Timer漫游倒时计.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 573)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GB漫游区)
        Me.Controls.Add(Me.GB功能区)
        Me.Controls.Add(Me.CheckBox2过虑)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "剑儿万能漫游器2011版 v1.0 　QQ:12345678"
        Me.GB功能区.ResumeLayout(False)
        Me.GB功能区.PerformLayout()
        Me.GB未漫游地址.ResumeLayout(False)
        Me.GB未漫游地址.PerformLayout()
        Me.GB漫游区.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GB功能区 As System.Windows.Forms.GroupBox
    Friend WithEvents GB漫游区 As System.Windows.Forms.GroupBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents CB博客地址 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BT添加网站 As System.Windows.Forms.Button
    Friend WithEvents BT确定漫游网站 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TB漫游时间 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1关机 As System.Windows.Forms.CheckBox
    Friend WithEvents BT开始漫游 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2过虑 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1自动寻址 As System.Windows.Forms.CheckBox
    Friend WithEvents GB未漫游地址 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox漫游网址 As System.Windows.Forms.ListBox
    Friend WithEvents Tool浏览器状态 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label漫游倒时 As System.Windows.Forms.Label
    Friend WithEvents Label漫游数 As System.Windows.Forms.Label
    Friend WithEvents Button导入网址 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripStatusLabel导入 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel成功漫游 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel正在漫游 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents 漫游倒时计 As System.Windows.Forms.Label
    Friend WithEvents Timer漫游倒时计 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel自动暂 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label4抓取倒时计 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents 版本 As System.Windows.Forms.Label

End Class
