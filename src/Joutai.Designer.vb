<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Joutai
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoCheck = False
        Me.CheckBox1.Location = New System.Drawing.Point(7, 10)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(110, 22)
        Me.CheckBox1.Text = "文字貼付の有無"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(120, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(300, 18)
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoCheck = False
        Me.CheckBox2.Location = New System.Drawing.Point(7, 36)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(110, 22)
        Me.CheckBox2.Text = "貼付方法"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(120, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(300, 18)
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoCheck = False
        Me.CheckBox3.Location = New System.Drawing.Point(7, 62)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(110, 22)
        Me.CheckBox3.Text = "選択方法"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(120, 65)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(300, 18)
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoCheck = False
        Me.CheckBox4.Location = New System.Drawing.Point(7, 88)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(110, 22)
        Me.CheckBox4.Text = "最前面表示"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(120, 91)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(300, 18)
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoCheck = False
        Me.CheckBox5.Location = New System.Drawing.Point(7, 114)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(110, 22)
        Me.CheckBox5.Text = "対象アプリ"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(120, 117)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(300, 18)
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoCheck = False
        Me.CheckBox6.Location = New System.Drawing.Point(7, 140)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(110, 22)
        Me.CheckBox6.Text = "↑↓キー"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(120, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 18)
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(7, 166)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(413, 20)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(287, 196)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 20)
        Me.Button1.Text = "閉じる"
        '
        'Joutai
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(428, 224)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Joutai"
        Me.Text = "設定内容一覧"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
