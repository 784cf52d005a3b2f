Imports Xunit

'窗体测试: 共用一个X连接和工作目录, 放在同一个类中
Public Class SwitcherTests
    ''' <summary>
    ''' Each language folder gets both of these names, so a test can check every file that SaveQuit
    ''' copies or deletes.
    ''' </summary>
    Private ReadOnly PluginFiles() As String = {"vrender.dlr", "vrayobjects.dlo"}

    ''' <summary>
    ''' Holds the version keys and wareno but neither vray nor language, which each test appends;
    ''' the trailing line feed keeps the appended key on its own line.
    ''' </summary>
    Private Const Versions As String = "vr_ver=1.50.SP2" & vbLf & "max_ver=9" & vbLf & "os_ver=32bit" & vbLf & "wareno=7" & vbLf

    '在临时的3dsmax根目录 (VRay\cn, VRay\en 各两个插件文件, 空的plugins) 中读取VRay.ini后运行测试
    Private Sub InMaxRoot(ByVal ini As String, ByVal test As Action)
        Dim root As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(root, "plugins"))
        For Each lang As String In New String() {"cn", "en"}
            IO.Directory.CreateDirectory(IO.Path.Combine(root, "VRay", lang))
            For Each name As String In PluginFiles
                IO.File.WriteAllText(IO.Path.Combine(root, "VRay", lang, name), lang & " " & name)
            Next
        Next
        IO.File.WriteAllText(IO.Path.Combine(root, "VRay.ini"), ini)
        Dim oldDir As String = Environment.CurrentDirectory
        ' Module1 reads and writes VRay.ini, VRay and plugins relative to the current directory,
        ' so it must point at the temporary root while the test runs.
        Environment.CurrentDirectory = root
        Try
            ' Forms are created here without Main, so the shared fields are loaded first.
            ReadIni()
            test()
        Finally
            ' The old directory is restored before root is deleted, so the process is no longer
            ' inside it.
            Environment.CurrentDirectory = oldDir
            IO.Directory.Delete(root, True)
        End Try
    End Sub

    <Fact>
    Public Sub Form1ShowsSettingsOfIni()
        InMaxRoot(Versions & "vray=off" & vbLf & "language=cn" & vbLf,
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
        ' With no wareno or version keys here, ReadIni leaves those fields empty.
        InMaxRoot("vray=on" & vbLf & "language=" & vbLf,
            Sub()
                Using form As New Form2
                    form.Show()
                    Assert.True(form.vray_on.Checked)
                    Assert.True(form.Language_en.Checked)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub Form1ApplySavesChoiceAndCopiesPlugins()
        InMaxRoot(Versions & "vray=off" & vbLf & "language=cn" & vbLf,
            Sub()
                Using form As New Form1
                    form.Show()
                    form.Vray_on.Checked = True
                    form.Language_en.Checked = True
                    ' The checks below read the files only after the form is disposed.
                    form.Button2.PerformClick()
                End Using
                Dim ini() As String = IO.File.ReadAllLines("VRay.ini")
                ' The four keys the form never touched must survive the rewrite next to the two
                ' changed ones.
                For Each line As String In New String() {"vray=on", "language=en", "vr_ver=1.50.SP2", "max_ver=9", "os_ver=32bit", "wareno=7"}
                    Assert.Contains(line, ini)
                Next
                For Each name As String In PluginFiles
                    ' File contents name their source folder, so 'en vrender.dlr' shows the copy
                    ' came from VRay\en.
                    Assert.Equal("en " & name, IO.File.ReadAllText(IO.Path.Combine("plugins", name)))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub Form2OffRemovesPlugins()
        InMaxRoot(Versions & "vray=on" & vbLf & "language=cn" & vbLf,
            Sub()
                For Each name As String In PluginFiles
                    ' Plugins start filled from cn to match the enabled state in the ini, so
                    ' switching off has files to remove.
                    IO.File.Copy(IO.Path.Combine("VRay", "cn", name), IO.Path.Combine("plugins", name))
                Next
                Using form As New Form2
                    form.Show()
                    form.vray_on.Checked = False
                    form.Button2.PerformClick()
                End Using
                Assert.Contains("vray=off", IO.File.ReadAllLines("VRay.ini"))
                Assert.Empty(IO.Directory.GetFiles("plugins"))
            End Sub)
    End Sub
End Class
