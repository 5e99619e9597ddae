' Loads a chosen project's route data and computes positions along it: picking a folder in
' ComboBox1 reads the horizontal alignment, in intersection-point or element form, plus chain
' breaks, vertical curves and control points, into shared arrays. That load must come before any
' calculation, because it fills the arrays and sets jsff, which picks 交点法中桩坐标 or 线元法积分计算 to turn a
' station into centerline coordinates. 计算桩号 runs that step over and over to turn a point back into
' station, offset and, through 标高, elevation. The routines pass values through shared fields
' instead of parameters: k and i go in, and c, d and w come out as coordinates and azimuth.
' Because n, s, z, v1 and g are reused as scratch by several routines, calling one can overwrite
' another's results. Settings are kept in 上次设置.xch, which MenuItem1_Click writes and the load
' reads back.
Imports System.IO
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A failing step is skipped rather than stopping the load, so a settings line with too few
        ' fields leaves the controls for the missing fields unchanged. The latest error is shown
        ' once at the end.
        On Error Resume Next
        ' CodeBase is a file URI, and Uri.LocalPath turns it into a plain path, so the parameter,
        ' save and settings folders are found beside the executable.
        Dim urlPath As String = Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase()
        Dim p As System.IO.FileInfo = New System.IO.FileInfo(New Uri(urlPath).LocalPath)
        path = p.DirectoryName '获取程序所在路径
        Dim root As New DirectoryInfo(path + "\参数文件")
        Dim folders As DirectoryInfo() = root.GetDirectories("*") '查看参数文件下有多少个文件夹
        项目个数 = UBound(folders)

        ' Each subfolder of 参数文件 is one project. 项目个数 is the last index from UBound, so this walks
        ' every folder. With no folders it is -1 and nothing is added.
        For i = 0 To 项目个数
            ComboBox1.Items.Add(folders(i).Name) '将文件夹的名字添加到comboox1且完成
        Next
        Dim sFileName As String = path + "\上次设置.xch"
        Dim fi As FileInfo = New FileInfo(sFileName)


        If fi.Exists Then
            Using sr2 As New StreamReader(path + "\上次设置.xch", System.Text.Encoding.Default)
                ' The file holds one line of eleven comma fields in the order MenuItem1_Click
                ' writes them.
                al = sr2.ReadLine
                hang = Split(al, ",")
                ComboBox7.Text = hang(0)
                ComboBox8.Text = hang(10)
                ComboBox3.Text = hang(1)
                ComboBox5.Text = hang(2)
                TextBox1.Text = hang(3)
                TextBox2.Text = hang(4)
                TextBox3.Text = hang(5)
                TextBox4.Text = hang(6)
                ComboBox4.Text = hang(7)
                ComboBox2.Text = hang(8)
                ComboBox6.Text = hang(9)
                sr2.Close()
            End Using
        End If
        If Err.Number <> 0 Then
            MsgBox(Err.Description)
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Errors skip the failing line and are reported at the end. The early Exit Sub paths for a
        ' missing plane or vertical file return before the fields and buttons are enabled.
        On Error Resume Next
        ' lujing is the project name, and every project file path, including 导线点文件, is built from
        ' it.
        lujing = ComboBox1.Text
        Dim fn As FileInfo
        ' Makes sure 保存文件 and its per-project folder exist; CreateDirectory does nothing for a
        ' folder that is already there.
        sFileName = path + "\保存文件" '如果不存在保存文件则创建
        fn = New FileInfo(sFileName)
        If Not fn.Exists Then
            Directory.CreateDirectory(path + "\保存文件")
        End If
        sFileName = path + "\保存文件\" + lujing

        fn = New FileInfo(sFileName)
        If Not fn.Exists Then
            Directory.CreateDirectory(path + "\保存文件\" + lujing)  '如果不在保存文件下创建路径名
        End If
        ' The .txt is preferred over the .csv. sFileName is left on whichever one exists, and
        ' 读取平面参数 reads that path.
        sFileName = path + "\参数文件\" + lujing + "\平面参数.txt"

        '先判断txt文件在不在
        Dim pm As FileInfo = New FileInfo(sFileName)
        If Not pm.Exists Then
            sFileName = path + "\参数文件\" + lujing + "\平面参数.csv"
            Dim pmk As FileInfo = New FileInfo(sFileName)
            If Not pmk.Exists Then
                MsgBox("未找到平面参数文件，请查看参数文件夹下有无：平面参数.txt,或者平面参数.csv")
                Exit Sub
            End If
        End If

        读取平面参数()
        sFileName = path + "\参数文件\" + lujing + "\断链参数.txt"
        Dim df As FileInfo = New FileInfo(sFileName)
        If Not df.Exists Then
            sFileName = path + "\参数文件\" + lujing + "\断链参数.csv"
            Dim dfk As FileInfo = New FileInfo(sFileName)
            If Not dfk.Exists Then
                ' With no break file, each array gets a single zero element and n2 is 0, so the
                ' break loops here and in 计算桩号 do nothing and stations are used as read.
                ReDim dlqk(0), dlhk(0)
                dlqk(0) = 0
                dlhk(0) = 0
                n2 = 0
            Else
                读取断链参数()
            End If
        Else
            读取断链参数()
        End If


        ' Here the .csv is tried first, the reverse of the order used for the other parameter
        ' files.
        sFileName = path + "\参数文件\" + lujing + "\竖曲线参数.csv"
        Dim sq As FileInfo = New FileInfo(sFileName)
        If Not sq.Exists Then
            sFileName = path + "\参数文件\" + lujing + "\竖曲线参数.txt"
            Dim sqt As FileInfo = New FileInfo(sFileName)
            If Not sqt.Exists Then
                MsgBox("未找到竖曲线参数文件，请查看参数文件夹下有无：竖曲线参数.txt,或者：竖曲线参数.csv")
                Exit Sub
            End If
        End If
        ' The first pass only counts the data rows below the header so the arrays can be sized; a
        ' second reader then parses them.
        Dim sr2 As New StreamReader(sFileName, System.Text.Encoding.Default)
        al = sr2.ReadLine
        n3 = 0
        Do
            al = sr2.ReadLine
            ' Counting stops at the first blank line or at the end, with at most 301 rows.
            If al = "" Then
                Exit Do
            End If
            n3 += 1
        Loop While n3 <= 300
        sr2.Close()
        ' Rows 0 and n3-1 are the route's first and last grade points. Grades and tangent lengths
        ' exist only for the interior rows 1 to n3-2, so those arrays are one shorter.
        ReDim sjdk(n3 - 1), sjdh(n3 - 1), sjdr(n3 - 1), sjdt(n3 - 2), jdi1(n3 - 2), jdi2(n3 - 2), sqd(n3 - 1)

        Dim sr As New StreamReader(sFileName, System.Text.Encoding.Default)
        al = sr.ReadLine
        For i = 0 To n3 - 1
            al = sr.ReadLine
            hang = Split(al, ",")
            sjdk(i) = hang(0)
            sjdh(i) = hang(1)
            sjdr(i) = hang(2)
            ' Turns written stations into continuous chainage: each break whose front station lies
            ' below the point shifts it by front minus back. For example, a break from 1000 to 980
            ' moves 1200 to 1220. 计算桩号 applies the reverse before showing a result.
            For n4 = 1 To n2
                If sjdk(i) > dlqk(n4) Then
                    sjdk(i) = sjdk(i) + dlqk(n4) - dlhk(n4)
                End If
            Next
        Next
        sr.Close()
        For i = 1 To n3 - 2
            ' jdi1 and jdi2 are the grades into and out of grade point i, and sjdt is the vertical
            ' curve's tangent length R·|Δi|/2. For example, grades 0.01 and -0.01 with R 5000 give
            ' T = 50.
            jdi1(i) = (sjdh(i) - sjdh(i - 1)) / (sjdk(i) - sjdk(i - 1))
            jdi2(i) = (sjdh(i + 1) - sjdh(i)) / (sjdk(i + 1) - sjdk(i))
            sjdt(i) = sjdr(i) * Math.Abs(jdi1(i) - jdi2(i)) / 2
        Next
        ' sqd(i) is where segment i starts: segment 1 starts at the route start, and each later
        ' one at the beginning of curve i, with the route end closing the last. Segment i
        ' therefore runs from sqd(i) to sqd(i+1) and covers curve i plus the grade after it.
        ' sqd(0) is unused.
        sqd(1) = sjdk(0)
        sqd(n3 - 1) = sjdk(n3 - 1)
        For i = 2 To n3 - 2
            sqd(i) = sjdk(i) - sjdt(i)
        Next


        ComboBox2.Items.Clear()
        sFileName = path + "\参数文件\" + lujing + "\导线点参数.txt"
        Dim dx As FileInfo = New FileInfo(sFileName)
        If Not dx.Exists Then
            sFileName = path + "\参数文件\" + lujing + "\导线点参数.csv"
            Dim dxt As FileInfo = New FileInfo(sFileName)
            ' Without a control-point file, reading is skipped, and 有无导线参数 = False makes
            ' ComboBox2_SelectedIndexChanged return at once.
            If Not dxt.Exists Then
                有无导线参数 = False
                GoTo 100
            End If
        End If
        有无导线参数 = True

        Dim sr4 As New StreamReader(sFileName, System.Text.Encoding.Default)
        al = sr4.ReadLine
        ' dxdn counts the rows read, up to 501, and bounds the later scans in
        ' ComboBox2_SelectedIndexChanged and Button5_Click.
        dxdn = 0
        Do
            al = sr4.ReadLine
            If al = "" Then
                Exit Do
            End If
            hang = Split(al, ",")
            ComboBox2.Items.Add(hang(0))
            dxdn += 1
        Loop While dxdn <= 500
        sr4.Close()

100:
        ' Both paths reach here. The input fields and buttons are enabled only once the project's
        ' arrays are filled.
        TextBox1.Enabled = True
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        TextBox4.Enabled = True
        ComboBox4.Enabled = True
        ComboBox2.Enabled = True
        TextBox1.BackColor = Color.BurlyWood
        TextBox2.BackColor = Color.BurlyWood
        TextBox3.BackColor = Color.BurlyWood
        TextBox4.BackColor = Color.BurlyWood
        ComboBox4.BackColor = Color.BurlyWood
        ComboBox2.BackColor = Color.BurlyWood

        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True

        If Err.Number <> 0 Then
            MsgBox(Err.Description)
        End If

    End Sub
    Sub 读取断链参数()
        Dim sr As New StreamReader(sFileName, System.Text.Encoding.Default)
        al = sr.ReadLine
        n2 = 0
        Do
            al = sr.ReadLine
            If al = "" Then
                Exit Do
            End If
            n2 += 1
        Loop While n2 <= 300
        sr.Close()
        ' Break pairs go in from index 1, and index 0 stays zero, so the loops over 1 to n2
        ' elsewhere read them. Counting stops at the first blank row, with at most 301 pairs.
        ReDim dlqk(n2), dlhk(n2)
        Dim sr1 As New StreamReader(sFileName, System.Text.Encoding.Default)
        al = sr1.ReadLine
        For i = 1 To n2
            al = sr1.ReadLine
            hang = Split(al, ",")
            dlqk(i) = hang(0)
            dlhk(i) = hang(1)
        Next
        sr1.Close()

    End Sub
    Sub 读取平面参数()
        Dim sr2 As New StreamReader(sFileName, System.Text.Encoding.Default)
        al = sr2.ReadLine
        al = sr2.ReadLine
        al = sr2.ReadLine
        hang = Split(al, ",")
        ' The third row tells the formats apart. A header beginning 交点X means intersection-point
        ' data and sets jsff = 1; anything else is element data and sets jsff = 2.
        If hang(0) = "交点X" Then
            jsff = 1
            交点法参数()
        Else
            jsff = 2
            线元法参数()
        End If
        sr2.Close()
    End Sub
    Sub 线元法参数()
        Dim du As Double '读取度数
        Dim fen As Double
        Dim miao As Double
        Dim sr As New StreamReader(sFileName, System.Text.Encoding.Default)
        ' The first four rows carry start station, X, Y and azimuth in their second field, and the
        ' fifth is a header. Element rows are counted from the sixth up to the first blank row,
        ' with at most 1001.
        al = sr.ReadLine
        al = sr.ReadLine
        al = sr.ReadLine
        al = sr.ReadLine
        al = sr.ReadLine
        n5 = 0
        Do
            al = sr.ReadLine
            If al = "" Then
                Exit Do

            End If
            n5 += 1
        Loop While n5 <= 1000
        sr.Close()
        ' xyk(i) is element i's start station, and xyk(n5+1) is the route end, so element i spans
        ' xyk(i) to xyk(i+1). Coordinates and azimuth are those at each element's start.
        ReDim xyk(n5 + 1), xyx(n5), xyy(n5), xyfwj(n5), xyr1(n5), xyr2(n5), xycd(n5)
        Dim sr1 As New StreamReader(sFileName, System.Text.Encoding.Default)

        xycd(0) = 0
        al = sr1.ReadLine
        hang = Split(al, ",")
        xyk(1) = Val(hang(1))
        al = sr1.ReadLine
        hang = Split(al, ",")
        xyx(1) = Val(hang(1))
        al = sr1.ReadLine
        hang = Split(al, ",")
        xyy(1) = Val(hang(1))
        al = sr1.ReadLine
        hang = Split(al, ",")
        ' The azimuth is written as degrees.minutesseconds: 123.4530 gives 123 + 45/60 + 30/3600
        ' degrees, which are then turned into radians.
        du = Int(Val(hang(1)))
        fen = Int((Val(hang(1)) - du) * 100) / 60
        miao = (Val(hang(1)) * 100 - Int(Val(hang(1)) * 100)) / 36
        xyfwj(1) = (du + fen + miao) * Math.PI / 180
        al = sr1.ReadLine
        al = sr1.ReadLine
        hang = Split(al, ",")
        xyr1(1) = Val(hang(0))
        xyr2(1) = Val(hang(1))
        xycd(1) = Val(hang(2))
        ' Each later element's start point comes from integrating the previous element over its
        ' whole length: i is set to that element and k to its end station, and 线元's c, d and w
        ' become this element's start. Elements are thus chained in file order.
        For i2 = 2 To n5
            al = sr1.ReadLine
            hang = Split(al, ",")
            xyk(i2) = xyk(i2 - 1) + xycd(i2 - 1)
            xyr1(i2) = Val(hang(0))
            xyr2(i2) = Val(hang(1))
            xycd(i2) = Val(hang(2))
            i = i2 - 1
            k = xyk(i2) '里程都是以终点为准载点，例如第一个线元起点计算后的值为xyx(1),xyy(1),xyfwj(1),对应于第二个线元的起点
            线元()
            xyx(i2) = c
            xyy(i2) = d
            xyfwj(i2) = w
        Next
        xyk(n5 + 1) = xyk(n5) + xycd(n5)
        sr1.Close()
    End Sub
    Sub 交点法参数()

        Dim sr2 As New StreamReader(sFileName, System.Text.Encoding.Default)
        al = sr2.ReadLine
        al = sr2.ReadLine
        al = sr2.ReadLine
        ' The second row holds start station, start X and Y, and end X and Y, and the third is the
        ' header. Intersection rows follow, counted up to the first blank row, with at most 1001.
        n1 = 0
        Do
            al = sr2.ReadLine
            If al = "" Then
                Exit Do
            End If
            n1 += 1
        Loop While n1 <= 1000
        sr2.Close()
        ' Index 0 and n1+1 of the point arrays are the route start and end, with the n1
        ' intersection points between them. Per-curve arrays use 1 to n1.
        ReDim 起点里程(n1), 交点里程(n1 + 1), 交点X(n1 + 1), 交点Y(n1 + 1)
        ReDim LS1(n1), LS2(n1), 交点半径(n1), T1(n1), T2(n1), B1(n1)
        ReDim B2(n1), M1(n1), M2(n1), P1(n1), P2(n1)
        ReDim 曲线全长(n1), 圆曲线长(n1), 终点里程(n1), 转向角(n1), 转向信息(n1), 方位角(n1 + 1)
        ReDim ZH里程(n1), HY里程(n1), YH里程(n1), HZ里程(n1)
        ReDim 交点距离(n1 + 1)
        Dim sr1 As New StreamReader(sFileName, System.Text.Encoding.Default)
        al = sr1.ReadLine
        al = sr1.ReadLine
        hang = Split(al, ",")
        交点里程(0) = hang(0)
        交点X(0) = hang(1)
        交点Y(0) = hang(2)
        交点X(n1 + 1) = hang(3)
        交点Y(n1 + 1) = hang(4)
        al = sr1.ReadLine
        For i = 1 To n1
            al = sr1.ReadLine
            hang = Split(al, ",")

            交点X(i) = hang(0)
            交点Y(i) = hang(1)
            LS1(i) = hang(2)
            LS2(i) = hang(3)
            交点半径(i) = hang(4)

            ' A zero spiral length becomes 1e-10 so a plain circular curve still goes through the
            ' spiral formulas. 缓和曲线方程式 divides by R·ls3, and a true zero would make the HY point
            ' NaN.
            If LS1(i) = 0 Then
                LS1(i) = 0.0000000001
            End If
            If LS2(i) = 0 Then
                LS2(i) = 0.0000000001
            End If
        Next

        sr1.Close()
        For i = 1 To n1
            ' B is the spiral angle ls/2R in radians, M the shift along the tangent and P the
            ' shift of the arc, all from series. For example, ls 100 and R 500 give M ≈ 49.983 and
            ' P ≈ 0.833.
            B1(i) = (LS1(i) / 2) / 交点半径(i)
            B2(i) = (LS2(i) / 2) / 交点半径(i)
            M1(i) = LS1(i) / 2 - (LS1(i) ^ 3) / 240 / 交点半径(i) ^ 2 + (LS1(i) ^ 5) / 34560 / 交点半径(i) ^ 4
            M2(i) = LS2(i) / 2 - (LS2(i) ^ 3) / 240 / 交点半径(i) ^ 2 + (LS2(i) ^ 5) / 34560 / 交点半径(i) ^ 4
            P1(i) = (LS1(i) ^ 2) / 24 / 交点半径(i) - (LS1(i) ^ 4) / 2688 / (交点半径(i) ^ 3)
            P2(i) = (LS2(i) ^ 2) / 24 / 交点半径(i) - (LS2(i) ^ 4) / 2688 / (交点半径(i) ^ 3)
        Next

        ' 方位角(i) is the direction of the leg arriving at point i, from Atan2 of the Y and X
        ' differences, moved into 0 to 2π; 交点距离(i) is that leg's length.
        For i = 1 To n1 + 1
            方位角(i) = Math.Atan2(交点Y(i) - 交点Y(i - 1), 交点X(i) - 交点X(i - 1))
            If 方位角(i) < 0 Then
                方位角(i) = 方位角(i) + 2 * Math.PI
            End If
            交点距离(i) = ((交点Y(i) - 交点Y(i - 1)) ^ 2 + (交点X(i) - 交点X(i - 1)) ^ 2) ^ 0.5
        Next
        ' The deflection is wrapped into -π to π so a leg crossing the 0/2π line still gives a
        ' small turn. 转向信息 keeps only its sign and multiplies every angle that depends on turn
        ' direction.
        For i = 1 To n1

            转向角(i) = 方位角(i + 1) - 方位角(i)
            If 转向角(i) < -Math.PI Then
                转向角(i) = 转向角(i) + 2 * Math.PI
            End If
            If 转向角(i) > Math.PI Then
                转向角(i) = 转向角(i) - 2 * Math.PI
            End If
            If 转向角(i) > 0 Then
                转向信息(i) = 1
            Else
                转向信息(i) = -1
            End If
            ' T1 and T2 run from the intersection point back to ZH and on to HZ, and the P
            ' difference makes them differ when the spirals do. For R 500, |α| 0.4 and both
            ' spirals 100, 曲线全长 is 300 and 圆曲线长 is 100.
            T1(i) = ((P2(i) - P1(i)) / 2) / Math.Tan(转向信息(i) * 转向角(i) / 2) + 0.5 * (P1(i) + P2(i) + 2 * 交点半径(i)) * Math.Tan(转向信息(i) * 转向角(i) / 2) + M1(i)
            T2(i) = ((P1(i) - P2(i)) / 2) / Math.Tan(转向信息(i) * 转向角(i) / 2) + 0.5 * (P1(i) + P2(i) + 2 * 交点半径(i)) * Math.Tan(转向信息(i) * 转向角(i) / 2) + M2(i)
            曲线全长(i) = 交点半径(i) * 转向信息(i) * 转向角(i) + LS1(i) / 2 + LS2(i) / 2
            圆曲线长(i) = 交点半径(i) * 转向信息(i) * 转向角(i) - LS1(i) / 2 - LS2(i) / 2
        Next

        交点里程(1) = 交点里程(0) + 交点距离(1)
        ' Stations follow the alignment rather than the straight legs: go back T1 to ZH, along the
        ' whole curve to HZ, then the leg length less T2. The loop runs to n1+1 so the route end
        ' gets a station too.
        For i = 2 To n1 + 1
            交点里程(i) = 交点里程(i - 1) - T1(i - 1) + 曲线全长(i - 1) + 交点距离(i) - T2(i - 1)
        Next

        ' 起点里程 and 终点里程 split the route into segments from one ZH to the next, with the first
        ' stretched back to the route start and the last forward to its end. Each segment
        ' therefore holds one curve and the straight after it.
        For i = 1 To n1
            ZH里程(i) = 交点里程(i) - T1(i)
            HY里程(i) = ZH里程(i) + LS1(i)
            YH里程(i) = HY里程(i) + 圆曲线长(i)
            HZ里程(i) = YH里程(i) + LS2(i)
            起点里程(i) = ZH里程(i)
        Next
        起点里程(1) = 交点里程(0)
        For i = 1 To n1 - 1
            终点里程(i) = ZH里程(i + 1)
        Next
        终点里程(n1) = 交点里程(n1 + 1)


    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Rescans the control-point file and copies X, Y and Z from the row named in ComboBox2. If
        ' names repeat, the last matching row wins.
        If 有无导线参数 = False Then Exit Sub
        On Error Resume Next
        Dim sr2 As New StreamReader(导线点文件(), System.Text.Encoding.Default)
        al = sr2.ReadLine
        For i = 1 To dxdn
            al = sr2.ReadLine
            hang = Split(al, ",")
            If ComboBox2.Text = hang(0) Then
                TextBox1.Text = hang(1)
                TextBox2.Text = hang(2)
                TextBox3.Text = hang(3)
            End If
        Next
        sr2.Close()
        If Err.Number <> 0 Then
            MsgBox(Err.Description)
        End If
    End Sub
    Sub 缓和曲线方程式()
        ' From distance z along a spiral of length ls3 on curve i, c and d are local coordinates
        ' along and across the start tangent. n is the tangent angle z²/(2R·ls3), and v1 and s are
        ' then reused for the chord's angle and length. For example, R 500, ls3 100 and z 100 give
        ' c ≈ 99.900, d ≈ 3.331 and n = 0.1.
        v1 = 交点半径(i) * ls3
        c = z - (z ^ 5) / 40 / (v1 ^ 2) + (z ^ 9) / 3456 / (v1 ^ 4)
        d = (z ^ 3) / 6 / v1 - (z ^ 7) / 336 / (v1 ^ 3) + (z ^ 11) / 42240 / (v1 ^ 5)
        n = (z ^ 2) / 2 / 交点半径(i) / ls3
        v1 = Math.Atan(d / c)
        s = (d ^ 2 + c ^ 2) ^ 0.5
    End Sub
    Sub 标高()
        ' Finds the segment holding k from sqd, so k must lie between the first and last grade
        ' point.
        For i = 1 To n3 - 2
            If k >= sqd(i) And k <= sqd(i + 1) Then Exit For
        Next
        ' z is the distance back to grade point i, positive before it. n is -1 where the grade
        ' falls and 1 otherwise, s is 1 only inside the curve, and g is the grade on k's side. For
        ' example, H 101, grades 0.01 and -0.01, R 5000 and z 20 give 101 − 0.2 − 0.09 = 100.71.
        z = sjdk(i) - k
        n = 1
        If jdi1(i) > jdi2(i) Then n = -1
        If k < sjdk(i) - sjdt(i) Then
            s = 0
            g = jdi1(i)
        ElseIf k < sjdk(i) Then
            s = 1
            g = jdi1(i)
        ElseIf k < sjdk(i) + sjdt(i) Then
            s = 1
            g = jdi2(i)
        Else
            s = 0
            g = jdi2(i)
        End If

        gaochen = Math.Round(sjdh(i) - z * g + s * n * ((sjdt(i) - Math.Abs(z)) ^ 2) / 2 / sjdr(i), 3)

    End Sub
    Sub 交点法中桩坐标()
        ' When k lies in no segment, the loop leaves i at n1+1, beyond ZH里程's bound, and the next
        ' line raises an index error.
        For i = 1 To n1
            If k >= 起点里程(i) And k <= 终点里程(i) Then Exit For
        Next
        ' Before ZH the point is on the incoming leg, placed from the intersection point by the
        ' station difference, which is negative here.
        If k <= ZH里程(i) Then
            c = (k - 交点里程(i)) * Math.Cos(方位角(i)) + 交点X(i)
            d = (k - 交点里程(i)) * Math.Sin(方位角(i)) + 交点Y(i)
            w = 方位角(i)

        End If
        ' On the first spiral, ZH is found by stepping T1 back from the intersection point. The
        ' chord from ZH is turned toward the curve by the chord angle, and w adds the spiral's
        ' tangent angle.
        If k >= ZH里程(i) And k <= HY里程(i) Then
            ls3 = LS1(i)
            z = k - ZH里程(i)
            缓和曲线方程式()
            c = 交点X(i) - T1(i) * Math.Cos(方位角(i)) + s * Math.Cos(方位角(i) + 转向信息(i) * v1)
            d = 交点Y(i) - T1(i) * Math.Sin(方位角(i)) + s * Math.Sin(方位角(i) + 转向信息(i) * v1)
            w = 方位角(i) + 转向信息(i) * n
        End If
        ' On the arc, the HY point and its azimuth come first from z = LS1. A chord of 2R·sin(θ/2)
        ' is then laid at half of θ = (k − HY)/R, and w turns by the full θ.
        If k >= HY里程(i) And k <= YH里程(i) Then

            z = LS1(i)
            ls3 = LS1(i)
            缓和曲线方程式()

            c = s * Math.Cos(方位角(i) + 转向信息(i) * v1) + 交点X(i) - T1(i) * Math.Cos(方位角(i))
            d = s * Math.Sin(方位角(i) + 转向信息(i) * v1) + 交点Y(i) - T1(i) * Math.Sin(方位角(i))
            w = 方位角(i) + 转向信息(i) * n

            v1 = ((k - HY里程(i)) / 交点半径(i)) / 2
            s = 2 * 交点半径(i) * Math.Sin(v1)
            n = w + 转向信息(i) * v1
            c = c + s * Math.Cos(n)
            d = d + s * Math.Sin(n)
            w = w + 2 * 转向信息(i) * v1
        End If
        ' The second spiral is measured back from HZ, which lies T2 along the outgoing leg. Its
        ' chord therefore points back along the reversed leg, turned toward the curve.
        If k >= YH里程(i) And k <= HZ里程(i) Then
            z = HZ里程(i) - k
            ls3 = LS2(i)
            缓和曲线方程式()

            c = 交点X(i) + T2(i) * Math.Cos(方位角(i) + 转向角(i)) + s * Math.Cos(方位角(i) + 转向角(i) + Math.PI - 转向信息(i) * v1)
            d = 交点Y(i) + T2(i) * Math.Sin(方位角(i) + 转向角(i)) + s * Math.Sin(方位角(i) + 转向角(i) + Math.PI - 转向信息(i) * v1)
            w = 方位角(i) + 转向角(i) - 转向信息(i) * n
        End If
        ' After HZ the point is on the outgoing leg, at T2 plus the distance past HZ from the
        ' intersection point.
        If k >= HZ里程(i) And k <= 终点里程(i) Then
            w = 方位角(i) + 转向角(i)
            c = (k - HZ里程(i) + T2(i)) * Math.Cos(w) + 交点X(i)
            d = (k - HZ里程(i) + T2(i)) * Math.Sin(w) + 交点Y(i)
        End If
    End Sub
    Sub 线元法积分计算()
        ' Picks the element whose station range holds k; 线元 then integrates from that element's
        ' start up to k.
        For i = 1 To n5

            If k >= xyk(i) And k <= xyk(i + 1) Then

                线元()
                Exit For
            End If
        Next
        ' Off the route, c, d and w would keep their old values and 计算桩号 would search without
        ' end, so this raises the error that 交点法中桩坐标 gives there.
        If i > n5 Then Err.Raise(9)


    End Sub
    Sub 线元()
        ' A radius of 0 means curvature 0. Curvature varies linearly from 起点曲率 to 终点曲率 along the
        ' element, which covers straights, arcs and spirals alike.
        If xyr1(i) = 0 Then
            起点曲率 = 0
        Else
            起点曲率 = 1 / xyr1(i)
        End If
        If xyr2(i) = 0 Then
            终点曲率 = 0
        Else
            终点曲率 = 1 / xyr2(i)
        End If
        ' Simpson's rule is repeated with the interval count doubled each time, until x moves by
        ' at most 0.05 and y by at most 0.001. 辛普生公式 reads w as the start azimuth.
        w = xyfwj(i)
        等分数 = 2
        辛普生公式()
        Dim clast, dlast As Decimal
        Do
            等分数 = 等分数 * 2
            clast = c
            dlast = d
            辛普生公式()
        Loop While Math.Abs(c - clast) > 0.05 Or Math.Abs(d - dlast) > 0.001

        ' Simpson's error drops sixteenfold when the step halves, so adding a fifteenth of the
        ' last change extrapolates toward the exact value.
        c = c + (c - clast) / 15
        d = d + (d - dlast) / 15
        ' The last Simpson step leaves r at the end point, so r is the azimuth at k, wrapped back
        ' into 0 to 2π by one turn.
        w = r
        If r > 2 * Math.PI Then

            w = r - 2 * Math.PI
        End If
        If r < 0 Then

            w = r + 2 * Math.PI
        End If

    End Sub
    Sub 辛普生公式()
        n = 0
        p = 0
        o = 0
        q = 0
        s = 0

        For n = 1 To 等分数
            ' h is twice the step, so b = n·h/2 walks the points up to k − xyk(i) and h/6 equals
            ' step/3. The heading is the start azimuth plus the integral of the linear curvature.
            h = 2 * (k - xyk(i)) / 等分数
            b = n * h / 2
            v = 0.5 * (终点曲率 - 起点曲率) / xycd(i)
            r = w + (b * 起点曲率 + v * b ^ 2)
            ' Even points sum into o and p, odd points into q and s. The even sums include the end
            ' point, which the closing formula counts once by subtracting it from 2·o.
            If Int(n / 2) = n / 2 Then
                o = o + Math.Cos(r)
                p = p + Math.Sin(r)
            Else
                q = q + Math.Cos(r)
                s = s + Math.Sin(r)
            End If
        Next
        ' For a straight with 2 intervals, h is the length L and the bracket is 6·cos w, giving
        ' xyx + L·cos w. When k equals xyk(i), h is 0 and the start point is returned.
        c = xyx(i) + h * (Math.Cos(w) + 4 * q + 2 * o - Math.Cos(r)) / 6
        d = xyy(i) + h * (Math.Sin(w) + 4 * s + 2 * p - Math.Sin(r)) / 6
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form2.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' ComboBox8's mode decides which Form8 fields are BurlyWood and which Pink, and the button
        ' caption; any other text leaves Form8 as it was.
        If ComboBox8.Text = "输入坐标" Then
            Form8.TextBox1.BackColor = Color.BurlyWood
            Form8.TextBox2.BackColor = Color.BurlyWood
            Form8.TextBox6.BackColor = Color.Pink
            Form8.TextBox7.BackColor = Color.Pink
            Form8.TextBox8.BackColor = Color.Pink
            Form8.Button1.Text = "计  算"
        End If
        If ComboBox8.Text = "输入桩号" Then
            Form8.Button1.Text = "计  算"
            Form8.TextBox6.BackColor = Color.BurlyWood
            Form8.TextBox7.BackColor = Color.BurlyWood
            Form8.TextBox1.BackColor = Color.Pink
            Form8.TextBox2.BackColor = Color.Pink
            Form8.TextBox8.BackColor = Color.Pink

        End If
        If ComboBox8.Text = "联机测量" Then
            Form8.TextBox6.BackColor = Color.BurlyWood
            Form8.TextBox7.BackColor = Color.BurlyWood
            Form8.TextBox1.BackColor = Color.BurlyWood
            Form8.TextBox2.BackColor = Color.BurlyWood
            Form8.TextBox8.BackColor = Color.BurlyWood
            Form8.Button1.Text = "测  量"
        End If
        Form8.Show()
    End Sub

    Sub 计算桩号()
        ' The search starts mid-route: for intersection data between the route start and the last
        ' curve's ZH, and for element data between start and end.
        If jsff = 1 Then
            k = 起点里程(1) / 2 + 起点里程(n1) / 2
        Else
            k = xyk(1) / 2 + xyk(n5 + 1) / 2
        End If
        Dim d直桩 As Decimal
110:
        ' Each pass gets the centerline point and azimuth at k, then moves k by the projection
        ' onto the tangent of the vector to x, y, until that vector is square to the tangent.
        If jsff = 1 Then
            交点法中桩坐标()
        Else
            线元法积分计算()
        End If

        If w < 0 Then w = w + 2 * Math.PI
        ' d直桩 is the direction from the centerline point to x, y, brought into 0 to 2π from Atan's
        ' half-range result.
        d直桩 = Math.Atan((y - d) / (x - c))
        If (x - c) > 0 Then
            d直桩 = d直桩 + 2 * Math.PI
        Else
            d直桩 = d直桩 + Math.PI
        End If
        If d直桩 > 2 * Math.PI Then d直桩 = d直桩 - 2 * Math.PI
        ' sin(d直桩 − w + π/2) is the cosine between the tangent and the point direction. For
        ' example, with the tangent along +X at k 100 and the point 30 ahead and 5 aside, g =
        ' 30.41·0.986 ≈ 30, so the next pass starts at 130.
        If Math.Abs(Math.Sin(d直桩 - w + Math.PI / 2)) < 0.000005 Then
            GoTo 200
        Else
            g = ((y - d) ^ 2 + (x - c) ^ 2) ^ 0.5 * Math.Sin(d直桩 - w + Math.PI / 2)
            k = k + g
            GoTo 110
        End If
200:
        标高()
        ' 标高 works on continuous chainage, so it runs before the loop turns k back into the
        ' written station: for example, 1220 with a 1000-to-980 break shows as 1200.
        For i = 1 To n2
            If k > dlqk(i) Then
                k = k - dlqk(i) + dlhk(i)
            End If
        Next
        k = Math.Round(k, 3)
        ' The offset m is the straight distance to the centerline point, and the sign of sin(d直桩 −
        ' w) tells which side of the line the point lies on.
        If Math.Sin(d直桩 - w) < 0 Then
            m = Math.Round(-(((y - d) ^ 2 + (x - c) ^ 2) ^ 0.5), 3)

        Else
            m = Math.Round(((y - d) ^ 2 + (x - c) ^ 2) ^ 0.5, 3)


        End If

    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The point name and X, Y and Z must all be filled; the remaining TextBox4 is not
        ' required.
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Or ComboBox2.Text = "" Then
            MsgBox("你还有坐标数据或点号未输入")
            Exit Sub
        End If
        Dim 文件 As String = 导线点文件()
        ' A project without control points gets a new file with its header line.
        If Not File.Exists(文件) Then File.WriteAllText(文件, "点号,X,Y,Z" + vbCrLf, System.Text.Encoding.Default)
        Dim sr2 As New StreamReader(文件, System.Text.Encoding.Default)
        al = sr2.ReadLine
        ' The duplicate check covers the dxdn rows counted when the project was loaded, and those
        ' added since.
        For i = 1 To dxdn
            al = sr2.ReadLine
            hang = Split(al, ",")
            If ComboBox2.Text = hang(0) Then
                MsgBox("你输入的点号和已有导线点号重复，请重新输入")
                sr2.Close()
                Exit Sub
            End If
        Next
        sr2.Close()

        ' The row is appended in the same encoding the file is read in. dxdn grows so later
        ' duplicate checks and lookups reach the new row.
        Dim sw As StreamWriter = New StreamWriter(文件, True, System.Text.Encoding.Default)
        Using sw
            sw.WriteLine(ComboBox2.Text + "," + TextBox1.Text + "," + TextBox2.Text + "," + TextBox3.Text)
            dxdn += 1
            MsgBox("已加入新的导线点！")
            sw.Close()
        End Using

    End Sub

    ''' <summary>
    ''' The project's control-point file as loading finds it: the .txt, else the .csv, else the
    ''' .txt to be made.
    ''' </summary>
    Function 导线点文件() As String
        导线点文件 = path + "\参数文件\" + lujing + "\导线点参数.txt"
        If Not File.Exists(导线点文件) And File.Exists(path + "\参数文件\" + lujing + "\导线点参数.csv") Then 导线点文件 = path + "\参数文件\" + lujing + "\导线点参数.csv"
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Same mode-driven setup as Button2_Click, applied to Form9's own set of fields.
        If ComboBox8.Text = "输入坐标" Then
            Form9.TextBox6.BackColor = Color.BurlyWood
            Form9.偏距.BackColor = Color.BurlyWood
            Form9.TextBox9.BackColor = Color.Pink
            Form9.TextBox10.BackColor = Color.Pink
            Form9.TextBox11.BackColor = Color.Pink

            Form9.Button1.Text = "计  算"
        End If
        If ComboBox8.Text = "输入桩号" Then
            Form9.Button1.Text = "计  算"
            Form9.TextBox9.BackColor = Color.BurlyWood
            Form9.TextBox10.BackColor = Color.BurlyWood
            Form9.TextBox6.BackColor = Color.Pink
            Form9.偏距.BackColor = Color.Pink
            Form9.TextBox11.BackColor = Color.Pink

        End If
        If ComboBox8.Text = "联机测量" Then
            Form9.TextBox9.BackColor = Color.BurlyWood
            Form9.TextBox10.BackColor = Color.BurlyWood
            Form9.TextBox6.BackColor = Color.BurlyWood
            Form9.偏距.BackColor = Color.BurlyWood
            Form9.TextBox11.BackColor = Color.BurlyWood
            Form9.Button1.Text = "测  量"
        End If
        Form9.Show()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        On Error Resume Next
        sFileName = path + "\上次设置.xch"
        Dim fi As FileInfo = New FileInfo(sFileName)
        ' The old file is deleted first, so the writer opened in append mode still leaves a single
        ' line. Errors skip a step and are shown at the end.
        If fi.Exists Then
            fi.Delete()

        End If
        仪器 = ComboBox7.Text
        数据方式 = ComboBox8.Text
        Dim scsz As StreamWriter = New StreamWriter(path + "\上次设置.xch", True, System.Text.Encoding.Default)
        Using scsz
            ' The field order must match the indexes Form1_Load reads: instrument first and data
            ' mode last, at index 10.
            scsz.WriteLine(仪器 & "," & ComboBox3.Text & "," & ComboBox5.Text & "," & TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," & TextBox4.Text & "," & ComboBox4.Text & "," & ComboBox2.Text & "," & ComboBox6.Text & "," & 数据方式)
        End Using
        If Err.Number <> 0 Then
            MsgBox(Err.Description)
        End If
    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Form3.Show()

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
    End Sub
End Class
