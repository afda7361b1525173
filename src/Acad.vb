Namespace CAD
    Public Module Acad

#Region "   设置   "
        ''' <summary>
        ''' Nineteen slots, indices 0 to 18; 保存设置 and 取出设置 both walk the same range and use the
        ''' index as the setting key.
        ''' </summary>
        Public 设置(18) As String

        Public Sub 保存设置(名称 As String)
            For i As Integer = 0 To 18
                ' Stored per user by VB's SaveSetting under application 名称 and section 设置. A key
                ' that was never saved reads back as "".
                SaveSetting(名称, "设置", i, 设置(i))
            Next
        End Sub

        Public Sub 取出设置(名称 As String)
            For i As Integer = 0 To 18
                设置(i) = GetSetting(名称, "设置", i, "")
            Next
        End Sub
#End Region

#Region "   钢筋   "
        '"2C25" → {根数, 级别, 直径, 间距1, 间距2} = {"2", "C", "25", "", ""}；"C8@200" 两个间距都是 200
        Public Function 钢筋数组(钢筋 As String) As String()
            ' The pattern is anchored only at the start and every group is optional, so "" or text
            ' that fits no part gives five empty strings. The two spacings may be split by *, /, x
            ' or X.
            Dim m = Text.RegularExpressions.Regex.Match(钢筋, "^(\d*)([A-Za-z]?)(\d*)@?(\d*)[*/xX]?(\d*)")
            Dim 数组() As String = {m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value, m.Groups(4).Value, m.Groups(5).Value}
            If 数组(4) = "" Then 数组(4) = 数组(3)
            Return 数组
        End Function

        '受拉锚固长度 (GB 50010 8.3.1，22G101)：lab = α·fy/ft·d，再乘抗震系数，d > 25 的带肋钢筋再乘 1.1，每步取整为 d 的倍数
        Public Function 锚固长度(钢筋 As String, 抗震等级 As String, 混凝土 As String) As Integer
            Dim 筋() As String = 钢筋数组(钢筋)
            ' A to D map to 0–3. Any other letter gives −1 and the fy lookup fails, so 钢筋 must
            ' carry a grade letter and a diameter.
            Dim 级别 As Integer = "ABCD".IndexOf(筋(1).ToUpper)
            Dim d As Integer = 筋(2)
            Dim fy() As Double = {270, 300, 360, 435}
            Dim ft() As Double = {1.1, 1.27, 1.43, 1.57, 1.71, 1.8, 1.89, 1.96, 2.04}
            ' ft steps by 5 from C20, since Mid drops the leading C, and stops at C60. α is 0.16
            ' for grade A, else 0.14. For "2C25", "3", "C30": 0.14·360/1.43 = 35.2 → 35, then
            ' ×1.05 = 36.75 → 37, then ×25 = 925.
            Dim 倍数 As Integer = 取整(If(级别 = 0, 0.16, 0.14) * fy(级别) / ft(Math.Min((Val(Mid(混凝土, 2)) - 20) \ 5, 8)))
            Select Case 抗震等级
                Case "1", "2" : 倍数 = 取整(倍数 * 1.15)
                Case "3" : 倍数 = 取整(倍数 * 1.05)
            End Select
            ' For "C28", "1", "C35": 32 → 36.8 → 37, then ×1.1 = 40.7 → 41, giving 1148.
            If d > 25 And 级别 > 0 Then 倍数 = 取整(倍数 * 1.1)
            Return 倍数 * d
        End Function

        Private Function 取整(数 As Double) As Integer
            ' Halves round up (36.5 → 37), not to even, and the result is narrowed to Integer.
            Return Math.Round(数, MidpointRounding.AwayFromZero)
        End Function
#End Region

#Region "   料表   "
        Public arrL As New List(Of String())

        '每行 7 列：构件名称, 图形编号, 尺寸, 钢筋, 根数, 备注, 说明
        Public Sub 写入料表()
            ' The file sits beside the executable and is created if absent. Fields are joined with
            ' bare commas, so a field holding a comma shifts the later columns.
            IO.File.AppendAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "料表.csv"), arrL.Select(Function(行) String.Join(",", 行)), Text.Encoding.UTF8)
            arrL.Clear()
        End Sub

        'A 式的行：构件名称, 图形编号, 钢筋, 根数, 备注, 说明, 尺寸1, 尺寸2 …
        Public Sub 写入料表A()
            ' Columns from index 6 on are joined by ";" into the size column, so each row needs at
            ' least six columns; "300","600","250" becomes 300;600;250.
            arrL = arrL.Select(Function(行) New String() {行(0), 行(1), String.Join(";", 行.Skip(6)), 行(2), 行(3), 行(4), 行(5)}).ToList
            写入料表()
        End Sub
#End Region

#Region "   CAD   "
        Private Const 默认图层 As String = "拉勾马凳"
        ''' <summary>
        ''' Late-bound COM object set only by 连接CAD, which must succeed before any drawing or
        ''' picking call.
        ''' </summary>
        Private CAD应用 As Object

        Private ReadOnly Property 文档 As Object
            Get
                Return CAD应用.ActiveDocument
            End Get
        End Property

        Public Function 连接CAD() As Boolean
            Try
                ' A running AutoCAD is reused; a new one is started and shown only when none is
                ' found.
                CAD应用 = GetObject(, "AutoCAD.Application")
            Catch
                Try
                    CAD应用 = CreateObject("AutoCAD.Application")
                    CAD应用.Visible = True
                Catch
                    MsgBox("无法连接 AutoCAD！  ", , "连接提示")
                    Return False
                End Try
            End Try
            Return True
        End Function

        '按 Esc 取消时返回 Nothing
        Public Function 获取坐标(提示 As String) As Double()
            Try
                ' Esc, or any other error, becomes Nothing, which every caller here treats as the
                ' end of input.
                Return 文档.Utility.GetPoint(, 提示)
            Catch
                Return Nothing
            End Try
        End Function

        Public Sub 画直线(起点() As Double, 终点() As Double, 颜色 As Integer)
            文档.ModelSpace.AddLine(起点, 终点).Color = 颜色
        End Sub

        Public Sub 画多段线(坐标() As Double, 线宽 As Double, 颜色 As Integer)
            Dim 线 As Object = 文档.ModelSpace.AddLightWeightPolyline(坐标)
            线.ConstantWidth = 线宽
            线.Color = 颜色
        End Sub

        Public Sub 标注文字(文字 As String, 字高 As Double, 颜色 As Integer)
            Dim 点() As Double = 获取坐标("指定文字位置")
            If 点 Is Nothing Then Exit Sub
            文档.ModelSpace.AddText(文字, 点, 字高).Color = 颜色
        End Sub

        Public Sub 创建图层(图层名 As String, 颜色 As Integer)
            ' The layer is made current so entities added afterwards land on it.
            Dim 图层 As Object = 文档.Layers.Add(If(图层名 = "", 默认图层, 图层名))
            图层.Color = 颜色
            文档.ActiveLayer = 图层
        End Sub

        Public Sub 窗体小化()
            CAD应用.WindowState = 2 'acMin
        End Sub

        Public Function 拾取文字(提示 As String, 颜色 As Integer) As String
            ' A miss, a cancel or a non-text entity all give "". Only a picked text is recolored.
            Try
                Dim 实体 As Object = Nothing, 点 As Object = Nothing
                文档.Utility.GetEntity(实体, 点, 提示)
                If 实体.ObjectName = "AcDbText" Or 实体.ObjectName = "AcDbMText" Then
                    实体.Color = 颜色
                    Return 实体.TextString
                End If
            Catch
            End Try
            Return ""
        End Function

        Public Function 栏选文字(颜色 As Integer) As String()
            Dim 点 As New List(Of Double)
            Do
                Dim 坐标() As Double = 获取坐标("指定栏选点")
                If 坐标 Is Nothing Then Exit Do
                点.AddRange(坐标)
            Loop
            Dim 文字 As New List(Of String)
            Dim 选集 As Object = 文档.SelectionSets.Add("栏选" & Now.Ticks)
            选集.SelectByPolygon(4, 点.ToArray, New Short() {0}, New Object() {"TEXT,MTEXT"}) 'acSelectionSetFence
            For i As Integer = 0 To 选集.Count - 1
                Dim 实体 As Object = 选集.Item(i)
                实体.Color = 颜色
                文字.Add(实体.TextString)
            Next
            选集.Delete()
            Return 文字.ToArray
        End Function

        '每两点量一段，Esc 结束；长度取整到 mm
        Public Function 逐一量取(提示 As String, 标记 As Boolean) As Integer()
            ' Esc after the first point of a pair drops that point. Pairs (0,0)-(3000,4000) and
            ' (10,10)-(10,20.6) give {5000, 11}.
            Dim 长度 As New List(Of Integer)
            Do
                Dim 点1() As Double = 获取坐标(提示)
                If 点1 Is Nothing Then Exit Do
                Dim 点2() As Double = 获取坐标(提示)
                If 点2 Is Nothing Then Exit Do
                长度.Add(量取(点1, 点2, 标记))
            Loop
            Return 长度.ToArray
        End Function

        '连续取点，每段一个长度，Esc 结束
        Public Function 连续量取(提示 As String, 标记 As Boolean) As Integer()
            Dim 长度 As New List(Of Integer)
            ' Each end point starts the next segment, so n points give n − 1 lengths.
            Dim 点1() As Double = 获取坐标(提示)
            Do Until 点1 Is Nothing
                Dim 点2() As Double = 获取坐标(提示)
                If 点2 Is Nothing Then Exit Do
                长度.Add(量取(点1, 点2, 标记))
                点1 = 点2
            Loop
            Return 长度.ToArray
        End Function

        ''' <summary>
        ''' With 标记 set, the segment is drawn in red (color 1). The length is the plan distance,
        ''' with z ignored.
        ''' </summary>
        Private Function 量取(点1() As Double, 点2() As Double, 标记 As Boolean) As Integer
            If 标记 Then 画直线(点1, 点2, 1)
            Return 取整(Math.Sqrt((点2(0) - 点1(0)) ^ 2 + (点2(1) - 点1(1)) ^ 2))
        End Function
#End Region

    End Module
End Namespace
