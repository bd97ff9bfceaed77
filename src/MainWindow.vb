' Runs a fake launcher whose buttons show joke messages, and turns the first close request into a
' hidden countdown. The sixth button or the first close request makes the window invisible,
' off-screen and topmost, then starts CountTimer. The timer's first tick brings the window back
' with the countdown labels, and later ticks count down until a message appears. The closeState
' field gates MainWindow_Closing: 0 hides the window instead of closing it, 1 and 2 cancel the
' close, and only 3, set when the count reaches zero, lets the form close.
Partial Class MainWindow

    ''' <summary>
    ''' countdownShown is False until the first tick reveals the countdown; after that each tick
    ''' counts down one second.
    ''' </summary>
    Dim countdownShown As Boolean
    ''' <summary>
    ''' Close gate read by MainWindow_Closing: 0 before hiding, 1 while hidden, 2 during the
    ''' countdown, 3 once closing is allowed.
    ''' </summary>
    Dim closeState As Byte = 0

    <STAThread()> Public Shared Sub Main()
        Application.Run(New MainWindow)
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "メインルーチン"
    '-------------------------------メインルーチンはここから終ります-------------------------------
    Private Sub CountTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountTimer.Tick
        If countdownShown = False Then
            ' The interval is changed while the timer is stopped, so later ticks come once per
            ' second whatever the first delay was.
            CountTimer.Enabled = False
            CountTimer.Interval = 1000
            Me.Opacity = 100
            Me.ShowInTaskbar = True
            CountTimer.Enabled = True
            ' Moves the window back from the off-screen point used while it was hidden.
            Me.Location = New Point(0, 0)
            Me.StartPosition = FormStartPosition.WindowsDefaultLocation
            Me.LauncherLable.Visible = False
            Me.LauncherButton1.Visible = False
            Me.LauncherButton2.Visible = False
            Me.LauncherButton3.Visible = False
            Me.LauncherButton4.Visible = False
            Me.LauncherButton5.Visible = False
            Me.LauncherButton6.Visible = False
            Me.MessageLable.Visible = True
            Me.CountdownLable.Visible = True
            Me.CountLable.Visible = True
            Me.SecLable.Visible = True
            Me.MessageGroupBox.Visible = True
            Me.MessageGroupLable.Visible = True
            countdownShown = True
            ' From here on, close requests are refused with an error message until the count
            ' finishes.
            closeState = 2
        ElseIf countdownShown = True Then
            Dim CL As Byte
            ' Reads the current count from the label text itself, so the starting number is
            ' whatever the label holds. For example, 3 becomes 2, then 1, then 0, which ends the
            ' countdown.
            CL = Val(Me.CountLable.Text)
            Me.CountLable.Text = CL - 1
            If Me.CountLable.Text = 0 Then
                ' Stopping the timer first keeps another tick from decrementing past zero.
                CountTimer.Enabled = False
                Me.TopMost = False
                MsgBox("これは5分前あなたが終了させた" & vbCrLf & "妙なランチャーの隠しジョークです。" & vbCrLf & "結構びっくりしました？", MsgBoxStyle.Information, "すいません。")
                closeState = 3
                ' Restoring the control box lets the user close the window now that closeState is
                ' 3.
                Me.ControlBox = True
            End If
        End If
    End Sub
#End Region

#Region "ランチャーボタンたち"
    '------------------------------ここからランチャーボタンたちのプログラムが開始されます------------------------------
    Private Sub LauncherButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LauncherButton1.Click
        MsgBox("メモ帳なら100円均一の手帳を使おう。")
    End Sub

    Private Sub LauncherButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LauncherButton2.Click
        MsgBox("絵はノートに描こう。")
    End Sub

    Private Sub LauncherButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LauncherButton3.Click
        MsgBox("IEってインスタントエビフライの略？")
    End Sub

    Private Sub LauncherButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LauncherButton4.Click
        MsgBox("電源をぶち抜けっ！")
    End Sub

    Private Sub LauncherButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LauncherButton5.Click
        MsgBox("おやすみなさいませ。")
    End Sub

    Private Sub LauncherButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LauncherButton6.Click
        ' Uses the same hiding steps as the first close request in MainWindow_Closing. Both set
        ' closeState to 1, so further close attempts are silently cancelled until the timer's
        ' first tick.
        Me.TopMost = True
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(-800, -800)
        CountTimer.Enabled = True
        Me.Text = "EndWindows"
        closeState = 1
    End Sub
#End Region

#Region "FormClose"
    '------------------------------ここからはＯｋボタンが押された時にフォームを閉じようとする時の動作です------------------------------
    Private Sub MainWindow_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If closeState = 0 Then
            ' The first close attempt hides the window rather than closing it.
            e.Cancel = True
            Me.TopMost = True
            Me.Opacity = 0
            Me.ShowInTaskbar = False
            Me.StartPosition = FormStartPosition.Manual
            Me.Location = New Point(-800, -800)
            CountTimer.Enabled = True
            Me.Text = "EndWindows"
            closeState = 1
        ElseIf closeState = 1 Then
            e.Cancel = True
        ElseIf closeState = 2 Then
            e.Cancel = True
            MsgBox("終了できません。", MsgBoxStyle.Critical, "EndWindows")
        ElseIf closeState = 3 Then
            e.Cancel = False
        End If
    End Sub
#End Region
End Class
