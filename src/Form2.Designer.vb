<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Language_en = New System.Windows.Forms.RadioButton
        Me.Language_cn = New System.Windows.Forms.RadioButton
        Me.vray_on = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(634, 118)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'Language_en
        '
        Me.Language_en.AutoSize = True
        Me.Language_en.ForeColor = System.Drawing.Color.Yellow
        Me.Language_en.Location = New System.Drawing.Point(424, 66)
        Me.Language_en.Name = "Language_en"
        Me.Language_en.Size = New System.Drawing.Size(59, 16)
        Me.Language_en.TabIndex = 10
        Me.Language_en.Text = "英文版"
        Me.Language_en.UseVisualStyleBackColor = True
        '
        'Language_cn
        '
        Me.Language_cn.AutoSize = True
        Me.Language_cn.CausesValidation = False
        Me.Language_cn.ForeColor = System.Drawing.Color.Yellow
        Me.Language_cn.Location = New System.Drawing.Point(424, 44)
        Me.Language_cn.Name = "Language_cn"
        Me.Language_cn.Size = New System.Drawing.Size(107, 16)
        Me.Language_cn.TabIndex = 9
        Me.Language_cn.Text = "顶渲简体中文版"
        Me.Language_cn.UseVisualStyleBackColor = True
        '
        'vray_on
        '
        Me.vray_on.AutoSize = True
        Me.vray_on.BackColor = System.Drawing.Color.Transparent
        Me.vray_on.ForeColor = System.Drawing.Color.Yellow
        Me.vray_on.Location = New System.Drawing.Point(405, 22)
        Me.vray_on.Name = "vray_on"
        Me.vray_on.Size = New System.Drawing.Size(78, 16)
        Me.vray_on.TabIndex = 8
        Me.vray_on.Text = "开启V-Ray"
        Me.vray_on.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.ForeColor = System.Drawing.Color.Yellow
        Me.Button2.Location = New System.Drawing.Point(519, 83)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 23)
        Me.Button2.TabIndex = 12
        Me.Button2.Text = "应用并退出"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 118)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Language_en)
        Me.Controls.Add(Me.Language_cn)
        Me.Controls.Add(Me.vray_on)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(640, 150)
        Me.MinimumSize = New System.Drawing.Size(640, 150)
        Me.Name = "Form2"
        Me.Text = "Form2"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Language_en As System.Windows.Forms.RadioButton
    Friend WithEvents Language_cn As System.Windows.Forms.RadioButton
    Friend WithEvents vray_on As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
