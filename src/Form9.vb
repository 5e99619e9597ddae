''' <summary>
''' Loads roadbed, road-width, fill-slope and cut-slope parameter tables from CSV or TXT files when
''' the form opens. For a chainage k and offset m, it works out design and shoulder elevations, the
''' cut or fill height, the theoretical slope width and the stake shift. k and m are either typed in
''' or derived through Form1 from measured coordinates. Button1_Click sets k, m, zzb and gaochen,
''' then calls 路幅计算 to interpolate widening, median, shoulder width and crossfall, and then 边坡计算 to
''' walk the slope levels. The steps share public fields and outside variables such as k, m, u, i
''' and gaochen, so the call order matters. MenuItem2 reworks 边坡计算's result from what it stored in
''' 边坡 and n19.
''' </summary>
Public Class Form9
    ''' <summary>
    ''' Remaining cut or fill height. It starts as the absolute gap between 路肩高 and zzb, and 边坡计算
    ''' reduces it level by level, so it ends as the height on the final level.
    ''' </summary>
    Public wtzgd As Decimal
    ''' <summary>
    ''' Measured elevation of the point, compared with 路肩高 to choose cut or fill.
    ''' </summary>
    Public zzb As Decimal
    ''' <summary>
    ''' Chainage length of the table segment around k. lcc is k's distance from the segment start,
    ''' and duan − lcc is the distance to its end.
    ''' </summary>
    Public duan As Decimal
    Public lcc As Decimal
    Public 平台宽 As Decimal
    Public 边坡高 As Decimal
    Public 坡比 As Decimal
    ''' <summary>
    ''' Per-level results from 边坡计算, indexed from 1: column 1 is the platform width, column 2 the
    ''' height and column 3 the slope ratio.
    ''' </summary>
    Public 边坡(,) As Decimal
    Public 断面提示 As String
    ''' <summary>
    ''' First and last column holding a level height in 边坡参数. Each level uses three columns: height,
    ''' ratio, platform.
    ''' </summary>
    Public c1 As Integer
    Public c2 As Integer

    ''' <summary>
    ''' Fields from the second line of the roadbed file, kept as strings. Elsewhere "1 *" forces
    ''' them to numbers. Indexes 4–7 give level counts for the four slope tables, and 9 and 10
    ''' choose linear or cubic interpolation.
    ''' </summary>
    Public 基本参数()

    ''' <summary>
    ''' Rows of a road-width file. Columns 1–5 hold chainage, widening, median, crossfall and
    ''' shoulder width, and column 0 is left empty.
    ''' </summary>
    Public 左路幅(,)
    Public 右路幅(,)
    Public 左填方(,)
    Public 右填方(,)
    Public 左挖方(,)
    Public 右挖方(,)
    Public 路幅(,)
    ''' <summary>
    ''' Points to whichever fill or cut table 边坡计算 picked for the current side and case.
    ''' </summary>
    Public 边坡参数(,)
    ''' <summary>
    ''' n11–n16 are the last row indexes of the six tables. n17 and n18 are the same for the table
    ''' currently chosen.
    ''' </summary>
    Public n11 As Integer
    Public n12 As Integer
    Public n13 As Integer
    Public n14 As Integer
    Public n15 As Integer
    Public n16 As Integer
    Public n17 As Integer
    Public n18 As Integer
    ''' <summary>
    ''' Loop variable of 边坡计算, read after the loop by MenuItem2 to find the final level.
    ''' </summary>
    Public n19 As Integer
    Public 加宽 As Decimal
    Public 隔离带 As Decimal
    Public 路基横坡 As Decimal
    Public 路肩宽度 As Decimal
    Public 路肩横坡 As Decimal
    Public 路基宽 As Decimal
    Public 路肩高 As Decimal

    ''' <summary>
    ''' Resolved paths of the seven parameter files. The CSV name is tried first, then the TXT name.
    ''' </summary>
    Public sfile(6) As String

    Private Sub Form9_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ComboBox8.Text = "输入桩号" Or Form1.ComboBox8.Text = "输入坐标" Then
            Me.Button1.Text = "计  算"
        End If
        If Form1.ComboBox8.Text = "联机测量" Then
            Me.Button1.Text = "测  量"
        End If

        Dim scsvfile() As String = {"路基参数.csv", "左路幅参数.csv", _
 "右路幅参数.csv", "左幅填方参数.csv", _
 "右幅填方参数.csv", "左幅挖方参数.csv", _
 "右幅挖方参数.csv"}

        Dim stxtfile() As String = {"路基参数.txt", "左路幅参数.txt", _
 "右路幅参数.txt", "左幅填方参数.txt", _
 "右幅填方参数.txt", "左幅挖方参数.txt", _
 "右幅挖方参数.txt"}

        ' If neither name exists for a file, the load stops here. Button1 is only enabled at the
        ' end of this handler, so it stays as it was.
        For i = 0 To 6
            sfile(i) = path + "\参数文件\" + lujing + "\" + scsvfile(i)
            Dim finfo As IO.FileInfo = New IO.FileInfo(sfile(i))
            If finfo.Exists = False Then
                sfile(i) = path + "\参数文件\" + lujing + "\" + stxtfile(i)
                Dim finfo2 As IO.FileInfo = New IO.FileInfo(sfile(i))
                If finfo2.Exists = False Then
                    MsgBox("请添加以下参数文件:" & scsvfile(i) & ",或者:" & stxtfile(i))
                    Exit Sub
                End If
            End If
        Next

        ' The first line is a header and is skipped, so only the second line supplies 基本参数.
        Using reader As New IO.StreamReader(sfile(0), System.Text.Encoding.Default) ' 基本参数 路基参数.CSV
            al = reader.ReadLine
            al = reader.ReadLine
            基本参数 = Split(al, ",")
        End Using

        Using reader As New IO.StreamReader(sfile(1), System.Text.Encoding.Default) ' 左路幅参数.CSV
            ' Counts lines until an empty line or end of file. The count ends one lower, as the
            ' last row index. Example: 3 lines give n11 = 2 and rows 0..2.
            n11 = 0
            Do
                al = reader.ReadLine
                If al = "" Then
                    n11 -= 1
                    Exit Do
                End If
                n11 += 1
            Loop While n11 <= 1000
        End Using
        ' The array is sized from the count above, and the file is reopened to read from the
        ' start. Field n−1 of each line lands in column n.
        ReDim 左路幅(n11, 5)
        Using reader As New IO.StreamReader(sfile(1), System.Text.Encoding.Default) ' 左路幅参数.CSV
            For i = 0 To n11
                al = reader.ReadLine
                hang = Split(al, ",")
                For n = 1 To 5
                    左路幅(i, n) = hang(n - 1)
                Next
            Next
        End Using

        Using reader As New IO.StreamReader(sfile(2), System.Text.Encoding.Default) ' 右路幅参数.CSV
            n12 = 0
            Do
                al = reader.ReadLine
                If al = "" Then
                    n12 -= 1
                    Exit Do
                End If
                n12 += 1
            Loop While n12 <= 1000
        End Using
        ReDim 右路幅(n12, 5)
        Using reader As New IO.StreamReader(sfile(2), System.Text.Encoding.Default) ' 右路幅参数.CSV
            For i = 0 To n12
                al = reader.ReadLine
                hang = Split(al, ",")
                For n = 1 To 5
                    右路幅(i, n) = hang(n - 1)
                Next
            Next
        End Using

        Using reader As New IO.StreamReader(sfile(3), System.Text.Encoding.Default) ' 左填方参数.CSV
            n13 = 0
            Do
                al = reader.ReadLine
                If al = "" Then
                    n13 -= 1
                    Exit Do
                End If
                n13 += 1
            Loop While n13 <= 1000

        End Using
        ' Fill rows hold a chainage plus three columns per level, minus the last platform.
        ' Example: 2 levels give 6 columns: chainage, h1, ratio1, platform1, h2, ratio2.
        ReDim 左填方(n13, 3 * 基本参数(4))
        Using reader As New IO.StreamReader(sfile(3), System.Text.Encoding.Default) ' 左填方参数.CSV
            For i = 0 To n13
                al = reader.ReadLine
                hang = Split(al, ",")
                For n = 1 To 3 * 基本参数(4)
                    左填方(i, n) = hang(n - 1)
                Next
            Next
        End Using

        Using reader As New IO.StreamReader(sfile(4), System.Text.Encoding.Default) ' 右填方参数.CSV
            n14 = 0
            Do
                al = reader.ReadLine
                If al = "" Then
                    n14 -= 1
                    Exit Do
                End If
                n14 += 1
            Loop While n14 <= 1000

        End Using
        ReDim 右填方(n14, 3 * 基本参数(5))
        Using reader As New IO.StreamReader(sfile(4), System.Text.Encoding.Default) ' 右填方参数.CSV
            For i = 0 To n14
                al = reader.ReadLine
                hang = Split(al, ",")
                For n = 1 To 3 * 基本参数(5)
                    右填方(i, n) = hang(n - 1)
                Next
            Next
        End Using

        Using reader As New IO.StreamReader(sfile(5), System.Text.Encoding.Default) ' 左挖方参数.CSV
            n15 = 0
            Do
                al = reader.ReadLine
                If al = "" Then
                    n15 -= 1
                    Exit Do
                End If
                n15 += 1
            Loop While n15 <= 1000

        End Using
        ' Cut rows carry two extra columns (2 and 3) before the levels, which is why cut levels
        ' start at column 4.
        ReDim 左挖方(n15, 3 * 基本参数(6) + 2)
        Using reader As New IO.StreamReader(sfile(5), System.Text.Encoding.Default) ' 左挖方参数.CSV
            For i = 0 To n15
                al = reader.ReadLine
                hang = Split(al, ",")
                For n = 1 To 3 * 基本参数(6) + 2
                    左挖方(i, n) = hang(n - 1)
                Next
            Next
        End Using


        Using reader As New IO.StreamReader(sfile(6), System.Text.Encoding.Default) ' 右挖方参数.CSV
            n16 = 0
            Do
                al = reader.ReadLine
                If al = "" Then
                    n16 -= 1
                    Exit Do
                End If
                n16 += 1
            Loop While n16 <= 1000

        End Using
        ReDim 右挖方(n16, 3 * 基本参数(7) + 2)
        Using reader As New IO.StreamReader(sfile(6), System.Text.Encoding.Default) ' 右挖方参数.CSV
            For i = 0 To n16
                al = reader.ReadLine
                hang = Split(al, ",")
                For n = 1 To 3 * 基本参数(7) + 2
                    右挖方(i, n) = hang(n - 1)
                Next
            Next

        End Using
        Me.Button1.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Errors do not stop the handler. Err.Number is checked after the Form1 calls to report
        ' bad input, and after 边坡计算.
        On Error Resume Next

        ' In online-measuring mode the handler only shows a message and stops.
        If Form1.ComboBox8.Text = "联机测量" Then
            MsgBox("试用版无联机测量功能" + vbCrLf + "如果你喜欢本程序" + vbCrLf + "联系QQ10001000", _
            MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.YesNo, "注册提示！")
            Exit Sub
        End If

        If Form1.ComboBox8.Text = "输入坐标" Then
            If Me.TextBox9.Text = "" Then
                MsgBox("请输入实测X")
                Exit Sub
            End If
            ' DataTable.Compute evaluates an arithmetic expression typed into the box. For
            ' example, "100+2.5" becomes 102.5.
            Me.TextBox9.Text = New DataTable().Compute(Me.TextBox9.Text, "") ' 计算表达式

            If Me.TextBox10.Text = "" Then
                MsgBox("请输入实测Y")
                Exit Sub
            End If
            Me.TextBox10.Text = New DataTable().Compute(Me.TextBox10.Text, "") ' 计算表达式

            If Me.TextBox11.Text = "" Then
                MsgBox("请输入实测Z")
                Exit Sub
            End If
            Me.TextBox11.Text = New DataTable().Compute(Me.TextBox11.Text, "") ' 计算表达式

            ' x, y and z feed Form1.计算桩号. Afterwards k and m are read as chainage and offset, and
            ' an error there is reported as mismatched coordinate digits.
            x = Me.TextBox9.Text
            y = Me.TextBox10.Text
            z = Me.TextBox11.Text
            zzb = z
            Form1.计算桩号()
            If Err.Number <> 0 Then
                Err.Clear()
                MsgBox("输入的坐标位数不匹配！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If

            Me.TextBox6.Text = Math.Round(k, 3)
            ' 基本参数(0) is taken off m here. In chainage mode it is added at 290 and removed at 313,
            ' so later steps use the displayed offset.
            m = m - 1 * 基本参数(0)
            Me.偏距.Text = Math.Round(m, 3)

        End If

        If Form1.ComboBox8.Text = "输入桩号" Then
            If Me.TextBox6.Text = "" Then
                MsgBox("请输入里程")
                Exit Sub
            End If
            Me.TextBox6.Text = New DataTable().Compute(Me.TextBox6.Text, "") ' 计算表达式

            If Me.偏距.Text = "" Then
                MsgBox("请输入横偏距")
                Exit Sub
            End If
            Me.偏距.Text = New DataTable().Compute(Me.偏距.Text, "") ' 计算表达式

            If Me.TextBox11.Text = "" Then
                MsgBox("请输入实测标高")
                Exit Sub
            End If
            Me.TextBox11.Text = New DataTable().Compute(Me.TextBox11.Text, "") ' 计算表达式

            k = Me.TextBox6.Text
            ' 基本参数(0) is included only for the coordinate calculation at 310.
            m = 1 * Me.偏距.Text + 1 * 基本参数(0)

            ' For each pair with k past dlqk(i), k shifts by dlqk(i) − dlhk(i). Example: k 1200
            ' with 1000 and 990 gives 1210.
            For i = 1 To n2
                If k > dlqk(i) Then
                    k = k + dlqk(i) - dlhk(i)
                End If
            Next

            ' Form1.标高 supplies gaochen for the adjusted k. An error here is reported as a
            ' chainage outside the line.
            Form1.标高()
            If Err.Number <> 0 Then
                Err.Clear()
                MsgBox("输入的里程超出线路范围！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            ' jsff picks which Form1 routine sets the centre point c, d and direction w.
            If jsff = 1 Then
                Form1.交点法中桩坐标()
            Else
                Form1.线元法积分计算()
            End If

            ' The point lies m along the direction w + π/2, perpendicular to the line. Example: c
            ' = d = 0, w = 0, m = 5 gives X 0, Y 5.
            TextBox9.Text = Math.Round(c + m * Math.Cos(w + Math.PI / 2), 3)
            TextBox10.Text = Math.Round(d + m * Math.Sin(w + Math.PI / 2), 3)

            m = m - 1 * 基本参数(0)
            偏距.Text = Math.Round(m, 3)


            ' Restores the entered chainage after the shift at 292. 路幅计算 and 边坡计算 look up their
            ' tables by this value.
            k = Me.TextBox6.Text
            zzb = 1 * Me.TextBox11.Text

        End If


        设计标高.Text = Math.Round(gaochen, 3)
        路幅计算()

        ' gaochen is lowered by 基本参数(3) and by crossfall × 基本参数(0) before the shoulder elevation
        ' is built from it.
        gaochen = gaochen - 1 * 基本参数(3) - 路基横坡 * 基本参数(0)

        ' A point above gaochen takes base width 基本参数(1), any other point 基本参数(2), plus the
        ' interpolated widening.
        If zzb > gaochen Then
            路基宽 = 1 * 基本参数(1) + 加宽
        Else
            路基宽 = 1 * 基本参数(2) + 加宽
        End If

        路肩高 = gaochen + (路基宽 - 隔离带 - 路肩宽度) * 路基横坡 + 路肩横坡 * 路肩宽度
        路肩标高.Text = Math.Round(路肩高, 3)

        ' The sign of 路肩高 − zzb picks the fill or cut label, and the absolute value feeds 边坡计算.
        wtzgd = Math.Abs(路肩高 - zzb)
        If 路肩高 > zzb Then
            Label3.Text = "填方总高度"
        Else
            Label3.Text = "挖方总高度"

        End If
        挖填高度.Text = Math.Round(wtzgd, 3)
        边坡计算()
        ' Any error raised in 边坡计算 blanks its three outputs instead of showing partial values.
        If Err.Number <> 0 Then
            Err.Clear()
            理论宽度.Text = ""
            改桩距离.Text = ""
            挂线高度.Text = ""
            MsgBox("本里程无法计算边坡，请查看边坡参数！", MsgBoxStyle.OkOnly, "提示")
        End If

    End Sub
    Public Sub 边坡计算()
        ' Side comes from the sign of m, and fill or cut from zzb against 路肩高. If m is 0 or zzb
        ' equals 路肩高, no branch runs and the previous table, c1, c2 and n18 stay.
        If m < 0 And zzb < 路肩高 Then '左幅填方
            边坡参数 = 左填方
            u = 路基宽
            c1 = 2
            ' Column of the last level's height. Example: 3 fill levels give 2 + 3 × 2 = 8.
            c2 = c1 + 3 * (基本参数(4) * 1 - 1)
            n18 = n13
        End If
        If m > 0 And zzb < 路肩高 Then '右幅填方

            边坡参数 = 右填方
            u = 路基宽
            c1 = 2
            c2 = c1 + 3 * (基本参数(5) * 1 - 1)
            n18 = n14
        End If
        If m < 0 And zzb > 路肩高 Then '左幅挖方
            边坡参数 = 左挖方
            n18 = n15
            c1 = 4
            c2 = c1 + 3 * (基本参数(6) * 1 - 1)
        End If
        If m > 0 And zzb > 路肩高 Then '右幅挖方
            边坡参数 = 右挖方
            c1 = 4
            c2 = c1 + 3 * (基本参数(7) * 1 - 1)
            n18 = n16
        End If
        ' Rows 1 to the level count. Example: c1 2, c2 8 gives rows up to 4.
        ReDim 边坡((c2 - c1) / 3 + 2, 3)
        ' Looks for rows i−1 and i whose chainages bracket k. Row 0 is never a lower bound, and i
        ' stays on the upper row after Exit For. Example: rows 100 and 200 with k 150 give duan
        ' 100 and lcc 50.
        For i = 2 To n18
            If k >= 1 * 边坡参数(i - 1, 1) And k <= 1 * 边坡参数(i, 1) Then
                duan = 1 * 边坡参数(i, 1) - 1 * 边坡参数(i - 1, 1)
                lcc = k - 1 * 边坡参数(i - 1, 1)
                Exit For
            End If
        Next

        If zzb > 路肩高 Then
            ' For cuts, u starts at the roadbed width plus the interpolated columns 2 and 3.
            ' Column 3's value times 基本参数(8) is also taken from the remaining height.
            u = 路基宽 + 1 * 边坡参数(i - 1, 2) + lcc * (1 * 边坡参数(i, 2) - 1 * 边坡参数(i - 1, 2)) / duan
            u = u + 1 * 边坡参数(i - 1, 3) + lcc * (1 * 边坡参数(i, 3) - 1 * 边坡参数(i - 1, 3)) / duan

            wtzgd = wtzgd - (1 * 边坡参数(i - 1, 3) + lcc * (1 * 边坡参数(i, 3) - 1 * 边坡参数(i - 1, 3)) / duan) * 基本参数(8)
        End If
        TextBox1.Text = ""

        ' Walk the slope levels outward. If the remaining height is less than this level's height,
        ' or this is the last level, which has no platform, the toe lies on this level and u gains
        ' remaining × ratio. Otherwise the level's height and platform are used up. Example:
        ' remaining 10, level height 8, ratio 1.5, platform 2, 基本参数(8) = 0: u gains 2 + 12 and the
        ' remaining height drops to 2.
        For n19 = c1 To c2 Step 3
            边坡高 = 1 * 边坡参数(i - 1, n19) + lcc * (1 * 边坡参数(i, n19) - 1 * 边坡参数(i - 1, n19)) / duan
            坡比 = 1 * 边坡参数(i - 1, n19 + 1) + lcc * (1 * 边坡参数(i, n19 + 1) - 1 * 边坡参数(i - 1, n19 + 1)) / duan
            边坡(((n19 - c1) / 3 + 1), 2) = 边坡高
            边坡(((n19 - c1) / 3 + 1), 3) = 坡比
            If wtzgd < 边坡高 Or n19 = c2 Then
                u = u + wtzgd * 坡比

                ' A positive |m| − u means the point lies beyond the theoretical edge. Example:
                ' |m| 20, u 18.5 gives "内移 1.5米".
                If Math.Abs(m) - u > 0 Then
                    改桩距离.Text = "内移 " & Math.Abs(Math.Round(Math.Abs(m) - u, 3)) & "米"
                Else
                    改桩距离.Text = "外移 " & Math.Abs(Math.Round(Math.Abs(m) - u, 3)) & "米"
                End If


                ' Earlier levels are already in TextBox1. The final level is appended with its
                ' remaining height, then a header with the level count is put in front.
                TextBox1.Text = TextBox1.Text + "第" + CStr((n19 - c1) / 3 + 1) + "级边坡高" + CStr(Math.Round(wtzgd, 3)) + "m" + "坡比" + CStr(Math.Round(坡比, 3))

                TextBox1.Text = "按标高计算共" + CStr(((n19 - c1) / 3 + 1)) + "级边坡" + "路基宽" + CStr(Math.Round(路基宽, 3)) + "m" + "横坡" + _
                CStr(Math.Round(路基横坡, 3)) + vbCrLf + TextBox1.Text

                Me.理论宽度.Text = Math.Round(u, 3)

                Exit For
            Else

                平台宽 = 1 * 边坡参数(i - 1, n19 + 2) + lcc * (1 * 边坡参数(i, n19 + 2) - 1 * 边坡参数(i - 1, n19 + 2)) / duan

                ' A platform consumes 基本参数(8) × its width of height. When that factor is 0,
                ' platforms add width only.
                wtzgd = wtzgd - 基本参数(8) * 平台宽


                TextBox1.Text = TextBox1.Text + "第" + CStr((n19 - c1) / 3 + 1) + "级边坡高" + CStr(Math.Round(边坡高, 3)) + "m" + "坡比" + CStr(Math.Round(坡比, 3)) + _
                "平台宽" + CStr(Math.Round(平台宽, 3)) + "m" + vbCrLf


                wtzgd = wtzgd - 边坡高
                u = u + 平台宽 + 边坡高 * 坡比
                边坡(((n19 - c1) / 3 + 1), 1) = 平台宽
            End If
        Next


        ' A blank layer thickness becomes 0. Otherwise the text is evaluated as an expression, as
        ' for the inputs.
        If 结构层厚.Text = "" Then
            结构层厚.Text = 0
        Else
            结构层厚.Text = New DataTable().Compute(结构层厚.Text, "") ' 计算表达式
        End If

        ' The string-line height is given only within 路基宽 + 5 of the centre line.
        If Math.Abs(m) < 路基宽 + 5 Then

            ' zzb minus the surface elevation at |m| on the crossfall, plus the layer thickness. A
            ' positive result shows "下", anything else "上".
            Dim 挂线 As Decimal = Math.Round((zzb - gaochen - (Math.Abs(m) - 隔离带) * 路基横坡) + 结构层厚.Text, 3)


            If 挂线 > 0 Then
                挂线高度.Text = "下" + CStr(Math.Round(Math.Abs(挂线), 3)) + "米"
            Else
                挂线高度.Text = "上" + CStr(Math.Round(Math.Abs(挂线), 3)) + "米"
            End If

        End If

        断面提示 = "往小里程" + CStr(Math.Round(lcc, 3)) + "米有变化断面" + vbCrLf + "往大里程" + CStr(Math.Round(duan - lcc, 3)) + "米有变化断面"
        Me.MenuItem1.Enabled = True
        ' MenuItem2 is enabled only when the final level is level 2 or later, because it folds the
        ' last level into the one before.
        If (n19 - c1) / 3 > 0 Then
            Me.MenuItem2.Enabled = True
        Else
            Me.MenuItem2.Enabled = False
        End If
    End Sub
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click

        ' Takes off the previous level's platform and the last level's slope width, then puts the
        ' remaining height (plus platform × 基本参数(8)) on the previous level's ratio. Example:
        ' platform 2, ratios 1.5 and 1.75, wtzgd 2, factor 0: u drops by 5.5 and gains 3.
        u = u - 边坡(((n19 - c1) / 3), 1) - wtzgd * 边坡(((n19 - c1) / 3 + 1), 3)
        u = u + (wtzgd + 边坡(((n19 - c1) / 3), 1) * 基本参数(8)) * 边坡(((n19 - c1) / 3), 3)

        Me.理论宽度.Text = Math.Round(u, 3)

        If Math.Abs(m) - u > 0 Then
            改桩距离.Text = "内移 " & Math.Abs(Math.Round(Math.Abs(m) - u, 3)) & "米"
        Else
            改桩距离.Text = "外移 " & Math.Abs(Math.Round(Math.Abs(m) - u, 3)) & "米"
        End If

        边坡(((n19 - c1) / 3), 2) = (wtzgd + 边坡(((n19 - c1) / 3), 1) * 基本参数(8)) + 边坡(((n19 - c1) / 3), 2)

        ' Rebuilds the listing with one level fewer. After the loop, i points at the merged level
        ' for the final line.
        TextBox1.Text = "按标高计算共" + CStr(((n19 - c1) / 3)) + "级边坡" + "路基宽" + CStr(Math.Round(路基宽, 3)) + "m" + "横坡" + _
                   CStr(Math.Round(路基横坡, 3)) + vbCrLf
        For i = 1 To ((n19 - c1) / 3 - 1)
            TextBox1.Text = TextBox1.Text + "第" + CStr(i) + "级边坡高" + CStr(Math.Round(边坡(i, 2), 3)) + "m" + "坡比" + CStr(Math.Round(边坡(i, 3), 3)) + _
            "平台宽" + CStr(Math.Round(边坡(i, 1), 3)) + "m" + vbCrLf
        Next
        TextBox1.Text = TextBox1.Text + "第" + CStr(i) + "级边坡高" + CStr(Math.Round(边坡(i, 2), 3)) + "m" + "坡比" + CStr(Math.Round(边坡(i, 3), 3))

        ' Disabled after one use, since 边坡 and u now reflect the merge.
        Me.MenuItem2.Enabled = False
    End Sub
    Public Sub 路幅计算()
        ' Offsets below 0 use the left table. 0 or above uses the right.
        If m < 0 Then
            ReDim 路幅(n11, 5)
            路幅 = 左路幅
            n17 = n11
        Else
            ReDim 路幅(n12, 5)
            路幅 = 右路幅
            n17 = n12

        End If
        ' If no segment brackets k, widening, median, shoulder width and crossfall keep their
        ' previous values.
        For i = 2 To n17

            If k >= 1 * 路幅(i - 1, 1) And k <= 1 * 路幅(i, 1) Then
                ' 基本参数(10) = 1 interpolates widening linearly. Otherwise it uses t²(3 − 2t) of the
                ' segment fraction t. Example: t 0.25 gives 0.15625 of the change instead of 0.25.
                If (基本参数(10)) = 1 Then
                    加宽 = 路幅(i - 1, 2) + (k - 1 * 路幅(i - 1, 1)) * (路幅(i, 2) - 路幅(i - 1, 2)) / (1 * 路幅(i, 1) - 1 * 路幅(i - 1, 1))
                Else
                    加宽 = 路幅(i - 1, 2) + ((k - 1 * 路幅(i - 1, 1)) ^ 2 / (1 * 路幅(i, 1) - 1 * 路幅(i - 1, 1)) ^ 2 * _
                     (3 - 2 * (k - 1 * 路幅(i - 1, 1)) / (1 * 路幅(i, 1) - 1 * 路幅(i - 1, 1)))) * (路幅(i, 2) - 路幅(i - 1, 2))
                End If
                隔离带 = 路幅(i - 1, 3) + (k - 1 * 路幅(i - 1, 1)) * (路幅(i, 3) - 路幅(i - 1, 3)) / (1 * 路幅(i, 1) - 1 * 路幅(i - 1, 1))
                路肩宽度 = 路幅(i - 1, 5) + (k - 1 * 路幅(i - 1, 1)) * (路幅(i, 5) - 路幅(i - 1, 5)) / (1 * 路幅(i, 1) - 1 * 路幅(i - 1, 1))

                ' 基本参数(9) chooses the same linear or cubic rule for crossfall. Median and shoulder
                ' width are always linear.
                If (基本参数(9)) = 1 Then
                    路基横坡 = 路幅(i - 1, 4) + (k - 1 * 路幅(i - 1, 1)) * (路幅(i, 4) - 路幅(i - 1, 4)) / (1 * 路幅(i, 1) - 1 * 路幅(i - 1, 1))
                Else
                    路基横坡 = 路幅(i - 1, 4) + ((k - 1 * 路幅(i - 1, 1)) ^ 2 / (1 * 路幅(i, 1) - 1 * 路幅(i - 1, 1)) ^ 2 * _
                    (3 - 2 * (k - 1 * 路幅(i - 1, 1)) / (1 * 路幅(i, 1) - 1 * 路幅(i - 1, 1)))) * (路幅(i, 4) - 路幅(i - 1, 4))
                End If


                ' Shoulder crossfall is the smaller of 路基横坡 and −0.03. Example: −0.02 gives −0.03,
                ' and −0.04 stays −0.04.
                If 路基横坡 < -0.03 Then
                    路肩横坡 = 路基横坡
                Else
                    路肩横坡 = -0.03
                End If

                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Hides this form rather than closing it, so its loaded tables and values remain.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
        Form1.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim fn As String = path + "\保存文件\" & lujing & "\路基测量保存数据.txt"
        Dim thedate As String
        ' Opens in append mode, so each click adds one comma-separated record to the save file,
        ' creating it if absent.
        Using w As IO.StreamWriter = New IO.StreamWriter(fn, True, System.Text.Encoding.Default)
            ' The time stamp uses the current local time.
            thedate = Now.ToString("M月dd日HH时mm分")
            w.WriteLine(thedate & "," & Me.TextBox6.Text & "," & Me.偏距.Text & "," & Me.设计标高.Text & _
            "," & Me.TextBox9.Text & "," & Me.TextBox10.Text & "," & Me.TextBox11.Text & "," & Me.TextBox6.Text & _
            "," & Me.理论宽度.Text & "," & Me.路肩标高.Text & "," & Me.挖填高度.Text & "," & Me.结构层厚.Text & _
            "," & Me.挂线高度.Text & "," & Me.改桩距离.Text & "," & Me.TextBox1.Text)

        End Using

    End Sub

    ''' <summary>
    ''' Clears inputs and outputs only. Loaded tables and fields such as k and u are untouched.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Me.TextBox6.Text = ""
        Me.偏距.Text = ""
        Me.设计标高.Text = ""
        Me.TextBox9.Text = ""
        Me.TextBox10.Text = ""
        Me.TextBox11.Text = ""
        Me.TextBox6.Text = ""

        Me.理论宽度.Text = ""
        Me.路肩标高.Text = ""
        Me.挖填高度.Text = ""
        Me.结构层厚.Text = ""
        Me.挂线高度.Text = ""
        Me.改桩距离.Text = ""
        TextBox1.Text = ""
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' Shows the distances to the neighbouring table rows that the last 边坡计算 run stored.
        MsgBox(断面提示, MsgBoxStyle.OkOnly, "断面提示！")
    End Sub

    ''' <summary>
    ''' Reports both widths and shoulder elevations at a chainage without slope calculation or
    ''' coordinates.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If Me.TextBox6.Text = "" Then
            MsgBox("未输入查询里程！")
            Exit Sub
        End If
        Me.TextBox6.Text = New DataTable().Compute(Me.TextBox6.Text, "") ' 计算表达式

        If Me.偏距.Text = "" Then
            MsgBox("未输入查询偏距！")
            Exit Sub
        End If

        k = Me.TextBox6.Text
        ' The offset is used as typed here, without 基本参数(0), and only its sign matters to 路幅计算.
        m = Me.偏距.Text
        For i = 1 To n2
            If k > dlqk(i) Then
                k = k + dlqk(i) - dlhk(i)
            End If
        Next

        Form1.标高()
        设计标高.Text = Math.Round(gaochen, 3)
        ' As in Button1_Click, the road-width tables take the entered chainage.
        k = Me.TextBox6.Text

        路幅计算()
        TextBox1.Text = "查询为本里程"
        If m > 0 Then
            TextBox1.Text = TextBox1.Text + "右幅：" + vbCrLf
        Else
            TextBox1.Text = TextBox1.Text + "左幅：" + vbCrLf
        End If
        TextBox1.Text = TextBox1.Text + "路基横坡度：" & Math.Round(路基横坡, 4) & vbCrLf


        ' Same lowering of gaochen as in Button1_Click.
        gaochen = gaochen - 1 * 基本参数(3) - 路基横坡 * 基本参数(0)

        路基宽 = 1 * 基本参数(1) + 加宽

        路肩高 = gaochen + (路基宽 - 隔离带 - 路肩宽度) * 路基横坡 + 路肩横坡 * 路肩宽度
        ' The width from 基本参数(1) is labelled cut and the one from 基本参数(2) fill, matching the
        ' choice at 328.
        TextBox1.Text = TextBox1.Text + "挖方路基宽:" + CStr(Math.Round(路基宽, 3)) + "m" + "路肩标高:" + CStr(Math.Round(路肩高, 3)) + vbCrLf

        路基宽 = 1 * 基本参数(2) + 加宽

        路肩高 = gaochen + (路基宽 - 隔离带 - 路肩宽度) * 路基横坡 + 路肩横坡 * 路肩宽度

        TextBox1.Text = TextBox1.Text + "填方路基宽:" + CStr(Math.Round(路基宽, 3)) + "m" + "路肩标高:" + CStr(Math.Round(路肩高, 3)) + vbCrLf

    End Sub
End Class
