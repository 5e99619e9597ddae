''' <summary>
''' Form9 路基测量 on the 交点法 sample at 1100: design elevation 102, less 0.7 pavement gives
''' 101.3; crossfall -0.02 over 1 m 隔离带 and 0.75 m shoulder at -0.03. Fill width 12.5 puts the
''' shoulder at 101.0625, cut width 12 at 101.0725. Right slopes have a 6 m first level, left 8 m.
''' </summary>
Public Class 路基测试
    Const 交点法 = "交点法示例"

    Function 打开路基(ByVal 方式 As String) As 道路速测.Form9
        Dim f1 = 打开项目(交点法, 方式)
        Assert.Empty(运行(AddressOf f1.Button3.PerformClick))
        Return 窗体.Form9
    End Function

    Function 按桩号(ByVal 偏距 As String, ByVal 标高 As String) As 道路速测.Form9
        Dim f = 打开路基("输入桩号")
        f.TextBox6.Text = "1100"
        f.偏距.Text = 偏距
        f.TextBox11.Text = 标高
        Assert.Empty(运行(AddressOf f.Button1.PerformClick))
        Return f
    End Function

    <Fact>
    Sub 输入桩号右幅填方()
        Dim f = 按桩号("5", "95")
        ' Fill 6.0625: the 6 m level at 1:1.5 and a 2 m platform, then 0.0625 at 1:1.75.
        Assert.Equal({"3077", "5064", "102", "101.062", "填方总高度", "6.062", "23.609", "外移 18.609米", "上6.22米"},
                     {f.TextBox9.Text, f.TextBox10.Text, f.设计标高.Text, f.路肩标高.Text, f.Label3.Text, f.挖填高度.Text, f.理论宽度.Text, f.改桩距离.Text, f.挂线高度.Text})
        f.TextBox11.Text = ""
        Assert.Equal({"请输入实测标高"}, 运行(AddressOf f.Button1.PerformClick))
    End Sub

    <Fact>
    Sub 输入坐标与输入桩号一致()
        Dim f = 打开路基("输入坐标")
        f.TextBox9.Text = "3077"
        f.TextBox10.Text = "5064"
        f.TextBox11.Text = "95"
        Assert.Empty(运行(AddressOf f.Button1.PerformClick))
        Assert.Equal({"1100.000", "5", "101.062", "23.609"}, {f.TextBox6.Text, f.偏距.Text, f.路肩标高.Text, f.理论宽度.Text})
    End Sub

    <Fact>
    Sub 边坡分左右与填挖()
        ' Left fill: the toe falls on the 8 m level, 12.5 + 6.0625 × 1.5.
        Assert.Equal("21.594", 按桩号("-5", "95").理论宽度.Text)
        ' Cut 8.9275: 12 + 1.2 + 1 before the slopes; left 8 m level, platform, then 0.9275 at
        ' 1:1.25; right 6 m level, platform, then 2.9275 at 1:1.25.
        Dim f = 按桩号("-5", "110")
        Assert.Equal({"挖方总高度", "8.928", "25.359"}, {f.Label3.Text, f.挖填高度.Text, f.理论宽度.Text})
        Assert.Equal("25.859", 按桩号("5", "110").理论宽度.Text)
        ' Fill 31.0625 is more than both levels: the last level takes the 25.0625 left, at 1:1.75.
        Assert.Equal({"67.359", "外移 62.359米"}, {按桩号("5", "70").理论宽度.Text, 窗体.Form9.改桩距离.Text})
    End Sub

    <Fact>
    Sub 边坡参数无此里程()
        Dim 右填方 = 文件("参数文件", 交点法, "右幅填方参数.csv")
        保留文件(右填方, Sub()
                          IO.File.WriteAllLines(右填方, IO.File.ReadAllLines(右填方).Take(2).Concat({"1050,6,1.5,2,20,1.75"}))
                          Dim f = 按桩号("-5", "95")
                          f.偏距.Text = "5"
                          Assert.Equal({"本里程无法计算边坡，请查看边坡参数！"}, 运行(AddressOf f.Button1.PerformClick))
                          Assert.Equal({"", ""}, {f.理论宽度.Text, f.改桩距离.Text})
                      End Sub)
    End Sub

    <Fact>
    Sub 取消本级平台()
        Dim f = 按桩号("-5", "110")
        Assert.True(f.MenuItem2.Enabled)
        ' The 2 m platform and 0.9275 at 1:1.25 give way to 0.9275 more at the first level's 1:1.
        f.MenuItem2.PerformClick()
        Assert.Equal("23.128", f.理论宽度.Text)
        Assert.False(f.MenuItem2.Enabled)
    End Sub

    <Fact>
    Sub 查询本里程()
        Dim f = 打开路基("输入桩号")
        f.TextBox6.Text = "1100"
        f.偏距.Text = "5"
        Assert.Empty(运行(AddressOf f.Button5.PerformClick))
        Assert.Equal("查询为本里程右幅：" & vbCrLf & "路基横坡度：-0.02" & vbCrLf & "挖方路基宽:12m路肩标高:101.072" & vbCrLf & "填方路基宽:12.5m路肩标高:101.062" & vbCrLf, f.TextBox1.Text)
        ' Past the chain break 1200 → 1220 the widths go by the stated chainage: widening 1 m per
        ' 1000 m gives 1.3 at 1300.
        Dim 右路幅 = 文件("参数文件", 交点法, "右路幅参数.csv")
        保留文件(右路幅, Sub()
                          IO.File.WriteAllLines(右路幅, {"里程,加宽,隔离带,横坡,路肩宽", "0,0,1,-0.02,0.75", "5000,5,1,-0.02,0.75"})
                          f = 打开路基("输入桩号")
                          f.TextBox6.Text = "1300"
                          f.偏距.Text = "5"
                          Assert.Empty(运行(AddressOf f.Button5.PerformClick))
                          Assert.Contains("挖方路基宽:13.3m", f.TextBox1.Text)
                      End Sub)
    End Sub

    <Fact>
    Sub 保存追加记录()
        Dim f = 按桩号("5", "95")
        Dim 保存 = 文件("保存文件", 交点法, "路基测量保存数据.txt")
        保留文件(保存, Sub()
                        f.Button2.PerformClick()
                        Assert.Contains(",1100,5,102,3077,5064,95,1100,23.609,101.062,6.062,0,上6.22米,外移 18.609米,按标高计算共2级边坡", IO.File.ReadAllText(保存))
                    End Sub)
    End Sub
End Class
