''' <summary>
''' Button1 turns a chainage and an offset into a stake-out point, then gives its azimuth and
''' distance from the station point. Each text box is first evaluated as an arithmetic expression.
''' The chainage is then mapped past the chain breaks. Form1's elevation routine runs next, followed
''' by whichever centre-line routine jsff selects. Shared variables carry the data between these
''' steps: k and m go in, and c, d, w and gaochen come back. Button4 hides the form and shows Form1.
''' </summary>
Public Class Form2

    ''' <summary>
    ''' Works out the design point at the typed chainage and offset, as Form9 does in 输入桩号, and
    ''' the azimuth and distance to it from the station point on Form1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If TextBox1.Text = "" Then
            MsgBox("请输入里程")
            Exit Sub
        End If
        ' Compute evaluates the text as an expression and writes the result back, so "2+3" becomes
        ' 5.
        TextBox1.Text = New System.Data.DataTable().Compute(TextBox1.Text, "")
        If TextBox2.Text = "" Then
            MsgBox("请输入横偏距")
            Exit Sub
        End If
        TextBox2.Text = New System.Data.DataTable().Compute(TextBox2.Text, "")
        k = Val(TextBox1.Text)
        m = Val(TextBox2.Text)
        ' Each break whose dlqk lies below k moves k onto the continuous scale: with dlqk 1200 and
        ' dlhk 1220, a stated 1300 becomes 1300 + 1200 − 1220 = 1280.
        For i = 1 To n2
            If k > dlqk(i) Then
                k = k + dlqk(i) - dlhk(i)
            End If
        Next
        Form1.标高()
        If Err.Number <> 0 Then
            Err.Clear()
            MsgBox("输入的里程超出线路范围！", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        ' Both routines work from k and leave the centre point in c and d and the direction in w.
        If jsff = 1 Then
            Form1.交点法中桩坐标()
        Else
            Form1.线元法积分计算()
        End If
        ' The offset is taken along w + π/2: on a leg with cosines 0.8 and 0.6, m = 5 adds (−3, 4)
        ' to (3080, 5060), which gives (3077, 5064).
        Dim 放样X As Double = c + m * Math.Cos(w + Math.PI / 2)
        Dim 放样Y As Double = d + m * Math.Sin(w + Math.PI / 2)
        TextBox3.Text = Math.Round(放样X, 3)
        TextBox4.Text = Math.Round(放样Y, 3)
        TextBox5.Text = Math.Round(gaochen, 3)
        TextBox6.Text = ""
        TextBox7.Text = ""
        ' The station check comes after the design point is shown, so that point stays on screen
        ' when coordinates are missing.
        If Form1.TextBox1.Text = "" Or Form1.TextBox2.Text = "" Then
            MsgBox("请在主界面输入测站点坐标")
            Exit Sub
        End If
        Dim dx As Double = 放样X - Val(Form1.TextBox1.Text)
        Dim dy As Double = 放样Y - Val(Form1.TextBox2.Text)
        ' X is the first axis, so Atan2 takes dy before dx, and negative angles are wrapped into 0
        ' to 2π.
        Dim fwj As Double = Math.Atan2(dy, dx)
        If fwj < 0 Then fwj = fwj + 2 * Math.PI
        ' Shown as d.mmss, the form 平面参数 gives azimuths in: 123°45'30" is 123.4530.
        Dim miao As Long = Math.Round(fwj * 180 / Math.PI * 3600)
        ' Rounding to whole seconds can give exactly 360°, which is folded back to 0.
        If miao >= 1296000 Then miao = miao - 1296000
        TextBox6.Text = (miao \ 3600) & "." & Format((miao Mod 3600) \ 60, "00") & Format(miao Mod 60, "00")
        TextBox7.Text = Math.Round(Math.Sqrt(dx ^ 2 + dy ^ 2), 3)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
        Form1.Show()
    End Sub
End Class
