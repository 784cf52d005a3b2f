' Shows the switcher settings held in the shared variables vray and language, and saves any
' changes. On load the form ticks its controls from those values and builds its title from the
' version variables. Button2 writes the ticks back, calls SaveQuit, then closes the form.
Imports System.Drawing.Text '导入绘图工具包

Public Class Form1
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '窗体及控件的背景透明
        ' Must be set before BackColor is made transparent below; otherwise that assignment
        ' throws.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = Color.Transparent
        ' A transparent BackColor shows the parent's surface, so each control is moved onto
        ' PictureBox1 first to let the picture show through.
        Vray_on.Parent = Me.PictureBox1
        Vray_on.BackColor = Color.Transparent
        Language_cn.Parent = Me.PictureBox1
        Language_cn.BackColor = Color.Transparent
        Language_en.Parent = Me.PictureBox1
        Language_en.BackColor = Color.Transparent
        Button2.Parent = Me.PictureBox1
        Button2.BackColor = Color.Transparent

        '显示版本信息
        Me.Text = "V-Ray " & vr_ver & " 中英文双语切换器 for 3dsmax " & max_ver & " " & os_ver & "    by Norneno"


        '切换器开关
        If vray = "on" Then
            Vray_on.Checked = True
        Else
            Vray_on.Checked = False
        End If

        '语言版本
        If language = "cn" Then
            Language_cn.Checked = True
        Else
            ' Any language value other than "cn", empty included, checks Language_en.
            Language_en.Checked = True
        End If

        '链接网站
        WebBrowser1.Navigate("http://downloads.example/main/e/tp/dl/index.php?wareno=" & wareno)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '保存设定值
        If Vray_on.Checked = True Then
            vray = "on"

        Else
            vray = "off"
        End If

        If Language_cn.Checked = True Then
            language = "cn"
        Else
            language = "en"
        End If

        ' SaveQuit runs only after both values are assigned; for example, a ticked Language_cn
        ' saves "cn", otherwise "en".
        SaveQuit()
        Close()
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub
End Class
