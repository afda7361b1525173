'AutoCAD 的替身 (stand-in)：AutoCAD 不能在这里运行，这个小库只有 CAD.Acad 调用的成员。
'一个进程一张图，所有实例共用，如同一个运行中的 AutoCAD。
'每次拾取先把提示写到标准输出，再从标准输入读一行 "x,y"；空行或输入结束就是 Esc，抛出错误。
'每个加进图里的实体在设颜色时打印一行：类型、图层、颜色、点或文字。
Imports System.Runtime.InteropServices

<ComVisible(True), ProgId("AutoCAD.Application")>
Public Class AcadApplication
    Public Property Visible As Boolean
    Public Property WindowState As Integer = 1
    Public ReadOnly Property ActiveDocument As AcadDocument = AcadDocument.图纸
End Class

Public Class AcadDocument
    Friend Shared ReadOnly 图纸 As New AcadDocument
    Public ReadOnly Property ModelSpace As New AcadModelSpace
    Public ReadOnly Property Utility As New AcadUtility
    Public ReadOnly Property Layers As New AcadLayers
    Public ReadOnly Property SelectionSets As New AcadSelectionSets
    Public Property ActiveLayer As AcadLayer = Layers.Add("0")
End Class

Public Class AcadLayer
    Friend Name As String
    Public Property Color As Integer = 7
End Class

Public Class AcadLayers
    Private ReadOnly 图层 As New Dictionary(Of String, AcadLayer)

    Public Function Add(名称 As String) As AcadLayer
        If Not 图层.ContainsKey(名称) Then 图层(名称) = New AcadLayer With {.Name = 名称}
        Return 图层(名称)
    End Function
End Class

Public Class AcadEntity
    Friend 类型 As String
    Friend 点 As New List(Of Double) 'x,y 成对
    Private 颜色 As Integer = 256
    Friend 图层 As String = AcadDocument.图纸.ActiveLayer.Name
    Friend 字高 As Double
    Public Property ObjectName As String
    Public Property ConstantWidth As Double
    Public Property TextString As String

    Public Property Color As Integer
        Get
            Return 颜色
        End Get
        Set(值 As Integer)
            颜色 = 值
            Dim 坐标 = Enumerable.Range(0, 点.Count \ 2).Select(Function(i) 点(2 * i) & "," & 点(2 * i + 1))
            Console.WriteLine(ObjectName & " 图层=" & 图层 & " 颜色=" & 值 & " " & String.Join(" ", 坐标) & If(TextString Is Nothing, "", " """ & TextString & """"))
        End Set
    End Property

    '外框 {x小, y小, x大, y大}；文字按每字一个字高宽估算
    Friend Function 外框() As Double()
        Dim xs = Enumerable.Range(0, 点.Count \ 2).Select(Function(i) 点(2 * i)).ToList
        Dim ys = Enumerable.Range(0, 点.Count \ 2).Select(Function(i) 点(2 * i + 1)).ToList
        If TextString IsNot Nothing Then xs.Add(xs(0) + Len(TextString) * 字高) : ys.Add(ys(0) + 字高)
        Return {xs.Min, ys.Min, xs.Max, ys.Max}
    End Function

    '线段 (x1,y1)-(x2,y2) 是否穿过外框 (Liang-Barsky 裁剪)；两点相同就是点在框内
    Friend Function 穿过(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
        Dim 框() As Double = 外框()
        Dim t0 As Double = 0, t1 As Double = 1
        Dim p() As Double = {x1 - x2, x2 - x1, y1 - y2, y2 - y1}
        Dim q() As Double = {x1 - 框(0), 框(2) - x1, y1 - 框(1), 框(3) - y1}
        For i As Integer = 0 To 3
            If p(i) = 0 Then
                If q(i) < 0 Then Return False
            ElseIf p(i) < 0 Then
                t0 = Math.Max(t0, q(i) / p(i))
            Else
                t1 = Math.Min(t1, q(i) / p(i))
            End If
        Next
        Return t0 <= t1
    End Function
End Class

Public Class AcadModelSpace
    Friend ReadOnly 实体 As New List(Of AcadEntity)

    Private Function 加(名称 As String, 类型 As String, 点 As IEnumerable(Of Double)) As AcadEntity
        Dim 新 As New AcadEntity With {.ObjectName = 名称, .类型 = 类型}
        新.点.AddRange(点)
        实体.Add(新)
        Return 新
    End Function

    Public Function AddLine(起点 As Double(), 终点 As Double()) As AcadEntity
        Return 加("AcDbLine", "LINE", {起点(0), 起点(1), 终点(0), 终点(1)})
    End Function

    Public Function AddLightWeightPolyline(坐标 As Double()) As AcadEntity
        Return 加("AcDbPolyline", "LWPOLYLINE", 坐标)
    End Function

    Public Function AddText(文字 As String, 插入点 As Double(), 字高 As Double) As AcadEntity
        Dim 新 As AcadEntity = 加("AcDbText", "TEXT", {插入点(0), 插入点(1)})
        新.TextString = 文字
        新.字高 = 字高
        Return 新
    End Function
End Class

Public Class AcadUtility
    Public Function GetPoint(Optional 基点 As Object = Nothing, Optional 提示 As String = "") As Object
        Console.WriteLine(提示)
        Dim 行 As String = Console.ReadLine()
        If String.IsNullOrWhiteSpace(行) Then Throw New COMException("用户按了 Esc")
        Dim 值() As String = 行.Split(","c)
        Return New Double() {Val(值(0)), Val(值(1)), 0}
    End Function

    '点下的实体，后加的在上面
    Public Sub GetEntity(ByRef 对象 As Object, ByRef 拾取点 As Object, Optional 提示 As String = "")
        Dim 点() As Double = GetPoint(, 提示)
        拾取点 = 点
        对象 = AcadDocument.图纸.ModelSpace.实体.LastOrDefault(Function(e) e.穿过(点(0), 点(1), 点(0), 点(1)))
        If 对象 Is Nothing Then Throw New COMException("未选中对象")
    End Sub
End Class

Public Class AcadSelectionSets
    ''' <summary>
    ''' The name is ignored and nothing is kept, so a repeated name is accepted here, while
    ''' AutoCAD's SelectionSets.Add fails when a set of that name already exists.
    ''' </summary>
    Public Function Add(名称 As String) As AcadSelectionSet
        Return New AcadSelectionSet
    End Function
End Class

Public Class AcadSelectionSet
    Private ReadOnly 选中 As New List(Of AcadEntity)

    Public ReadOnly Property Count As Integer
        Get
            Return 选中.Count
        End Get
    End Property

    Public Function Item(序号 As Integer) As AcadEntity
        Return 选中(序号)
    End Function

    '只做栏选：点是 x,y,z 三个一组，过滤数据是逗号分开的 DXF 类型
    Public Sub SelectByPolygon(模式 As Integer, 点 As Double(), 过滤类型 As Short(), 过滤数据 As Object())
        Dim 类型() As String = 过滤数据(0).ToString.Split(","c)
        For Each e In AcadDocument.图纸.ModelSpace.实体.Where(Function(x) 类型.Contains(x.类型))
            For i As Integer = 3 To 点.Length - 3 Step 3
                If e.穿过(点(i - 3), 点(i - 2), 点(i), 点(i + 1)) Then 选中.Add(e) : Exit For
            Next
        Next
    End Sub

    ''' <summary>
    ''' This only empties the set; in AutoCAD, Delete also removes the set from the drawing's
    ''' SelectionSets.
    ''' </summary>
    Public Sub Delete()
        选中.Clear()
    End Sub
End Class
