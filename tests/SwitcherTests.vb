Imports Xunit

'窗体测试: 共用一个X连接和工作目录, 放在同一个类中
Public Class SwitcherTests

    '在临时的3dsmax根目录中读取VRay.ini后运行测试
    Private Sub InMaxRoot(ByVal ini As String, ByVal test As Action)
        Dim root As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(root)
        IO.File.WriteAllText(IO.Path.Combine(root, "VRay.ini"), ini)
        Dim oldDir As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = root
        Try
            ReadIni()
            test()
        Finally
            Environment.CurrentDirectory = oldDir
            IO.Directory.Delete(root, True)
        End Try
    End Sub

    <Fact>
    Public Sub Form1ShowsSettingsOfIni()
        InMaxRoot("vr_ver=1.50.SP2" & vbLf & "max_ver=9" & vbLf & "os_ver=32bit" & vbLf & "vray=off" & vbLf & "language=cn" & vbLf & "wareno=7" & vbLf,
            Sub()
                Using form As New Form1
                    form.Show()
                    Assert.False(form.Vray_on.Checked)
                    Assert.True(form.Language_cn.Checked)
                    Assert.Contains("V-Ray 1.50.SP2 ", form.Text)
                    Assert.Contains("3dsmax 9 32bit", form.Text)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Form2ShowsEnglishForEmptyLanguage()
        InMaxRoot("vray=on" & vbLf & "language=" & vbLf,
            Sub()
                Using form As New Form2
                    form.Show()
                    Assert.True(form.vray_on.Checked)
                    Assert.True(form.Language_en.Checked)
                End Using
            End Sub)
    End Sub
End Class
