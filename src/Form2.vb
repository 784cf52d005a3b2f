''' <summary>
''' Does the same round trip as Form1, without the web page. On load it copies vray and language
''' into the controls over PictureBox1 and sets the title. Button2 copies the controls back, calls
''' SaveQuit, then closes the form.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '窗体及控件的背景透明
        ' Must precede making BackColor transparent; otherwise that assignment throws.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = Color.Transparent

        ' Moving the control onto PictureBox1 lets its transparent BackColor show the picture
        ' beneath instead of the form.
        vray_on.Parent = PictureBox1
        vray_on.BackColor = Color.Transparent

        Language_cn.Parent = PictureBox1
        Language_cn.BackColor = Color.Transparent
        Language_en.Parent = PictureBox1
        Language_en.BackColor = Color.Transparent

        Button2.Parent = PictureBox1
        Button2.BackColor = Color.Transparent

        '显示版本信息
        Me.Text = "V-Ray " & vr_ver & " 中英文双语切换器 for 3dsmax " & max_ver & " " & os_ver & "    by Norneno"


        '切换器开关
        If vray = "on" Then
            vray_on.Checked = True
        Else
            ' Only the exact value "on" ticks vray_on; "off", empty or any other text leaves it
            ' clear.
            vray_on.Checked = False
        End If

        '语言版本
        If language = "cn" Then
            Language_cn.Checked = True
        Else
            Language_en.Checked = True
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '保存设定值
        If vray_on.Checked = True Then
            vray = "on"
        Else
            vray = "off"
        End If

        If Language_cn.Checked = True Then
            language = "cn"
        Else
            language = "en"
        End If

        SaveQuit()
        Close()
    End Sub
End Class
