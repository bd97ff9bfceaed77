Partial Class MainWindow
    Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents CountTimer As System.Windows.Forms.Timer
    Friend WithEvents CountLable As System.Windows.Forms.Label
    Friend WithEvents CountdownLable As System.Windows.Forms.Label
    Friend WithEvents SecLable As System.Windows.Forms.Label
    Friend WithEvents MessageGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MessageGroupLable As System.Windows.Forms.Label
    Friend WithEvents LauncherButton2 As System.Windows.Forms.Button
    Friend WithEvents LauncherLable As System.Windows.Forms.Label
    Friend WithEvents LauncherButton5 As System.Windows.Forms.Button
    Friend WithEvents MessageLable As System.Windows.Forms.Label
    Friend WithEvents LauncherButton1 As System.Windows.Forms.Button
    Friend WithEvents LauncherButton3 As System.Windows.Forms.Button
    Friend WithEvents LauncherButton4 As System.Windows.Forms.Button
    Friend WithEvents LauncherButton6 As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MainWindow))
        Me.MessageLable = New System.Windows.Forms.Label
        Me.CountdownLable = New System.Windows.Forms.Label
        Me.CountLable = New System.Windows.Forms.Label
        Me.SecLable = New System.Windows.Forms.Label
        Me.MessageGroupBox = New System.Windows.Forms.GroupBox
        Me.MessageGroupLable = New System.Windows.Forms.Label
        Me.CountTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LauncherButton2 = New System.Windows.Forms.Button
        Me.LauncherLable = New System.Windows.Forms.Label
        Me.LauncherButton5 = New System.Windows.Forms.Button
        Me.LauncherButton1 = New System.Windows.Forms.Button
        Me.LauncherButton3 = New System.Windows.Forms.Button
        Me.LauncherButton4 = New System.Windows.Forms.Button
        Me.LauncherButton6 = New System.Windows.Forms.Button
        Me.MessageGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'MessageLable
        '
        Me.MessageLable.Location = New System.Drawing.Point(8, 8)
        Me.MessageLable.Name = "MessageLable"
        Me.MessageLable.Size = New System.Drawing.Size(168, 40)
        Me.MessageLable.TabIndex = 0
        Me.MessageLable.Text = "Windowsはカウント終了後に強制終了されます。すぐに保存していないプログラムを保存して下さい。"
        Me.MessageLable.Visible = False
        '
        'CountdownLable
        '
        Me.CountdownLable.Location = New System.Drawing.Point(8, 64)
        Me.CountdownLable.Name = "CountdownLable"
        Me.CountdownLable.Size = New System.Drawing.Size(80, 16)
        Me.CountdownLable.TabIndex = 1
        Me.CountdownLable.Text = "強制終了まで："
        Me.CountdownLable.Visible = False
        '
        'CountLable
        '
        Me.CountLable.Location = New System.Drawing.Point(88, 64)
        Me.CountLable.Name = "CountLable"
        Me.CountLable.Size = New System.Drawing.Size(24, 16)
        Me.CountLable.TabIndex = 2
        Me.CountLable.Text = "120"
        Me.CountLable.Visible = False
        '
        'SecLable
        '
        Me.SecLable.Location = New System.Drawing.Point(112, 64)
        Me.SecLable.Name = "SecLable"
        Me.SecLable.Size = New System.Drawing.Size(16, 16)
        Me.SecLable.TabIndex = 3
        Me.SecLable.Text = "秒"
        Me.SecLable.Visible = False
        '
        'MessageGroupBox
        '
        Me.MessageGroupBox.Controls.Add(Me.MessageGroupLable)
        Me.MessageGroupBox.Location = New System.Drawing.Point(8, 88)
        Me.MessageGroupBox.Name = "MessageGroupBox"
        Me.MessageGroupBox.Size = New System.Drawing.Size(168, 88)
        Me.MessageGroupBox.TabIndex = 4
        Me.MessageGroupBox.TabStop = False
        Me.MessageGroupBox.Text = "メッセージ"
        Me.MessageGroupBox.Visible = False
        '
        'MessageGroupLable
        '
        Me.MessageGroupLable.Location = New System.Drawing.Point(16, 16)
        Me.MessageGroupLable.Name = "MessageGroupLable"
        Me.MessageGroupLable.Size = New System.Drawing.Size(144, 64)
        Me.MessageGroupLable.TabIndex = 0
        Me.MessageGroupLable.Text = "今後ともこの強制終了プログラムは一日一回程度起動します。そこ都度保存していないプログラムを保存してください。"
        Me.MessageGroupLable.Visible = False
        '
        'CountTimer
        '
        Me.CountTimer.Interval = 300000
        '
        'LauncherButton2
        '
        Me.LauncherButton2.Location = New System.Drawing.Point(104, 64)
        Me.LauncherButton2.Name = "LauncherButton2"
        Me.LauncherButton2.Size = New System.Drawing.Size(72, 24)
        Me.LauncherButton2.TabIndex = 6
        Me.LauncherButton2.Text = "ペイント"
        '
        'LauncherLable
        '
        Me.LauncherLable.Location = New System.Drawing.Point(8, 8)
        Me.LauncherLable.Name = "LauncherLable"
        Me.LauncherLable.Size = New System.Drawing.Size(168, 40)
        Me.LauncherLable.TabIndex = 7
        Me.LauncherLable.Text = "おかしなランチャーソフトです。ボタンを押すと押したボタンに表示されてるプログラムを起動できます。"
        '
        'LauncherButton5
        '
        Me.LauncherButton5.Location = New System.Drawing.Point(8, 144)
        Me.LauncherButton5.Name = "LauncherButton5"
        Me.LauncherButton5.Size = New System.Drawing.Size(72, 24)
        Me.LauncherButton5.TabIndex = 8
        Me.LauncherButton5.Text = "寝る"
        '
        'LauncherButton1
        '
        Me.LauncherButton1.Location = New System.Drawing.Point(8, 64)
        Me.LauncherButton1.Name = "LauncherButton1"
        Me.LauncherButton1.Size = New System.Drawing.Size(72, 24)
        Me.LauncherButton1.TabIndex = 9
        Me.LauncherButton1.Text = "メモ帳"
        '
        'LauncherButton3
        '
        Me.LauncherButton3.Location = New System.Drawing.Point(8, 104)
        Me.LauncherButton3.Name = "LauncherButton3"
        Me.LauncherButton3.Size = New System.Drawing.Size(72, 24)
        Me.LauncherButton3.TabIndex = 10
        Me.LauncherButton3.Text = "IE"
        '
        'LauncherButton4
        '
        Me.LauncherButton4.Location = New System.Drawing.Point(104, 104)
        Me.LauncherButton4.Name = "LauncherButton4"
        Me.LauncherButton4.Size = New System.Drawing.Size(72, 24)
        Me.LauncherButton4.TabIndex = 11
        Me.LauncherButton4.Text = "電源を切る"
        '
        'LauncherButton6
        '
        Me.LauncherButton6.Location = New System.Drawing.Point(104, 144)
        Me.LauncherButton6.Name = "LauncherButton6"
        Me.LauncherButton6.Size = New System.Drawing.Size(72, 24)
        Me.LauncherButton6.TabIndex = 12
        Me.LauncherButton6.Text = "終了"
        '
        'MainWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(184, 182)
        Me.Controls.Add(Me.LauncherButton6)
        Me.Controls.Add(Me.LauncherButton4)
        Me.Controls.Add(Me.LauncherButton3)
        Me.Controls.Add(Me.LauncherButton1)
        Me.Controls.Add(Me.LauncherButton5)
        Me.Controls.Add(Me.LauncherLable)
        Me.Controls.Add(Me.LauncherButton2)
        Me.Controls.Add(Me.MessageGroupBox)
        Me.Controls.Add(Me.SecLable)
        Me.Controls.Add(Me.CountLable)
        Me.Controls.Add(Me.CountdownLable)
        Me.Controls.Add(Me.MessageLable)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(192, 216)
        Me.MinimumSize = New System.Drawing.Size(192, 216)
        Me.Name = "MainWindow"
        Me.Text = "ランチャー"
        Me.MessageGroupBox.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
