Imports System.Reflection

''' <summary>
''' Drives the program's own forms (the My.Forms default instances) as a user would.
''' </summary>
Module 工具
    Public ReadOnly Property 窗体 As 道路速测.My.MyProject.MyForms
        Get
            Return 道路速测.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs one step and closes each message box it opens, returning their texts in order.
    ''' </summary>
    Function 运行(ByVal 步骤 As Action) As List(Of String)
        Dim 消息 As New List(Of String)
        Dim 定时器 As New Timer With {.Interval = 100}
        AddHandler 定时器.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                     If f.GetType().Name = "MessageBoxForm" Then
                                         消息.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                         f.Close()
                                     End If
                                 Next
                             End Sub
        定时器.Start()
        步骤()
        定时器.Dispose()
        Return 消息
    End Function
End Module

Module 项目工具
    ''' <summary>
    ''' Starts the program afresh (new default forms) and picks the named sample project on Form1,
    ''' with 数据方式 set as given (Nothing keeps what Form1_Load restored).
    ''' </summary>
    Function 打开项目(ByVal 项目 As String, Optional ByVal 方式 As String = "输入桩号") As 道路速测.Form1
        窗体.Form2 = Nothing
        窗体.Form3 = Nothing
        窗体.Form4 = Nothing
        窗体.Form8 = Nothing
        窗体.Form9 = Nothing
        窗体.Form1 = Nothing
        Dim f = 窗体.Form1
        Assert.Empty(运行(Sub() f.Show()))
        Assert.Empty(运行(Sub() f.ComboBox1.SelectedIndex = f.ComboBox1.Items.IndexOf(项目)))
        If 方式 IsNot Nothing Then f.ComboBox8.Text = 方式
        Return f
    End Function

    ''' <summary>
    ''' A file beside the program, as the forms name it.
    ''' </summary>
    Function 文件(ByVal ParamArray 部分() As String) As String
        Return IO.Path.Combine({Module1.path}.Concat(部分).ToArray())
    End Function

    ''' <summary>
    ''' Runs a step and then puts the file back as it was, or removes it where there was none.
    ''' </summary>
    Sub 保留文件(ByVal 路径 As String, ByVal 步骤 As Action)
        Dim 原有 = IO.File.Exists(路径)
        Dim 内容 = If(原有, IO.File.ReadAllBytes(路径), Nothing)
        Try
            步骤()
        Finally
            If 原有 Then IO.File.WriteAllBytes(路径, 内容) Else IO.File.Delete(路径)
        End Try
    End Sub

    ''' <summary>
    ''' Runs a step with a copy of the 交点法 sample named 名称 beside the others, its control points
    ''' under the file name given (Nothing: none), and removes the copy afterwards.
    ''' </summary>
    Sub 另建项目(ByVal 名称 As String, ByVal 导线点文件名 As String, ByVal 步骤 As Action)
        Dim 参数 = IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(道路速测.Form1).Assembly.CodeBase).LocalPath), "参数文件")
        Dim 目录 = IO.Path.Combine(参数, 名称)
        Try
            IO.Directory.CreateDirectory(目录)
            For Each 源 In IO.Directory.GetFiles(IO.Path.Combine(参数, "交点法示例"))
                Dim 名 = IO.Path.GetFileName(源)
                If 名 = "导线点参数.txt" Then 名 = 导线点文件名
                If 名 IsNot Nothing Then IO.File.Copy(源, IO.Path.Combine(目录, 名))
            Next
            步骤()
        Finally
            IO.Directory.Delete(目录, True)
            Dim 保存 = IO.Path.Combine(参数, "..", "保存文件", 名称)
            If IO.Directory.Exists(保存) Then IO.Directory.Delete(保存, True)
        End Try
    End Sub

    Function 末行(ByVal 路径 As String) As String
        Return IO.File.ReadAllLines(路径).Last()
    End Function
End Module
