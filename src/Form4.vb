Public Class Form4

    ''' <summary>
    ''' Appends the section to the tunnel parameter file Form8 reads (sFileName as Form8_Load left
    ''' it): a line 名称,元素个数,偏距 and then one line per element. The name goes into Form8's list.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If TextBox1.Text = "" Then
            MsgBox("请输入断面名称")
            Exit Sub
        End If
        Dim 元素 As New List(Of String)
        For Each 行 As String In TextBox3.Lines
            If 行.Trim() <> "" Then 元素.Add(行.Trim())
        Next
        If 元素.Count = 0 Then
            MsgBox("请输入断面元素：x,y,方位角,起点半径,终点半径,长度")
            Exit Sub
        End If
        If TextBox2.Text = "" Then
            TextBox2.Text = 0
        End If
        Using fws As IO.StreamWriter = New IO.StreamWriter(sFileName, True, System.Text.Encoding.Default)
            fws.WriteLine(TextBox1.Text & "," & 元素.Count & "," & TextBox2.Text)
            For Each 行 As String In 元素
                fws.WriteLine(行)
            Next
        End Using
        Form8.ComboBox2.Items.Add(TextBox1.Text)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
        Form8.Show()
    End Sub
End Class
