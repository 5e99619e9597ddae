''' <summary>
''' Form2 定点放样 and Form3 断面测量 on the 交点法 sample.
''' </summary>
Public Class 放样断面测试
    Const 交点法 = "交点法示例"

    <Fact>
    Sub 定点放样给出坐标方位角平距()
        Dim f1 = 打开项目(交点法)
        f1.ComboBox2.SelectedIndex = f1.ComboBox2.Items.IndexOf("D1")
        ' Button1 on Form1 opens Form2, whose station point is D1.
        Assert.Empty(运行(AddressOf f1.Button1.PerformClick))
        Dim f = 窗体.Form2
        Assert.Equal({"请输入里程"}, 运行(AddressOf f.Button1.PerformClick))
        ' The point Form9 gives for 1100, 5 m right: (3077, 5064), elevation 102. From D1 (3200,
        ' 5300): ΔX -123, ΔY -236, azimuth 180° + atan(236/123) = 242°28'20", distance 266.130.
        f.TextBox1.Text = "1100"
        ' Compute turns "2+3" into 5, which is why TextBox2 is expected to read "5".
        f.TextBox2.Text = "2+3"
        Assert.Empty(运行(AddressOf f.Button1.PerformClick))
        Assert.Equal({"5", "3077", "5064", "102", "242.2820", "266.13"}, {f.TextBox2.Text, f.TextBox3.Text, f.TextBox4.Text, f.TextBox5.Text, f.TextBox6.Text, f.TextBox7.Text})
        ' With the station X cleared, only the station message appears; the design point has
        ' already been shown.
        f1.TextBox1.Text = ""
        Assert.Equal({"请在主界面输入测站点坐标"}, 运行(AddressOf f.Button1.PerformClick))
    End Sub

    <Fact>
    Sub 断面测量反算并保存()
        Dim f1 = 打开项目(交点法)
        Assert.Empty(运行(AddressOf f1.Button4.PerformClick))
        Dim f = 窗体.Form3
        Assert.Equal({"请输入实测X"}, 运行(AddressOf f.Button1.PerformClick))
        f.TextBox1.Text = "3077"
        f.TextBox2.Text = "5064"
        f.TextBox3.Text = "103"
        Assert.Empty(运行(AddressOf f.Button1.PerformClick))
        ' (3077, 5064) is the point Form2 staked out, so reversing it gives 1100 and 5, with 103
        ' lying 1 above 102.
        Assert.Equal({"1100.000", "5", "102", "1"}, {f.TextBox4.Text, f.TextBox5.Text, f.TextBox6.Text, f.TextBox7.Text})
        Dim 保存 = 文件("保存文件", 交点法, "断面测量保存数据.txt")
        保留文件(保存, Sub()
                        Assert.Empty(运行(AddressOf f.Button2.PerformClick))
                        ' EndsWith is used because the line starts with the time of saving.
                        Assert.EndsWith(",1100.000,5,3077,5064,103,102,1", 末行(保存))
                    End Sub)
    End Sub
End Class
