''' <summary>
''' The rules the jobs rest on. Expected points come from integrating the curvature of each
''' route step by step, independent of the program's series and Simpson formulas.
''' </summary>
Public Class 规则测试

    <Fact>
    Sub 断链换算往返()
        ' Break 1200 → 1220: stated 1300 is 280 m along the first leg, at 0.02 from 100.
        Dim f1 = 打开项目("交点法示例")
        f1.TextBox1.Text = "3000"
        f1.TextBox2.Text = "5000"
        Assert.Empty(运行(AddressOf f1.Button1.PerformClick))
        窗体.Form2.TextBox1.Text = "1300"
        窗体.Form2.TextBox2.Text = "0"
        Assert.Empty(运行(AddressOf 窗体.Form2.Button1.PerformClick))
        Assert.Equal({"3224", "5168", "105.6", "280"}, {窗体.Form2.TextBox3.Text, 窗体.Form2.TextBox4.Text, 窗体.Form2.TextBox5.Text, 窗体.Form2.TextBox7.Text})
        ' Back from a point 2 m right of it.
        x = 3222.8
        y = 5169.6
        f1.计算桩号()
        Assert.Equal({1300D, 2D}, {k, m})
    End Sub

    <Fact>
    Sub 竖曲线与坡段()
        ' PVI 1800 (stated 1820) at 116, grades +0.02 and -0.01, R 10000: T 150.
        Dim f1 = 打开项目("交点法示例")
        For Each 点 In {({1750D, 114.5D}), ({1850D, 115D}), ({1640D, 112.8D}), ({1960D, 114.4D})}
            k = 点(0)
            f1.标高()
            Assert.Equal(点(1), gaochen)
        Next
    End Sub

    <Fact>
    Sub 交点法直线缓和曲线圆曲线()
        ' IP1 (3400, 5300), R 300, LS 60: ZH at 1399.072, HY 1459.072.
        Dim f1 = 打开项目("交点法示例")
        For Each 点 In {({1450.0, 3359.2453, 5270.9622, 0.7155}), ({1500.0, 3394.1575, 5306.6751, 0.8799})}
            k = 点(0)
            f1.交点法中桩坐标()
            Assert.Equal(点(1), CDbl(c), 3)
            Assert.Equal(点(2), CDbl(d), 3)
            Assert.Equal(点(3), CDbl(w), 3)
        Next
        ' Past HZ (1598.166) the line runs from IP1 toward IP2 (300, 600).
        k = 1700
        f1.交点法中桩坐标()
        Assert.Equal(0.0, CDbl((c - 3400) * 600 - (d - 5300) * 300), 3)
    End Sub

    <Fact>
    Sub 线元积分与反算()
        ' Straight 200, spiral to R 400 over 80, arc 150, spiral 80, straight 300, from 500.
        Dim f1 = 打开项目("线元法示例")
        For Each 点 In {({750.0, 2215.6059, 3126.5333, 0.5672}), ({850.0, 2293.2028, 3189.2201, 0.8031}), ({1100.0, 2421.6368, 3402.4072, 1.1031})}
            k = 点(0)
            f1.线元法积分计算()
            Assert.Equal(点(1), CDbl(c), 2)
            Assert.Equal(点(2), CDbl(d), 2)
            Assert.Equal(点(3), CDbl(w), 3)
        Next
        x = 2293.2028
        y = 3189.2201
        f1.计算桩号()
        Assert.Equal(850D, k)
        Assert.Equal(0D, m)
        ' A point before the start is refused, not searched for without end.
        x = 1900
        y = 2950
        Dim 反算 = Threading.Tasks.Task.Run(AddressOf f1.计算桩号)
        Assert.Throws(Of AggregateException)(Function() 反算.Wait(5000))
    End Sub
End Class
