<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 我的程序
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(我的程序))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox_lgcd = New System.Windows.Forms.TextBox()
        Me.TextBox_m1 = New System.Windows.Forms.TextBox()
        Me.TextBox_m2 = New System.Windows.Forms.TextBox()
        Me.TextBox_m3 = New System.Windows.Forms.TextBox()
        Me.TextBox_m4 = New System.Windows.Forms.TextBox()
        Me.TextBox_d1 = New System.Windows.Forms.TextBox()
        Me.TextBox_d4 = New System.Windows.Forms.TextBox()
        Me.TextBox_d5 = New System.Windows.Forms.TextBox()
        Me.TextBox_d2 = New System.Windows.Forms.TextBox()
        Me.TextBox_d3 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "构件名称"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("GJFH", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"C6@400*400", "C6@450*450", "C6@600*600", "C6@1000*1000", "C6@1500*1500"})
        Me.ComboBox1.Location = New System.Drawing.Point(79, 53)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(104, 23)
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.Text = "C6@600*600"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(139, 199)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 30)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "开始拾取"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "配筋间距"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "布筋方式"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "左右起点"
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"矩形", "梅花形"})
        Me.ComboBox2.Location = New System.Drawing.Point(79, 82)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(104, 22)
        Me.ComboBox2.TabIndex = 2
        Me.ComboBox2.Text = "梅花形"
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"1/2间距", "同间距", "100", "150", "200", "300", "500", "1000", "1500"})
        Me.ComboBox3.Location = New System.Drawing.Point(79, 110)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(104, 22)
        Me.ComboBox3.TabIndex = 3
        Me.ComboBox3.Text = "1/2间距"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(79, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(104, 23)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "顶板拉勾"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"0.1", "0.35", "0.5"})
        Me.ComboBox5.Location = New System.Drawing.Point(79, 166)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(104, 22)
        Me.ComboBox5.TabIndex = 5
        Me.ComboBox5.Text = "0.5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "向上取整"
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"1/2间距", "同间距", "100", "150", "200", "300", "500", "1000", "1500"})
        Me.ComboBox4.Location = New System.Drawing.Point(79, 138)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(104, 22)
        Me.ComboBox4.TabIndex = 4
        Me.ComboBox4.Text = "1/2间距"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 143)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "上下起点"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(198, 27)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 160)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'TextBox_lgcd
        '
        Me.TextBox_lgcd.BackColor = System.Drawing.Color.White
        Me.TextBox_lgcd.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_lgcd.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_lgcd.Location = New System.Drawing.Point(264, 51)
        Me.TextBox_lgcd.Name = "TextBox_lgcd"
        Me.TextBox_lgcd.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_lgcd.TabIndex = 6
        Me.TextBox_lgcd.Text = "160"
        Me.TextBox_lgcd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_m1
        '
        Me.TextBox_m1.BackColor = System.Drawing.Color.White
        Me.TextBox_m1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_m1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_m1.Location = New System.Drawing.Point(227, 102)
        Me.TextBox_m1.Name = "TextBox_m1"
        Me.TextBox_m1.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_m1.TabIndex = 7
        Me.TextBox_m1.Text = "150"
        Me.TextBox_m1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_m2
        '
        Me.TextBox_m2.BackColor = System.Drawing.Color.White
        Me.TextBox_m2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_m2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_m2.Location = New System.Drawing.Point(263, 73)
        Me.TextBox_m2.Name = "TextBox_m2"
        Me.TextBox_m2.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_m2.TabIndex = 8
        Me.TextBox_m2.Text = "150"
        Me.TextBox_m2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox_m3
        '
        Me.TextBox_m3.BackColor = System.Drawing.Color.White
        Me.TextBox_m3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_m3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_m3.Location = New System.Drawing.Point(294, 92)
        Me.TextBox_m3.Name = "TextBox_m3"
        Me.TextBox_m3.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_m3.TabIndex = 9
        Me.TextBox_m3.Text = "200"
        '
        'TextBox_m4
        '
        Me.TextBox_m4.BackColor = System.Drawing.Color.White
        Me.TextBox_m4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_m4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_m4.Location = New System.Drawing.Point(306, 108)
        Me.TextBox_m4.Name = "TextBox_m4"
        Me.TextBox_m4.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_m4.TabIndex = 10
        Me.TextBox_m4.Text = "200"
        '
        'TextBox_d1
        '
        Me.TextBox_d1.BackColor = System.Drawing.Color.White
        Me.TextBox_d1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_d1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_d1.Location = New System.Drawing.Point(213, 152)
        Me.TextBox_d1.Name = "TextBox_d1"
        Me.TextBox_d1.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_d1.TabIndex = 11
        Me.TextBox_d1.Text = "150"
        Me.TextBox_d1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_d4
        '
        Me.TextBox_d4.BackColor = System.Drawing.Color.White
        Me.TextBox_d4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_d4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_d4.Location = New System.Drawing.Point(275, 152)
        Me.TextBox_d4.Name = "TextBox_d4"
        Me.TextBox_d4.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_d4.TabIndex = 14
        Me.TextBox_d4.Text = "150"
        Me.TextBox_d4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_d5
        '
        Me.TextBox_d5.BackColor = System.Drawing.Color.White
        Me.TextBox_d5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_d5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_d5.Location = New System.Drawing.Point(319, 166)
        Me.TextBox_d5.Name = "TextBox_d5"
        Me.TextBox_d5.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_d5.TabIndex = 15
        Me.TextBox_d5.Text = "200"
        '
        'TextBox_d2
        '
        Me.TextBox_d2.BackColor = System.Drawing.Color.White
        Me.TextBox_d2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_d2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_d2.Location = New System.Drawing.Point(257, 166)
        Me.TextBox_d2.Name = "TextBox_d2"
        Me.TextBox_d2.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_d2.TabIndex = 12
        Me.TextBox_d2.Text = "200"
        '
        'TextBox_d3
        '
        Me.TextBox_d3.BackColor = System.Drawing.Color.White
        Me.TextBox_d3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_d3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox_d3.Location = New System.Drawing.Point(264, 130)
        Me.TextBox_d3.Name = "TextBox_d3"
        Me.TextBox_d3.Size = New System.Drawing.Size(30, 16)
        Me.TextBox_d3.TabIndex = 13
        Me.TextBox_d3.Text = "150"
        Me.TextBox_d3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(207, 48)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(207, 92)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 17
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(207, 136)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox3.TabIndex = 18
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        '我的程序
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 243)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.TextBox_d3)
        Me.Controls.Add(Me.TextBox_d2)
        Me.Controls.Add(Me.TextBox_d5)
        Me.Controls.Add(Me.TextBox_d4)
        Me.Controls.Add(Me.TextBox_d1)
        Me.Controls.Add(Me.TextBox_m4)
        Me.Controls.Add(Me.TextBox_m3)
        Me.Controls.Add(Me.TextBox_m2)
        Me.Controls.Add(Me.TextBox_m1)
        Me.Controls.Add(Me.TextBox_lgcd)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ComboBox4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboBox5)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ComboBox3)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "我的程序"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "拉勾马凳计算"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox_lgcd As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_m1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_m2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_m3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_m4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_d1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_d4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_d5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_d2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_d3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox

End Class
