''' <summary>
''' Holds six settings shared by the forms: ReadIni loads them from VRay.ini in the current
''' directory, Main picks a window from them, and SaveQuit writes them back and then copies or
''' removes plugin files by them.
''' </summary>
Module Module1
    '设定值 (VRay.ini)
    Public vr_ver As String
    Public max_ver As String
    Public os_ver As String
    Public vray As String
    Public language As String
    Public wareno As String

    <STAThread()> _
    Sub Main()
        ReadIni()

        '有软件编号时显示带网页的窗体
        If wareno <> "" Then
            Application.Run(New Form1)
        Else
            Application.Run(New Form2)
        End If
    End Sub

    '读取设定值
    Sub ReadIni()
        ' Resetting first leaves any key missing from the file empty.
        vr_ver = ""
        max_ver = ""
        os_ver = ""
        vray = ""
        language = ""
        wareno = ""

        For Each line As String In IO.File.ReadAllLines("VRay.ini")
            ' Splitting into at most two parts keeps later '=' in the value, so 'vr_ver =
            ' 1.50=SP2' gives 'vr_ver' and '1.50=SP2'; lines without '=' and unknown keys are
            ' skipped, and a repeated key keeps its last value.
            Dim pair() As String = line.Split(New Char() {"="c}, 2)
            If pair.Length = 2 Then
                Select Case pair(0).Trim()
                    Case "vr_ver" : vr_ver = pair(1).Trim()
                    Case "max_ver" : max_ver = pair(1).Trim()
                    Case "os_ver" : os_ver = pair(1).Trim()
                    Case "vray" : vray = pair(1).Trim()
                    Case "language" : language = pair(1).Trim()
                    Case "wareno" : wareno = pair(1).Trim()
                End Select
            End If
        Next
    End Sub

    '保存设定值并切换插件
    Sub SaveQuit()
        ' Only these six keys are written, so any other lines in the file are dropped.
        IO.File.WriteAllLines("VRay.ini", New String() {"vr_ver=" & vr_ver, "max_ver=" & max_ver, "os_ver=" & os_ver, _
            "vray=" & vray, "language=" & language, "wareno=" & wareno})

        '开启时复制所选语言的插件文件到plugins, 关闭时删除
        For Each file As String In IO.Directory.GetFiles(IO.Path.Combine("VRay", language))
            Dim target As String = IO.Path.Combine("plugins", IO.Path.GetFileName(file))
            ' Only the exact value 'on' copies, overwriting existing files; any other value
            ' deletes the same-named files from plugins.
            If vray = "on" Then
                IO.File.Copy(file, target, True)
            Else
                IO.File.Delete(target)
            End If
        Next
    End Sub
End Module
