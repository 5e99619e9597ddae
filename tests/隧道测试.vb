''' <summary>
''' Form8 隧道测量 and Form4 定义断面 on the 交点法 sample, section 标准断面: walls 3 m high at ±5 m
''' and a semicircular arch of radius 5 about height 3 on the centre line.
''' </summary>
Public Class 隧道测试
    Const 交点法 = "交点法示例"

    Function 打开隧道(ByVal 方式 As String) As 道路速测.Form8
        Dim f1 = 打开项目(交点法, 方式)
        Assert.Empty(运行(AddressOf f1.Button2.PerformClick))
        Dim f = 窗体.Form8
        Assert.Equal({"标准断面"}, f.ComboBox2.Items.Cast(Of String).ToArray())
        f.ComboBox2.SelectedIndex = 0
        Return f
    End Function

    <Fact>
    Sub 输入桩号计算超欠()
        Dim f = 打开隧道("输入桩号")
        ' 1100 lies on the first leg: centre (3080, 5060), design elevation 102. A point 3 m right
        ' and 6.8 m up is 4.8415 m from the arch centre, so 5 - 4.8415 under the arch.
        f.TextBox1.Text = "1000+100"
        f.TextBox2.Text = "3"
        f.TextBox8.Text = "108.8"
        Assert.Empty(运行(AddressOf f.Button1.PerformClick))
        Assert.Equal({"1100", "3078.2", "5062.4", "102", "6.8", "欠0.159米"}, {f.TextBox1.Text, f.TextBox6.Text, f.TextBox7.Text, f.TextBox4.Text, f.TextBox3.Text, f.TextBox9.Text})
        ' Each empty required field gives its message.
        f.TextBox8.Text = ""
        Assert.Equal({"请输入实测标高"}, 运行(AddressOf f.Button1.PerformClick))
        ' A chainage past the vertical curve data is refused, not worked out from stale values.
        f.TextBox1.Text = "5000"
        f.TextBox8.Text = "108.8"
        Assert.Equal({"输入的里程超出线路范围！"}, 运行(AddressOf f.Button1.PerformClick))
    End Sub

    <Fact>
    Sub 输入坐标计算超欠并保存()
        Dim f = 打开隧道("输入坐标")
        f.TextBox6.Text = "3078.2"
        f.TextBox7.Text = "5062.4"
        f.TextBox8.Text = "108.8"
        Assert.Empty(运行(AddressOf f.Button1.PerformClick))
        Assert.Equal({"1100.000", "3", "欠0.159米"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox9.Text})
        Dim 保存 = 文件("保存文件", 交点法, "隧道超欠保存数据.txt")
        保留文件(保存, Sub()
                        Assert.Empty(运行(AddressOf f.Button2.PerformClick))
                        Assert.EndsWith(",1100.000,3,0,102,3078.2,5062.4,108.8,欠0.159米", 末行(保存))
                    End Sub)
    End Sub

    <Fact>
    Sub 试用版无联机测量()
        Dim f = 打开隧道("联机测量")
        Assert.Equal({"试用版无联机测量功能" & vbCrLf & "如果你喜欢本程序" & vbCrLf & "联系QQ10000001"}, 运行(AddressOf f.Button1.PerformClick))
    End Sub

    <Fact>
    Sub 定义断面后可测量()
        Dim f = 打开隧道("输入桩号")
        Dim 隧道 = 文件("参数文件", 交点法, "隧道参数.csv")
        保留文件(隧道, Sub()
                        Assert.Empty(运行(AddressOf f.MenuItem1.PerformClick))
                        Dim f4 = 窗体.Form4
                        Assert.Equal({"请输入断面名称"}, 运行(AddressOf f4.Button2.PerformClick))
                        ' A wall 4 m up at 2 m left, then a flat roof 4 m across.
                        f4.TextBox1.Text = "方形"
                        Assert.Single(运行(AddressOf f4.Button2.PerformClick))
                        f4.TextBox3.Text = "0,-2,0,0,0,4" & vbCrLf & "4,-2,90,0,0,4" & vbCrLf
                        Assert.Empty(运行(AddressOf f4.Button2.PerformClick))
                        Assert.Equal({"方形,2,0", "0,-2,0,0,0,4", "4,-2,90,0,0,4"}, IO.File.ReadAllLines(隧道).Skip(4).ToArray())
                        Assert.Empty(运行(AddressOf f4.Button4.PerformClick))
                        f.ComboBox2.SelectedIndex = f.ComboBox2.Items.IndexOf("方形")
                        ' 1 m right and 4.3 m up is 0.3 m above the roof.
                        f.TextBox1.Text = "1100"
                        f.TextBox2.Text = "1"
                        f.TextBox8.Text = "106.3"
                        Assert.Empty(运行(AddressOf f.Button1.PerformClick))
                        Assert.Equal("超0.300米", f.TextBox9.Text)
                    End Sub)
    End Sub
End Class
