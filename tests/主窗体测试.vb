''' <summary>
''' Drives Form1 through 打开项目, which restarts the forms and picks a sample project. The tests check
''' that each sample sets jsff and the enabled buttons, and that the centre-line routines give known
''' points when the shared k is set beforehand. They also cover filling station coordinates from a
''' point number, appending control points with Button5, and saving settings that the next start
''' restores. Files the tests change are restored by 保留文件, and temporary projects come from 另建项目.
''' </summary>
Public Class 主窗体测试
    Const 交点法 = "交点法示例"
    Const 线元法 = "线元法示例"

    <Fact>
    Sub 载入交点法项目()
        Dim f = 打开项目(交点法)
        Assert.True(f.Button1.Enabled And f.Button2.Enabled And f.Button3.Enabled And f.Button4.Enabled)
        Assert.Equal(1, jsff)
        ' 100 m along the first leg, (3000, 5000) to (3400, 5300): 3000 + 80, 5000 + 60.
        k = 1100
        f.交点法中桩坐标()
        ' The 6 is the number of decimal places compared.
        Assert.Equal(3080.0, CDbl(c), 6)
        Assert.Equal(5060.0, CDbl(d), 6)
    End Sub

    <Fact>
    Sub 载入线元法项目()
        Dim f = 打开项目(线元法)
        Assert.True(f.Button1.Enabled And f.Button4.Enabled)
        Assert.Equal(2, jsff)
        ' 100 m along the first straight from (2000, 3000) at 30°15'30".
        k = 600
        f.线元法积分计算()
        ' 100·cos 30.2583° ≈ 86.376 and 100·sin ≈ 50.390, added to (2000, 3000).
        Assert.Equal(2086.376, CDbl(c), 3)
        Assert.Equal(3050.39, CDbl(d), 3)
    End Sub

    <Fact>
    Sub 测站点号填入坐标()
        Dim f = 打开项目(交点法)
        f.ComboBox2.SelectedIndex = f.ComboBox2.Items.IndexOf("D2")
        Assert.Equal({"3600", "5700", "110"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text})
        ' Another project lists only its own points.
        f.ComboBox1.SelectedIndex = f.ComboBox1.Items.IndexOf(线元法)
        ' Switching project replaces the point list; it does not add to it.
        Assert.Equal({"K1", "K2"}, f.ComboBox2.Items.Cast(Of String).ToArray())
        ' After a project without points, one that has them only as .csv.
        另建项目("无导线", Nothing, Sub() 另建项目("仅csv", "导线点参数.csv", Sub()
                                                                   f = 打开项目("无导线")
                                                                   Assert.Empty(运行(Sub() f.ComboBox1.SelectedIndex = f.ComboBox1.Items.IndexOf("仅csv")))
                                                                   Assert.Empty(运行(Sub() f.ComboBox2.SelectedIndex = f.ComboBox2.Items.IndexOf("D1")))
                                                                   Assert.Equal({"3200", "5300", "102.5"}, {f.TextBox1.Text, f.TextBox2.Text, f.TextBox3.Text})
                                                               End Sub))
    End Sub

    <Fact>
    Sub 保存新点追加导线点()
        Dim f = 打开项目(交点法)
        Dim 导线 = 文件("参数文件", 交点法, "导线点参数.txt")
        保留文件(导线, Sub()
                        f.ComboBox2.Text = "D9"
                        f.TextBox1.Text = "3300"
                        f.TextBox2.Text = "5400"
                        f.TextBox3.Text = "104.2"
                        ' 运行 closes each message box and returns its text, so the whole list of
                        ' messages is compared.
                        Assert.Equal({"已加入新的导线点！"}, 运行(AddressOf f.Button5.PerformClick))
                        Assert.Equal("D9,3300,5400,104.2", 末行(导线))
                        ' A point number already in the file, the one just added too, is refused.
                        f.ComboBox2.Text = "D9"
                        Assert.Equal({"你输入的点号和已有导线点号重复，请重新输入"}, 运行(AddressOf f.Button5.PerformClick))
                        f.TextBox3.Text = ""
                        Assert.Equal({"你还有坐标数据或点号未输入"}, 运行(AddressOf f.Button5.PerformClick))
                        ' Neither refused click wrote a line.
                        Assert.Equal(4, IO.File.ReadAllLines(导线).Length)
                    End Sub)
        ' A project without control points gets the file.
        另建项目("无导线", Nothing, Sub()
                                    f = 打开项目("无导线")
                                    f.ComboBox2.Text = "N1"
                                    f.TextBox1.Text = "3300"
                                    f.TextBox2.Text = "5400"
                                    f.TextBox3.Text = "104.2"
                                    Assert.Equal({"已加入新的导线点！"}, 运行(AddressOf f.Button5.PerformClick))
                                    ' A newly created file begins with the header line.
                                    Assert.Equal({"点号,X,Y,Z", "N1,3300,5400,104.2"}, IO.File.ReadAllLines(文件("参数文件", "无导线", "导线点参数.txt")))
                                End Sub)
    End Sub

    <Fact>
    Sub 保存设置后启动时恢复()
        ' The project opens with 数据方式 set to 输入坐标, so the restore of that setting can be checked
        ' later.
        Dim f = 打开项目(交点法, "输入坐标")
        保留文件(文件("上次设置.xch"), Sub()
                                       f.TextBox1.Text = "3200"
                                       f.ComboBox4.Text = "1.5"
                                       Assert.Empty(运行(AddressOf f.MenuItem1.PerformClick))
                                       ' Passing Nothing leaves 数据方式 as Form1_Load restored it,
                                       ' not the default.
                                       f = 打开项目(交点法, Nothing)
                                       Assert.Equal("输入坐标", f.ComboBox8.Text)
                                       Assert.Equal("3200", f.TextBox1.Text)
                                       Assert.Equal("1.5", f.ComboBox4.Text)
                                   End Sub)
    End Sub
End Class
