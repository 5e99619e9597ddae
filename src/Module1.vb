''' <summary>
''' Declares program-wide shared state: scalar working variables, flags, a serial port reference,
''' and many parallel arrays. Arrays that share a name pattern, such as 交点X, 交点Y and 交点半径, appear
''' meant to be read at the same index. Arrays declared without bounds stay Nothing until some
''' caller ReDims them, so indexing one first throws, and each must be sized before use. zc and zcm
''' are fixed at four elements, indices 0 to 3. 有无导线参数 starts True, and spr holds no port until one
''' is assigned.
''' </summary>
Module Module1
    Public lujing As String
    Public path As String
    Public sFileName As String
    Public dlqk() As Object
    Public dlhk() As Object
    Public 起点里程() As Decimal
    Public 交点里程() As Decimal
    Public 交点X() As Decimal
    Public 交点Y() As Decimal
    Public LS1() As Decimal
    Public LS2() As Decimal
    Public 交点半径() As Decimal
    Public T1() As Decimal
    Public T2() As Decimal
    Public B1() As Decimal
    Public B2() As Decimal
    Public M1() As Decimal
    Public M2() As Decimal
    Public P1() As Decimal
    Public P2() As Decimal
    Public 曲线全长() As Decimal
    Public 圆曲线长() As Decimal
    Public 终点里程() As Decimal
    Public 转向角() As Decimal
    Public 转向信息() As Decimal
    Public 方位角() As Decimal
    Public ZH里程() As Decimal
    Public HY里程() As Decimal
    Public YH里程() As Decimal
    Public HZ里程() As Decimal
    Public 交点距离() As Decimal
    Public sjdk() As Decimal
    Public sjdh() As Decimal
    Public sjdr() As Decimal
    Public sjdt() As Decimal
    Public jdi1() As Decimal
    Public jdi2() As Decimal
    Public sqd() As Decimal
    Public xyk() As Object
    Public xyx() As Object
    Public xyy() As Object
    Public xyfwj() As Object
    Public xyr1() As Object
    Public xyr2() As Object
    Public xycd() As Object
    Public zc(3) As Object
    Public zcm(3) As Object
    Public hang() As String
    Public al As String
    Public instr As String
    Public spr As IO.Ports.SerialPort
    Public zch As Object
    Public zcn As Object
    Public zcb As Object
    Public 有无导线参数 As Boolean = True
    Public 仪器, 数据方式, spj, szj, gca, xj As Object
    Public 起点曲率, 终点曲率, spjl, zx, zy, zz, zyi, zjg As Decimal
    Public v1, c, z, d, n, s, k, m, w, g, gaochen, x, y, u, ls3, o, h, q As Decimal
    Public p, r, v, b As Double
    Public i As Integer
    Public i2, n1, n2, n3, n4, n5, n6, jsff, dxdn, 等分数, 项目个数 As Integer
End Module
