''' <summary>
''' Exercises CAD.Acad against the AutoCAD stub. The constructor connects before each test, pick
''' methods are fed typed points through 窗体测试.输入, and CSV rows are read back from the end of 料表.csv.
''' All tests share one drawing and one CSV file, so results depend on coordinates and write order.
''' </summary>
Public Class 模块测试
    Sub New()
        CAD.Acad.连接CAD()
    End Sub

    <Fact>
    Sub 钢筋数组_拆分()
        Assert.Equal({"", "C", "6", "600", "600"}, CAD.Acad.钢筋数组("C6@600*600"))
        Assert.Equal({"2", "C", "25", "", ""}, CAD.Acad.钢筋数组("2C25"))
        Assert.Equal({"", "C", "8", "100", "200"}, CAD.Acad.钢筋数组("C8@100/200"))
        Assert.Equal({"", "C", "8", "200", "200"}, CAD.Acad.钢筋数组("C8@200"))
        Assert.Equal({"", "", "", "", ""}, CAD.Acad.钢筋数组(""))
    End Sub

    <Fact>
    Sub 锚固长度_抗震与粗筋()
        Assert.Equal(925, CAD.Acad.锚固长度("2C25", "3", "C30"))
        Assert.Equal(1148, CAD.Acad.锚固长度("C28", "1", "C35"))
        Assert.Equal(240, CAD.Acad.锚固长度("A8", "4", "C30"))
    End Sub

    <Fact>
    Sub 写入料表_两种格式()
        CAD.Acad.arrL.Add(New String() {"KL1", "10101", "300;6000;500", "C20", "4*2", "面筋", ""})
        CAD.Acad.写入料表()
        CAD.Acad.arrL.Add(New String() {"试试看", "10101", "C20", "2*4", "备注", "说明", "300", "600", "250"})
        CAD.Acad.写入料表A()
        Assert.Equal({"KL1,10101,300;6000;500,C20,4*2,面筋,", "试试看,10101,300;600;250,C20,2*4,备注,说明"}, 窗体测试.料表(2))
        Assert.Empty(CAD.Acad.arrL)
    End Sub

    <Fact>
    Sub 量取_连续与逐一()
        窗体测试.输入("0,0", "3000,0", "3000,4000", "")
        Assert.Equal({3000, 4000}, CAD.Acad.连续量取("", False))
        窗体测试.输入("0,0", "3000,4000", "10,10", "10,20.6", "")
        ' The second pair measures 10.6, which rounds to 11.
        Assert.Equal({5000, 11}, CAD.Acad.逐一量取("", True))
    End Sub

    '这些文字放在别的测试画不到的地方
    <Fact>
    Sub 栏选文字_只取栏线穿过的()
        窗体测试.输入("100000,100000", "100000,101000", "99900,100100", "100500,100100", "")
        CAD.Acad.标注文字("甲", 300, 0)
        CAD.Acad.标注文字("乙", 300, 0)
        ' The fence at y = 100100 crosses 甲, whose estimated box spans y 100000 to 100300, but
        ' passes below 乙 at y 101000.
        Assert.Equal({"甲"}, CAD.Acad.栏选文字(1))
    End Sub

    <Fact>
    Sub 拾取文字_文字与空处()
        窗体测试.输入("200000,200000", "200100,200100", "300000,300000")
        CAD.Acad.标注文字("KL1", 300, 0)
        Assert.Equal("KL1", CAD.Acad.拾取文字("选择文字", 1))
        ' The third point hits nothing, so the stub throws and an empty string comes back.
        Assert.Equal("", CAD.Acad.拾取文字("选择文字", 1))
    End Sub
End Class
