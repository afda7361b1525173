'窗体、模块和 AutoCAD 替身共用状态：测试一个一个跑
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class 窗体测试
    Implements IDisposable
    ''' <summary>
    ''' A new GUID per test instance keeps each test's saved settings apart from every other test
    ''' and from earlier runs.
    ''' </summary>
    Private ReadOnly 标题 As String = "测试" & Guid.NewGuid.ToString

    Friend Shared Sub 输入(ParamArray 行() As String)
        ' Each line answers one stub prompt in order; an empty line acts as Esc.
        Console.SetIn(New IO.StringReader(String.Join(vbLf, 行) & vbLf))
    End Sub

    Friend Shared Function 料表(行数 As Integer) As String()
        ' Returns the last 行数 lines of the shared CSV, in file order.
        Return IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "料表.csv")).Reverse.Take(行数).Reverse.ToArray
    End Function

    '每个测试的窗体关闭时把设置存在自己的标题下，测试完删掉
    Sub Dispose() Implements IDisposable.Dispose
        ' Deletes only when settings were saved under this title; a test whose form never closed
        ' has none.
        If GetAllSettings(标题, "设置") IsNot Nothing Then DeleteSetting(标题)
    End Sub

    Private Function 新窗体() As 我的程序
        Dim 窗体 As New 我的程序 With {.Text = 标题}
        窗体.Show()
        Return 窗体
    End Function

    <Fact>
    Sub 启动_窗体和资源()
        Using 窗体 = 新窗体()
            Assert.True(窗体.Visible)
            Assert.Equal(27, 窗体.Controls.Count)
            Assert.NotNull(CType(窗体.Controls("PictureBox1"), PictureBox).Image)
            Assert.NotNull(窗体.Icon)
        End Using
    End Sub

    <Fact>
    Sub 设置_关闭时保存_下次取出()
        ' This form is not in Using because Close is what saves the settings, and 再开 reads them
        ' back under the same title.
        Dim 窗体 = 新窗体()
        窗体.Controls("TextBox1").Text = "底板拉勾"
        窗体.Controls("ComboBox2").Text = "矩形"
        窗体.Controls("TextBox_d5").Text = "250"
        CType(窗体.Controls("CheckBox3"), CheckBox).Checked = True
        窗体.Close()

        Using 再开 = 新窗体()
            Assert.Equal("底板拉勾", 再开.Controls("TextBox1").Text)
            Assert.Equal("矩形", 再开.Controls("ComboBox2").Text)
            Assert.Equal("250", 再开.Controls("TextBox_d5").Text)
            Assert.True(CType(再开.Controls("CheckBox3"), CheckBox).Checked)
            Assert.False(CType(再开.Controls("CheckBox1"), CheckBox).Checked)
        End Using
    End Sub

    <Fact>
    Sub 设置_没有保存过_保留默认值()
        Using 窗体 = 新窗体()
            Assert.Equal("顶板拉勾", 窗体.Controls("TextBox1").Text)
            Assert.Equal("梅花形", 窗体.Controls("ComboBox2").Text)
            Assert.Equal("0.5", 窗体.Controls("ComboBox5").Text)
        End Using
    End Sub

    '两块板：0,0-6000,3000 与 0,0-3120,3000，配筋 C6@600*600
    <Theory>
    <InlineData("矩形", "1/2间距", "0.5", 75)>
    <InlineData("梅花形", "1/2间距", "0.5", 127)>
    <InlineData("矩形", "1/2间距", "0.1", 80)>
    <InlineData("矩形", "同间距", "0.5", 52)>
    <InlineData("矩形", "100", "0.5", 102)>
    Sub 开始拾取_两块板相加(布筋方式 As String, 起点 As String, 取整 As String, 根数 As Integer)
        Using 窗体 = 新窗体()
            窗体.Controls("ComboBox2").Text = 布筋方式
            窗体.Controls("ComboBox3").Text = 起点
            窗体.Controls("ComboBox4").Text = 起点
            窗体.Controls("ComboBox5").Text = 取整
            CType(窗体.Controls("CheckBox1"), CheckBox).Checked = True
            输入("0,0", "6000,3000", "0,0", "3120,3000", "")
            CType(窗体.Controls("Button1"), Button).PerformClick()
            ' Both slabs fold into a single row; only the count and note columns change across the
            ' cases.
            Assert.Equal({"顶板拉勾,74220,160,C6," & 根数 & "," & 布筋方式 & "@600x600,"}, 料表(1))
            ' Picking ends with the form back at normal size.
            Assert.Equal(FormWindowState.Normal, 窗体.WindowState)
        End Using
    End Sub

    <Fact>
    Sub 开始拾取_画对角线_每个勾选项一行()
        Using 窗体 = 新窗体()
            CType(窗体.Controls("CheckBox2"), CheckBox).Checked = True
            CType(窗体.Controls("CheckBox3"), CheckBox).Checked = True
            Dim 输出 As New IO.StringWriter
            ' The stub prints a line whenever an entity's color is set, so capturing stdout shows
            ' what was drawn.
            Console.SetOut(输出)
            输入("0,0", "6000,3000", "")
            CType(窗体.Controls("Button1"), Button).PerformClick()
            ' The corner-to-corner line is color 2 on 拉勾马凳, the default layer name in Acad.
            Assert.Contains("AcDbLine 图层=拉勾马凳 颜色=2 0,0 6000,3000", 输出.ToString)
            Assert.Equal({"顶板拉勾,75018,150;150;200;200,C6,86,梅花形@600x600,",
                          "顶板拉勾,75204,150;200;150;150;200,C6,86,梅花形@600x600,"}, 料表(2))
        End Using
    End Sub
End Class
