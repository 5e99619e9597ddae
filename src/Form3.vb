''' <summary>
''' Button1 evaluates the typed X, Y and Z as expressions. It passes X and Y to Form1.计算桩号 through
''' the shared x and y, and shows the chainage k, offset m and design elevation gaochen that the
''' routine leaves behind. It also shows how far the measured Z lies above that design elevation.
''' Button2 appends the shown values as one timestamped line to the project's save file. Button4
''' returns to Form1.
''' </summary>
Public Class Form3

    ''' <summary>
    ''' Places a measured ground point against the route, as Form9 does in 输入坐标: chainage,
    ''' offset, design elevation and the point's height above it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If TextBox1.Text = "" Then
            MsgBox("请输入实测X")
            Exit Sub
        End If
        TextBox1.Text = New System.Data.DataTable().Compute(TextBox1.Text, "")
        If TextBox2.Text = "" Then
            MsgBox("请输入实测Y")
            Exit Sub
        End If
        TextBox2.Text = New System.Data.DataTable().Compute(TextBox2.Text, "")
        If TextBox3.Text = "" Then
            MsgBox("请输入实测Z")
            Exit Sub
        End If
        TextBox3.Text = New System.Data.DataTable().Compute(TextBox3.Text, "")
        ' The text is converted implicitly on assignment; 计算桩号 reads the point only from these
        ' shared variables.
        x = TextBox1.Text
        y = TextBox2.Text
        Call Form1.计算桩号()
        ' An error from any step since the start, including a failed Compute, ends up in this
        ' single coordinate message.
        If Err.Number <> 0 Then
            Err.Clear()
            MsgBox("输入的坐标位数不匹配！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        TextBox4.Text = Math.Round(k, 3)
        TextBox5.Text = Math.Round(m, 3)
        TextBox6.Text = Math.Round(gaochen, 3)
        ' A positive result means the point lies above design: 103 − 102 = 1.
        TextBox7.Text = Math.Round(Val(TextBox3.Text) - gaochen, 3)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' True opens the file for appending; lujing selects the project's folder under 保存文件.
        Using fws As IO.StreamWriter = New IO.StreamWriter(path + "\保存文件\" + lujing + "\断面测量保存数据.txt", True, System.Text.Encoding.Default)
            Dim ss As String = Now.ToString("M月dd日HH时mm分")
            ' The fields are time, chainage, offset, X, Y, Z, design elevation and difference, in
            ' the same order a reader of this file expects.
            fws.WriteLine(ss & "," & TextBox4.Text & "," & TextBox5.Text & "," & TextBox1.Text & "," & TextBox2.Text & "," & TextBox3.Text & "," & TextBox6.Text & "," & TextBox7.Text)
        End Using
        ' A failure to open or write the file is reported here instead of stopping the program.
        If Err.Number <> 0 Then
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, "出错提示！")
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
        Form1.Show()
    End Sub
End Class
