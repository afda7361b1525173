' Form logic that works a CAD drawing through the shared CAD.Acad helper and builds rows for a
' material schedule. On load it fills the controls from the settings slots 设置(0) to 设置(18), and on
' closing it writes the same slots back before 保存设置 stores them, so the two slot lists must stay
' in step. Button1 connects to CAD, lets the user pick rectangles, counts bars from the chosen
' spacings, adds one arrL row per ticked checkbox and calls 写入料表. Another handler runs the helper
' calls one after another.
Imports System.Math

Public Class 我的程序
#Region "   测试    "
    Private Sub 操作CAD_Click(sender As Object, e As EventArgs)
        '↓连接CAD
        '==选择计算构件========================================================
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False Then
            MsgBox("请选择要计算的构件！  ", , "选项提示")
            Exit Sub
        End If
        '==============================================================
        If CAD.Acad.连接CAD = False Then Exit Sub
        ' The form is minimised while the user picks in CAD and is set back to Normal once the
        ' calls finish.
        Me.WindowState = FormWindowState.Minimized

        Dim 文字 As String
        Dim 文数组() As String

        文字 = CAD.Acad.拾取文字("", 0)
        文数组 = CAD.Acad.栏选文字(0)
        Dim 夹点() As Integer = CAD.Acad.逐一量取("", True)
        Dim 线段() As Integer = CAD.Acad.连续量取("", True)
        Dim x() As Double = CAD.Acad.获取坐标("选取坐标点")

        CAD.Acad.标注文字("文字", 300, 0)
        CAD.Acad.画直线(New Double() {100, 100, 0}, New Double() {10000, 10000, 0}, 2)
        CAD.Acad.画多段线(New Double() {0, 0, 1000, 1000, 2000, 0}, 30, 1)

        CAD.Acad.创建图层("", 1)
        CAD.Acad.窗体小化()

        Me.WindowState = FormWindowState.Normal
        '---------------------------------------------------------
        Dim 钢筋() As String = CAD.Acad.钢筋数组("")
        MessageBox.Show("根数 " & 钢筋(0) & " 级别 " & 钢筋(1) & " 直径 " & 钢筋(2) & " 间距1 " & 钢筋(3) & " 间距2 " & 钢筋(4))
        Dim i As Integer = CAD.Acad.锚固长度("2C25", "3", "C30")

        ' Writes slot 0, saves it under the form caption, then reads it back, so TextBox1 ends up
        ' showing what 取出设置 returned.
        CAD.Acad.设置(0) = TextBox1.Text
        CAD.Acad.保存设置(Text)
        CAD.Acad.取出设置(Text)
        TextBox1.Text = CAD.Acad.设置(0)


        '写入料表函数
        CAD.Acad.arrL.Add(New String() {"KL1", "10101", "300;6000;500", "C20", "4*2", "面筋", ""})
        CAD.Acad.arrL.Add(New String() {"", "4202", "200;600", "C10", "20", "@100/200", ""})

        CAD.Acad.写入料表()

        '写入料表函数A

        CAD.Acad.arrL.Add(New String() {"试试看", "10101", "C20", "2*4", "备注", "说明", "300", "600", "250"})
        CAD.Acad.写入料表A()
    End Sub
#End Region

#Region "   设置   "
    Private Sub 我的程序_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim 钢筋() As String = CAD.Acad.钢筋数组("")

        CAD.Acad.取出设置(Text)

        ' An empty slot 0 is taken as no saved settings, so the controls keep their designer
        ' values.
        If (CAD.Acad.设置(0) = "") Then Exit Sub

        TextBox1.Text = CAD.Acad.设置(0)
        ComboBox1.Text = CAD.Acad.设置(1)
        ComboBox2.Text = CAD.Acad.设置(2)
        ComboBox3.Text = CAD.Acad.设置(3)
        ComboBox4.Text = CAD.Acad.设置(4)
        ComboBox5.Text = CAD.Acad.设置(5)
        TextBox_lgcd.Text = CAD.Acad.设置(6)
        TextBox_m1.Text = CAD.Acad.设置(7)
        TextBox_m2.Text = CAD.Acad.设置(8)
        TextBox_m3.Text = CAD.Acad.设置(9)
        TextBox_m4.Text = CAD.Acad.设置(10)
        TextBox_d1.Text = CAD.Acad.设置(11)
        TextBox_d2.Text = CAD.Acad.设置(12)
        TextBox_d3.Text = CAD.Acad.设置(13)
        TextBox_d4.Text = CAD.Acad.设置(14)
        TextBox_d5.Text = CAD.Acad.设置(15)
        ' Slots 16 to 18 carry the checkbox states that the closing handler stores from Checked.
        CheckBox1.Checked = CAD.Acad.设置(16)
        CheckBox2.Checked = CAD.Acad.设置(17)
        CheckBox3.Checked = CAD.Acad.设置(18)

    End Sub

    Private Sub 我的程序_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CAD.Acad.设置(0) = TextBox1.Text
        CAD.Acad.设置(1) = ComboBox1.Text
        CAD.Acad.设置(2) = ComboBox2.Text
        CAD.Acad.设置(3) = ComboBox3.Text
        CAD.Acad.设置(4) = ComboBox4.Text
        CAD.Acad.设置(5) = ComboBox5.Text
        CAD.Acad.设置(6) = TextBox_lgcd.Text
        CAD.Acad.设置(7) = TextBox_m1.Text
        CAD.Acad.设置(8) = TextBox_m2.Text
        CAD.Acad.设置(9) = TextBox_m3.Text
        CAD.Acad.设置(10) = TextBox_m4.Text
        CAD.Acad.设置(11) = TextBox_d1.Text
        CAD.Acad.设置(12) = TextBox_d2.Text
        CAD.Acad.设置(13) = TextBox_d3.Text
        CAD.Acad.设置(14) = TextBox_d4.Text
        CAD.Acad.设置(15) = TextBox_d5.Text
        CAD.Acad.设置(16) = CheckBox1.Checked
        CAD.Acad.设置(17) = CheckBox2.Checked
        CAD.Acad.设置(18) = CheckBox3.Checked
        ' Keyed by the form caption Text, the same key 取出设置 uses on load.
        CAD.Acad.保存设置(Text)
    End Sub


#End Region

#Region "   计算   "
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '↓连接CAD   
        If CAD.Acad.连接CAD = False Then Exit Sub
        Me.WindowState = FormWindowState.Minimized
        CAD.Acad.创建图层("", 2)


        Dim 面积 As Integer = 0
        Dim 根数 As Integer = 0
        Dim jj As Integer = 0
        Dim 钢筋() As String = CAD.Acad.钢筋数组(ComboBox1.Text)
        ' jd1 and jd2 start as the two spacings of the chosen bar, 钢筋(3) and 钢筋(4).
        Dim jd1 As Integer = 钢筋(3)
        Dim jd2 As Integer = 钢筋(4)
        ' A number is doubled for both ends, and "同间距" doubles the spacing itself. Any other text
        ' keeps one spacing, so an entry of 50 gives jd1 = 100.
        If IsNumeric(ComboBox3.Text) = True Then
            jd1 = ComboBox3.Text * 2
        ElseIf ComboBox3.Text = "同间距" Then
            jd1 = jd1 * 2
        End If
        If IsNumeric(ComboBox4.Text) = True Then
            jd2 = ComboBox4.Text * 2
        ElseIf ComboBox4.Text = "同间距" Then
            jd2 = jd2 * 2
        End If
        ' jz is added before Round. For example, 长 6000, jd1 100 and spacing 200 give 29.5 + 1 =
        ' 30.5, and with ComboBox5 at 0.5 jz is 0.01, so the result is 31. Round(30.5) alone gives
        ' 30, because Math.Round rounds halves to even.
        Dim jz As Single = 0.51 - ComboBox5.Text

        Try
            ' At most 1000 rectangles are read. A Nothing first point ends the loop, and any
            ' exception drops out through the empty Catch with the total so far kept.
            For i As Integer = 1 To 1000
                Dim pt1() As Double = CAD.Acad.获取坐标("选取左下角")
                If pt1 Is Nothing Then
                    Exit For
                End If
                Dim pt2() As Double = CAD.Acad.获取坐标("选取右上角")
                CAD.Acad.画直线(pt1, pt2, 2)
                Dim 长 As Integer = Abs(pt2(0) - pt1(0))
                Dim 宽 As Integer = Abs(pt2(1) - pt1(1))
                根数 = Round((长 - jd1) / 钢筋(3) + 1 + jz)
                jj = Round((宽 - jd2) / 钢筋(4) + 1 + jz)

                ' 矩形 counts a plain grid, and any other layout adds (根数-1)(jj-1), so a 31 by 11
                ' grid gives 341 + 300 = 641.
                If ComboBox2.Text = "矩形" Then
                    面积 = 面积 + 根数 * jj
                Else
                    面积 = 面积 + (根数 * jj + (根数 - 1) * (jj - 1))
                End If

            Next
        Catch

        End Try
        '==============================================================


        If CheckBox1.Checked = True Then
            ' All three rows reuse the same total 面积 and differ only in code and size string.
            CAD.Acad.arrL.Add(New String() {TextBox1.Text, "74220", TextBox_lgcd.Text, 钢筋(1) & 钢筋(2), 面积 & "", ComboBox2.Text & "@" & 钢筋(3) & "x" & 钢筋(4), ""})
        End If


        '==============================================================
        If CheckBox2.Checked = True Then
            Dim m As String = TextBox_m1.Text & ";" & TextBox_m2.Text & ";" & TextBox_m3.Text & ";" & TextBox_m4.Text
            CAD.Acad.arrL.Add(New String() {TextBox1.Text, "75018", m, 钢筋(1) & 钢筋(2), 面积 & "", ComboBox2.Text & "@" & 钢筋(3) & "x" & 钢筋(4), ""})
        End If

        '==============================================================
        If CheckBox3.Checked = True Then
            Dim m2 As String = TextBox_d1.Text & ";" & TextBox_d2.Text & ";" & TextBox_d3.Text & ";" & TextBox_d4.Text & ";" & TextBox_d5.Text
            CAD.Acad.arrL.Add(New String() {TextBox1.Text, "75204", m2, 钢筋(1) & 钢筋(2), 面积 & "", ComboBox2.Text & "@" & 钢筋(3) & "x" & 钢筋(4), ""})
        End If
        CAD.Acad.写入料表()
        CAD.Acad.窗体小化()
        Me.WindowState = FormWindowState.Normal
    End Sub

#End Region


End Class
