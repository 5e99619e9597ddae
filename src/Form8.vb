' Checks a measured tunnel point against a design cross-section, reports overbreak or underbreak,
' and draws the section. Form8_Load fills ComboBox2 with section names from the parameter file.
' Picking a name loads that section's elements into the sd arrays, which every later calculation
' reads. Button1 turns the entered point into a lateral offset and a height above design
' elevation, using Form1 routines. 计算桩号 then finds the nearest point on the section outline and 绘图
' plots the outline and the point. 线元法积分计算 and 辛普生公式 share k, i, w, c, d, r and the curvatures
' through variables not declared in them, so k must be set before either is called.
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.IO.Ports
Public Class Form8
    Public sdx() As Double      '断面设计坐标
    Public sdy() As Double
    Public sdfw() As Double     '断面实测方位角
    Public sdr1() As Double
    Public sdr2() As Double
    ''' <summary>
    ''' Element lengths; sdxyk and sdxyzd hold each element's running start and end distance along
    ''' the outline.
    ''' </summary>
    Public sdxyc() As Double
    Public sdxyk() As Double
    Public sdxyzd() As Double
    ''' <summary>
    ''' Value added to the lateral offset to move between the route centreline and the section's own
    ''' origin (m = offset + sdpj, offset = m - sdpj).
    ''' </summary>
    Public sdpj As Double
    ''' <summary>
    ''' Index of the last element, so the outline runs from 0 to sdxyzd(sdxygs).
    ''' </summary>
    Public sdxygs As Integer
    Public max As Double
    Public pst1 As Double
    Public pst2 As Double
    Public pst3 As Double
    Public pst4 As Double
    Public pst5 As Double
    Public pst6 As Double
    Public pst7 As Double
    ''' <summary>
    ''' Screen x of lateral offset zero; pst1 and pst2 are the measured point's height and offset in
    ''' section units.
    ''' </summary>
    Public pst8 As Double
    Public pst9 As Double
    Public pst10 As Double
    Public pst11 As Double
    Public Sub 绘图()
        ' One x/y pair for distance 0, each whole unit up to the end, and the exact end. For a
        ' length of 12.5 that gives 14 points, indexes 0 to 27.
        Dim 断面点(2 * Int(sdxyzd(sdxygs)) + 3) As Double
        Dim bmp As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim p As New Pen(Color.Red, 2)
        g.Clear(Color.FromArgb(128, 128, 255))
        ' Element start at distance 0.
        k = 0
        Call 线元法积分计算()
        断面点(0) = c
        断面点(1) = d
        ' max ends as the largest of pst1 and every c, so the top of the drawing sits 10 px below
        ' the image top. Screen y is height flipped.
        If c > max Then
            max = c
        End If
        Dim d1 As Double
        For d1 = 1 To Int(sdxyzd(sdxygs))
            k = d1
            Call 线元法积分计算()
            断面点(d1 * 2) = c
            断面点(d1 * 2 + 1) = d
            If c > max Then
                max = c
            End If
        Next
        ' Adds the exact end, because the loop only reaches whole units.
        k = sdxyzd(sdxygs)
        Call 线元法积分计算()
        断面点(UBound(断面点) - 1) = c
        断面点(UBound(断面点)) = d
        If c > max Then
            max = c
        End If
        Dim d3 As Integer
        For d3 = 2 To UBound(断面点) Step 2
            ' c is height and d is lateral offset. With scale 14 and max 5, a point with c = 3
            ' lands 10 + 2 * 14 = 38 px from the top.
            g.DrawLine(p, CSng(pst5 + 断面点(d3 - 1) * Val(TextBox5.Text)), CSng(10 + (max - 断面点(d3 - 2)) * Val(TextBox5.Text)), CSng(pst5 + 断面点(d3 + 1) * Val(TextBox5.Text)), CSng(10 + (max - 断面点(d3)) * Val(TextBox5.Text)))
        Next
        p.Color = Color.Lime
        ' A 10 px cross at the measured point.
        g.DrawLine(p, CSng(pst5 + pst2 * Val(TextBox5.Text) - 5), CSng(10 + (max - pst1) * Val(TextBox5.Text)), CSng(pst5 + pst2 * Val(TextBox5.Text) + 5), CSng(10 + (max - pst1) * Val(TextBox5.Text)))
        g.DrawLine(p, CSng(pst5 + pst2 * Val(TextBox5.Text)), CSng(10 + (max - pst1) * Val(TextBox5.Text) - 5), CSng(pst5 + pst2 * Val(TextBox5.Text)), CSng(10 + (max - pst1) * Val(TextBox5.Text) + 5))
        PictureBox1.Image = bmp
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' A header line has name, element count and sdpj. It is followed by count rows of start x,
        ' start y, bearing in degrees, start radius, end radius and length.
        Using myReader As New IO.StreamReader(sFileName, System.Text.Encoding.Default)
            '//打开一个数据流阅读器
            n6 = 0
            Do
                al = myReader.ReadLine()
                '//读取第1行数据，并赋给字符串变量al
                If al = "" Then        '//如果读取失败，则系统关闭阅读器
                    myReader.Close()
                    Exit Do
                End If
                hang = Split(al, ",")
                If hang(0) = ComboBox2.Text Then
                    sdpj = Val(hang(2))
                    ' A count of 3 gives sdxygs = 2.
                    sdxygs = Val(hang(1)) - 1
                    ' ReDim zeroes the arrays, so sdxyk(0) stays 0.
                    ReDim sdx(sdxygs), sdy(sdxygs), sdfw(sdxygs), sdr1(sdxygs), sdr2(sdxygs), sdxyc(sdxygs), sdxyk(sdxygs), sdxyzd(sdxygs)
                    For n5 As Integer = 0 To sdxygs
                        al = myReader.ReadLine()
                        hang = Split(al, ",")
                        sdx(n5) = hang(0)
                        sdy(n5) = hang(1)
                        sdfw(n5) = hang(2)
                        sdr1(n5) = hang(3)
                        sdr2(n5) = hang(4)
                        sdxyc(n5) = hang(5)
                        If n5 > 0 Then
                            ' Lengths 3 and 4 give starts 0 and 3 and ends 3 and 7.
                            sdxyk(n5) = sdxyk(n5 - 1) + sdxyc(n5 - 1)
                        End If
                        sdxyzd(n5) = sdxyk(n5) + sdxyc(n5)
                    Next
                    myReader.Close()
                    '//关闭阅读器
                    Exit Do
                End If
                ' Only lines that do not match the name count, so the search gives up after 1001
                ' such lines or at the first empty line.
                n6 = n6 + 1
            Loop Until n6 > 1000
        End Using
    End Sub

    Sub 计算桩号()
        Dim s As Double
        ' Starts the search at the middle of the outline.
        k = sdxyzd(sdxygs) / 2
Loop1:
        Call 线元法积分计算()
        ' Projects the vector from the current outline point to the measured point onto the
        ' tangent w. k then moves by that amount until the step is no more than 0.0005.
        s = (Val(TextBox2.Text) - d) * Math.Cos(w - Math.PI / 2) - (Val(TextBox8.Text) - Val(TextBox4.Text) - c) * Math.Sin(w - Math.PI / 2)
        k = k + s
        ' A runaway k means there is no foot of perpendicular within the outline. TextBox9 is
        ' cleared and the search stops.
        If k < -5 Or k > sdxyzd(sdxygs) + 10 Then
            TextBox9.Text = ""
            MsgBox("无法计算此数据" & vbCrLf & "测点离断面太远" & vbCrLf & "或者断面为封闭环形造成无法反算", MsgBoxStyle.OkOnly, "数据提示！")
            Exit Sub
        End If
        If Math.Abs(s) > 0.0005 Then
            GoTo Loop1
        End If
        k = Math.Round(k, 3)
        ' Signed normal distance from the outline to the point, less the allowance in ComboBox1.
        m = (Val(TextBox8.Text) - Val(TextBox4.Text) - c) * Math.Sin(w) - (Val(TextBox2.Text) - d) * Math.Cos(w) - Val(ComboBox1.Text)
        ' Positive is reported as 超 (beyond the outline), otherwise as 欠.
        If m > 0 Then
            TextBox9.Text = "超" & Math.Round(Math.Abs(m), 3) & "米"
        Else
            TextBox9.Text = "欠" & Math.Round(Math.Abs(m), 3) & "米"
        End If
    End Sub
    Sub 线元法积分计算()
        Dim b, d0 As Decimal 'b为上次c值，d0为上次d值
        ' i is left at the matching element for 辛普生公式. If no element contains k, c, d and w keep
        ' their previous values.
        For i = 0 To sdxygs
            If k >= sdxyk(i) And k <= sdxyzd(i) Then
                ' A radius of 0 means a straight element with zero curvature.
                If sdr1(i) = 0 Then
                    起点曲率 = 0
                Else
                    起点曲率 = 1 / sdr1(i)
                End If
                If sdr2(i) = 0 Then
                    终点曲率 = 0
                Else
                    终点曲率 = 1 / sdr2(i)
                End If
                w = sdfw(i) * Math.PI / 180
                等分数 = 2
                ' Starts Simpson's rule with 2 intervals and doubles them until c changes by no
                ' more than 0.05 and d by no more than 0.001.
                Call 辛普生公式()
Loopa:
                等分数 = 等分数 * 2
                b = c
                d0 = d
                Call 辛普生公式()
                If Math.Abs(c - b) > 0.05 Or Math.Abs(d - d0) > 0.001 Then
                    GoTo Loopa
                End If
                ' Richardson step for Simpson's rule: its error falls 16-fold per halving, hence
                ' the 1/15.
                c = c + (c - b) / 15
                d = d + (d - d0) / 15
                ' Leaves w as the tangent direction at k, which 计算桩号 needs.
                w = r
                Exit Sub
            End If
        Next
    End Sub
    Sub 辛普生公式()
        n = 0
        p = 0
        o = 0
        q = 0
        s = 0
        For n = 1 To 等分数
            ' h is twice the interval width, so b = n * h / 2 is the distance from the element
            ' start.
            h = 2 * (k - sdxyk(i)) / 等分数
            b = n * h / 2
            v = (终点曲率 - 起点曲率) * 0.5 / sdxyc(i)
            ' Curvature varies linearly from start to end along the element, so the direction is
            ' the start bearing plus κ1·b + (κ2 − κ1)·b²/(2L).
            r = w + (起点曲率 * b + v * b ^ 2)
            ' Even n, which includes the last point, go to the weight-2 sums and odd n go to the
            ' weight-4 sums.
            If Int(n / 2) = n / 2 Then
                o = o + Math.Cos(r)
                p = p + Math.Sin(r)
            Else
                q = q + Math.Cos(r)
                s = s + Math.Sin(r)
            End If
        Next
        ' The last point was added with weight 2, so one cos(r) is subtracted to give it Simpson's
        ' weight of 1. The start point is cos(w).
        c = sdx(i) + h * (Math.Cos(w) + 4 * q + 2 * o - Math.Cos(r)) / 6
        d = sdy(i) + h * (Math.Sin(w) + 4 * s + 2 * p - Math.Sin(r)) / 6
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ComboBox2.Text = "" Then
            MsgBox("请先选择测量的断面名称！", MsgBoxStyle.OkOnly, "操作提示！")
            Exit Sub
        End If
        ' From here on, errors are skipped. Err.Number is checked after Form1.计算桩号, after
        ' Form1.标高 and at the end.
        On Error Resume Next
        If Form1.ComboBox8.Text = "联机测量" Then
            MsgBox("试用版无联机测量功能" & vbCrLf & "如果你喜欢本程序" & vbCrLf & "联系QQ10000001", MsgBoxStyle.YesNo + MsgBoxStyle.AbortRetryIgnore, "注册提示！")
            Exit Sub
        End If
        If Form1.ComboBox8.Text = "输入坐标" Then
            If TextBox6.Text = "" Then
                MsgBox("请输入实测X")
                Exit Sub
            End If
            ' DataTable.Compute lets the box hold an expression such as 100+2.5, which is replaced
            ' by its result.
            TextBox6.Text = New System.Data.DataTable().Compute(TextBox6.Text, "")
            If TextBox7.Text = "" Then
                MsgBox("请输入实测Y")
                Exit Sub
            End If
            TextBox7.Text = New System.Data.DataTable().Compute(TextBox7.Text, "")
            If TextBox8.Text = "" Then
                MsgBox("请输入实测Z")
                Exit Sub
            End If
            TextBox8.Text = New System.Data.DataTable().Compute(TextBox8.Text, "")
            x = TextBox6.Text
            y = TextBox7.Text
            ' Reads k and m as the station and lateral offset this call produces; TextBox2 gets
            ' the offset minus sdpj.
            Call Form1.计算桩号()
            If Err.Number <> 0 Then
                MsgBox("输入的坐标位数不匹配！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            TextBox1.Text = Math.Round(k, 3)
            TextBox10.Text = Math.Round(m, 3)
            TextBox2.Text = Math.Round(m - sdpj, 3)
        End If
        If Form1.ComboBox8.Text = "输入桩号" Then   '正反
            If TextBox1.Text = "" Then
                MsgBox("请输入里程")
                Exit Sub
            End If
            TextBox1.Text = New System.Data.DataTable().Compute(TextBox1.Text, "")
            If TextBox2.Text = "" Then
                MsgBox("请输入横偏距")
                Exit Sub
            End If
            TextBox2.Text = New System.Data.DataTable().Compute(TextBox2.Text, "")
            If TextBox8.Text = "" Then
                MsgBox("请输入实测标高")
                Exit Sub
            End If
            TextBox8.Text = New System.Data.DataTable().Compute(TextBox8.Text, "")
            k = Val(TextBox1.Text)
            m = Val(TextBox2.Text) + sdpj
            TextBox10.Text = Math.Round(m, 3)
            ' For each pair whose first value k exceeds, k moves by the difference of the pair.
            For i = 1 To n2
                If k > dlqk(i) Then
                    k = k + dlqk(i) - dlhk(i)
                End If
            Next
            Call Form1.标高()
            If Err.Number <> 0 Then
                MsgBox("输入的里程超出线路范围！", MsgBoxStyle.OkOnly, "提示")
                Exit Sub
            End If
            ' jsff chooses which Form1 routine yields the centreline point c, d and direction w.
            If jsff = 1 Then
                Call Form1.交点法中桩坐标()
            Else
                Call Form1.线元法积分计算()
            End If
            ' Measured coordinates are the centreline point moved m along the direction w + 90°.
            TextBox6.Text = Math.Round(c + m * Math.Cos(w + Math.PI / 2), 3)
            TextBox7.Text = Math.Round(d + m * Math.Sin(w + Math.PI / 2), 3)
            '                           跟设计相反是加    
        End If

        If ComboBox1.Text = "" Then
            ComboBox1.Text = 0
        End If
        ' gaochen is the design elevation; TextBox3 is the measured height above it.
        TextBox4.Text = Math.Round(gaochen, 3)
        TextBox3.Text = Math.Round((Val(TextBox8.Text) - gaochen), 3)
        ' This overwrites k with the distance along this form's outline.
        Call 计算桩号()
        pst1 = Val(TextBox3.Text)
        pst2 = Val(TextBox2.Text)
        ' Seeds the drawing's top so the measured point stays in view even above the outline.
        max = pst1
        Call 绘图()
        If Err.Number <> 0 Then
            TextBox9.Text = ""
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, "出错提示！")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Appends one line per save under the current project folder.
        Using fws As IO.StreamWriter = New IO.StreamWriter(path + "\保存文件\" + lujing + "\隧道超欠保存数据.txt", True, System.Text.Encoding.Default)
            Dim ss As String = Now.ToString("M月dd日HH时mm分")
            ' Timestamp followed by the station, offset, allowance, design elevation, X, Y, Z and
            ' result.
            fws.WriteLine(ss & "," & TextBox1.Text & "," & TextBox2.Text & "," & ComboBox1.Text & "," & TextBox4.Text & "," & TextBox6.Text & "," & TextBox7.Text & "," & TextBox8.Text & "," & TextBox9.Text) '//向流中写入数据
        End Using
        '//关闭流写对象
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, "出错提示！")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
        Form1.Show()
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        Form4.Show()
    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The picture box fills the form to the right of Label9 and below its top.
        pst7 = Label9.Location.X + Label9.Width + 5
        pst8 = Label9.Location.Y
        pst9 = Me.Size.Height
        pst10 = Me.Size.Width

        ' Drawing scale in pixels per unit, from the form width: 480 px gives 14.
        TextBox5.Text = Int(7 * pst10 / 240)
        PictureBox1.Width = pst10 - pst7
        PictureBox1.Height = pst9 - pst8
        PictureBox1.Location = New Point(pst7, pst8)
        pst5 = pst10 / 2 - pst7 / 2 - 30
        ' The .csv file is used if present, otherwise the .txt file.
        sFileName = path + "\参数文件\" + lujing + "\隧道参数.csv"
        Dim fi = New IO.FileInfo(sFileName)
        If fi.Exists = False Then
            sFileName = path + "\参数文件\" + lujing + "\隧道参数.txt"
            Dim fi1 = New IO.FileInfo(sFileName)
            If fi1.Exists = False Then
                MsgBox("未找到隧道参数文件，请查看参数文件夹下有无：隧道参数.txt,或者：隧道参数.csv")
                Exit Sub
            End If
        End If
        Using myReader As New IO.StreamReader(sFileName, System.Text.Encoding.Default)
            '//打开一个数据流阅读器
            n6 = 0
            Do
                al = myReader.ReadLine()
                '//读取第1行数据，并赋给字符串变量al
                If al = "" Then        '//如果读取失败，则系统关闭阅读器
                    myReader.Close()
                    Exit Do
                End If
                hang = Split(al, ",")
                ' Only three-field lines are section headers; element rows have six fields.
                If UBound(hang) = 2 Then
                    ComboBox2.Items.Add(hang(0))
                End If
                n6 = n6 + 1
            Loop Until n6 > 1000
        End Using

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Me.Close()
        Form1.Close()
    End Sub
End Class
