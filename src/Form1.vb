' Runs a turn-rotation countdown for three or four typists and broadcasts its state over UDP so
' each typist's station can follow it. TimerS counts down MinuteSet minutes per turn; each time it
' runs out, TurnState advances and ChangeBkColor recolors the text boxes for the new turn, sends a
' two-digit layout code on Port5 and pushes each box's text to its typist's port through
' synctyper. Start, pause, resume, stop, the half-minute warning and the turn change also send
' three-digit event codes on Port5, and minute changes go out on Port6. Every send goes through
' SendMsg, which lazily creates one shared UdpClient that is closed when the form closes or hands
' over to Form2.
Imports System.Net.Sockets

Public Class Form1
    Dim MinuteSet As Int16 = 5 'タイマーにセットする時間
    Dim MinuteLeft As Int16 = 0 'タイマーに残っている時間(分)
    ''' <summary>
    ''' Runs from 59 down to 0 within a minute; the tick handler briefly drives it to -1 to trigger
    ''' a minute rollover.
    ''' </summary>
    Dim SecondCount As Int16 = 0 '秒数のカウンター
    ''' <summary>
    ''' Only ever increases in the shown code; the active typists are chosen from it by Mod 2 or Mod
    ''' Members, so it never needs resetting.
    ''' </summary>
    Dim TurnState As Integer = 0 '0表示でどの入力者に順番が回ったか管理する
    Dim Coop As Int16 = 2 '1で単独入力 2で連携入力
    ''' <summary>
    ''' Either 3 or 4, set by CheckBox3; ChangeBkColor only handles these two values.
    ''' </summary>
    Dim Members As Int16 = 3 '入力者数
    ''' <summary>
    ''' Created on first send and shared by all sends and callbacks until closed.
    ''' </summary>
    Dim udpClient As UdpClient = Nothing
    '-------------------------------------------------------
    Dim Port1 As Integer = 7777 '入力者Aの入力ポート番号
    Dim Port2 As Integer = 7778 '入力者Bの入力ポート番号
    Dim Port3 As Integer = 7779 '入力者Cの入力ポート番号
    Dim Port4 As Integer = 7780 '入力者Dの入力ポート番号
    ''' <summary>
    ''' Receives the layout codes "00"–"11" and the event codes "100"–"203".
    ''' </summary>
    Dim Port5 As Integer = 7781 '入力者A～Dへの色操作情報（色）の送信ポート番
    Dim Port6 As Integer = 7782 '入力者A～Dへの色操作情報（カウンターセット
    '━━━━━入力者の色設定━━━━━
    Dim ActiveCl As Color = Color.Orange '入力中の色
    Dim NonactiveCl As Color = Color.LightBlue '待機中の色
    '----タイマーセットをするための時間を計測する-----
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim staTime As Int16
        Dim nowTime As Int16
        ' Times are compared as HHmm integers, so 09:45 becomes 945 and fits Int16 because the
        ' maximum is 2359.
        nowTime = Int16.Parse(Now.ToString("HHmm"))
        staTime = Int16.Parse(StartTimePicker1.Value.ToString("HHmm"))
        ' With a start time of 09:30 (930), a tick at 09:45 (945) starts the countdown and disarms
        ' this timer, so it fires only once.
        If staTime <= nowTime Then '開始時刻が現在時刻以下なら
            StartBtn()
            Timer1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shifts all six ports together by one 100-port channel step, keeping their spacing intact.
    ''' </summary>
    Private Sub ChngUpCh()
        Port1 += 100
        Port2 += 100
        Port3 += 100
        Port4 += 100
        Port5 += 100
        Port6 += 100
    End Sub

    Private Sub ChngDnCh()
        Port1 -= 100
        Port2 -= 100
        Port3 -= 100
        Port4 -= 100
        Port5 -= 100
        Port6 -= 100
    End Sub
    ''' <summary>
    ''' Sends all four boxes, including the fourth when it is hidden, each to its own typist's port.
    ''' </summary>
    Private Sub synctyper()
        SendMsg(TextBox1.Text, Port1)
        SendMsg(TextBox2.Text, Port2)
        SendMsg(TextBox3.Text, Port3)
        SendMsg(TextBox4.Text, Port4)
    End Sub
    ''' <summary>
    ''' Example: TurnState 5 with three members in paired mode gives 5 Mod 3 = 2, so boxes 1 and 3
    ''' turn active and "08" is sent; every branch ends by resyncing the box texts.
    ''' </summary>
    Private Sub ChangeBkColor() 'タイプする人によって入力エリアの色を切り替える
        If Members = 4 Then
            If Coop = 2 Then
                ' With four typists in paired mode only two pairs exist, so the modulus is fixed
                ' at 2 instead of Members.
                Select Case TurnState Mod 2 '連携入力で４人
                    Case 0 '0の時は1,2
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = NonactiveCl
                        TextBox4.BackColor = NonactiveCl
                        SendMsg("00", Port5)
                    Case 1 '1の時は3,4
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = ActiveCl
                        TextBox4.BackColor = ActiveCl
                        SendMsg("01", Port5)
                End Select
            ElseIf Coop = 1 Then
                Select Case TurnState Mod Members '単独入力で４人
                    Case 0 '0の時は1
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = NonactiveCl
                        TextBox4.BackColor = NonactiveCl
                        SendMsg("02", Port5)
                    Case 1
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = NonactiveCl
                        TextBox4.BackColor = NonactiveCl
                        SendMsg("03", Port5)
                    Case 2
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = ActiveCl
                        TextBox4.BackColor = NonactiveCl
                        SendMsg("04", Port5)
                    Case 3
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = NonactiveCl
                        TextBox4.BackColor = ActiveCl
                        SendMsg("05", Port5)
                End Select
            End If
        ElseIf Members = 3 Then
            If Coop = 2 Then
                Select Case TurnState Mod Members '連携入力で３人
                    Case 0 '0の時は1,2
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = NonactiveCl
                        SendMsg("06", Port5)
                    Case 1 '1の時は2,3
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = ActiveCl
                        SendMsg("07", Port5)
                    Case 2 '2の時は1,3
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = ActiveCl
                        SendMsg("08", Port5)
                End Select
            ElseIf Coop = 1 Then
                Select Case TurnState Mod Members '単独入力で３人
                    Case 0 '0の時は1
                        TextBox1.BackColor = ActiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = NonactiveCl
                        SendMsg("09", Port5)
                    Case 1
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = ActiveCl
                        TextBox3.BackColor = NonactiveCl
                        SendMsg("10", Port5)
                    Case 2
                        TextBox1.BackColor = NonactiveCl
                        TextBox2.BackColor = NonactiveCl
                        TextBox3.BackColor = ActiveCl
                        SendMsg("11", Port5)
                End Select
            End If
        End If
        synctyper()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.ForeColor = Color.Black
        Button2.Enabled = False
        ' Matches what ChangeBkColor would produce for the starting state of three typists, paired
        ' mode and TurnState 0.
        TextBox1.BackColor = ActiveCl
        TextBox2.BackColor = ActiveCl
        TextBox3.BackColor = NonactiveCl
        TextBox4.BackColor = NonactiveCl
        ' Selecting an index raises SelectedIndexChanged, which resets the ports to channel 0.
        ComboBox1.SelectedIndex = 0
    End Sub
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If udpClient IsNot Nothing Then
            udpClient.Close()
        End If
    End Sub
    Private Sub SendMsg(ByVal TxtMsg As String, ByVal TgtPort As Integer)
        Dim sendBytes() As Byte = System.Text.Encoding.UTF8.GetBytes(TxtMsg)
        'ソケット作成
        If udpClient Is Nothing Then
            udpClient = New UdpClient()
        End If
        'データ送信
        udpClient.BeginSend(sendBytes, sendBytes.Length, _
                If(Environment.GetEnvironmentVariable("UNITIMER_ADDRESS"), "255.255.255.255"), TgtPort, AddressOf SendCallback, udpClient)
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The picker is enabled only while CheckBox1 is checked, so this branch arms a scheduled
        ' start instead of starting now.
        If StartTimePicker1.Enabled = True Then
            Timer1.Enabled = True
            Button1.Enabled = False
        Else
            StartBtn()
        End If
        synctyper()
    End Sub
    ''' <summary>
    ''' Receives the shared client as the async state; a send that completes after the client was
    ''' closed lands in the ObjectDisposedException branch.
    ''' </summary>
    Private Sub SendCallback(ByVal ar As IAsyncResult)
        Dim udp As UdpClient = DirectCast(ar.AsyncState, UdpClient)
        Try
            'データ送信を終了する
            udp.EndSend(ar)
        Catch ex As SocketException
            'エラーが発生した時
            Console.WriteLine("送信エラー({0}/{1})", _
                ex.Message, ex.ErrorCode)
        Catch ex As ObjectDisposedException
            'すでに閉じている時
            Console.WriteLine("Socketは閉じられています。")
        End Try
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ResumeBtn()
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        StopBtn()
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        NextBtn()
    End Sub
    ''' <summary>
    ''' Example with MinuteSet 5 after a start: 05:00 ticks to 04:59; at 00:00 the next tick wraps
    ''' to 04:59 again and passes the turn, so each turn lasts MinuteSet minutes.
    ''' </summary>
    Private Sub TimerS_Tick(sender As Object, e As EventArgs) Handles TimerS.Tick
        SecondCount -= 1 '秒数のカウントを-1する
        ' A wrap sets the counter to 59 and turns the form red; four ticks later the count reaches
        ' 55 and the red flash is cleared.
        If SecondCount = 55 Then
            BackColor = Color.WhiteSmoke
        End If
        If SecondCount < 0 Then '秒数のカウントがマイナスになったら
            MinuteLeft -= 1 '分のカウントをマイナス１する
            SecondCount = 59 '秒をとりあえず1分にする
            If MinuteLeft < 0 Then '分のカウントがマイナスになったら
                MinuteLeft = MinuteSet - 1 '分をもう１度今の値にセットする
                TurnState += 1 '指名することで分のカウントが戻るのだが表示が消えるのでそれを管理
                BackColor = Color.Red
                ChangeBkColor()
                SendMsg("101", Port5)
            End If
            Label1.Text = Format(MinuteLeft, "00")
        End If
        Label2.Text = Format(SecondCount, "00")
    End Sub
    Private Sub Label2_TextChanged(sender As Object, e As EventArgs) Handles Label2.TextChanged
        '数字の色を秒数に応じて変更する
        If SecondCount = 30 And MinuteLeft = 0 Then
            Label2.ForeColor = Color.Red
            BackColor = Color.Gold
            SendMsg("100", Port5)
        ElseIf SecondCount = 0 Then
            Label2.ForeColor = Color.Black
            BackColor = Color.WhiteSmoke
        End If
    End Sub
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        ' The control allows 1–20, so the value fits Int16. A change made while running or paused
        ' applies only at the next wrap or stop, so until then the minutes left stay shown.
        MinuteSet = NumericUpDown1.Value
        ' Button2 is disabled only when the countdown is stopped, so the minute display is
        ' refreshed only then.
        If Button2.Enabled = False Then
            Label1.Text = Format(MinuteSet, "00")
        End If
        SendMsg(MinuteSet.ToString, Port6)
    End Sub
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            Members = 4
            TextBox4.Visible = True
            TextBox4.Enabled = True
            ' Moves TextBox3 to the left position used in the four-box layout and back to 46 for
            ' three boxes.
            TextBox3.Left = 9
        Else
            Members = 3
            TextBox4.Visible = False
            TextBox4.Enabled = False
            TextBox3.Left = 46
        End If
        ' TurnState is kept, so the active typist can jump: in solo mode, TurnState 5 points to
        ' box 3 with three members (5 Mod 3 = 2) but to box 2 with four (5 Mod 4 = 1).
        ChangeBkColor()
    End Sub
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Coop = 1
        Else
            Coop = 2
        End If
        ChangeBkColor()
    End Sub
    Private Sub StartBtn() '開始ボタンを押したときの挙動
        Label1.Text = Format(MinuteSet, "00") '分の数字を設定値にする
        ' Reuses the current SecondCount, which is 0 after load or stop, so the first tick
        ' immediately rolls into the first minute.
        Label2.Text = Format(SecondCount, "00") '秒の数字をスタートのカウントにする
        MinuteLeft = MinuteSet '分を設定値にする
        TimerS.Enabled = True
        ' Button5 leaves this form, so it is locked while the countdown runs and unlocked again by
        ' StopBtn.
        Button5.Enabled = False
        ChangeBkColor()
        Button2.Enabled = True
        Button1.Enabled = False
        SendMsg("200", Port5)
    End Sub
    Private Sub ResumeBtn() '一時停止ボタン/再開ボタンを押したときの挙動
        ' Pausing keeps MinuteLeft and SecondCount, so resuming continues from the same point.
        If TimerS.Enabled = True Then
            TimerS.Enabled = False
            Button2.Text = "再開"
            SendMsg("201", Port5)
        Else
            TimerS.Enabled = True
            Button2.Text = "一時停止"
            SendMsg("202", Port5)
        End If
    End Sub
    Private Sub StopBtn()
        BackColor = Color.WhiteSmoke
        Button2.Text = "一時停止"
        TimerS.Enabled = False '秒数を数えるタイマーを停止する
        Button5.Enabled = True
        MinuteLeft = MinuteSet '分数の残りを分数の設定と一緒にする
        Label1.Text = Format(MinuteLeft, "00") '分を設定された数字にする(停止状態にする)
        SecondCount = 0 '秒数のカウントを0にする
        Label2.Text = Format(SecondCount, "00") '秒を00にする
        Button2.Enabled = False
        Button1.Enabled = True
        ' TurnState is not reset, so the colors and the resent layout code still show whoever had
        ' the last turn.
        ChangeBkColor()
        SendMsg("203", Port5)
        ' Also cancels a pending scheduled start armed by Button1.
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Passes the turn without touching MinuteLeft or SecondCount, so the countdown keeps running
    ''' from where it was.
    ''' </summary>
    Private Sub NextBtn()
        TurnState += 1 '指名することで分のカウントが戻るのだが表示が消えるのでそれを管理
        ChangeBkColor()
    End Sub
    Private Sub TurnStateAdd(ByVal addnum As String)
        ' Takes effect only after the first turn change; CInt throws on text that is not numeric.
        If TurnState > 0 Then
            TurnState = CInt(addnum) - 1
        End If
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The socket is closed before the form is, so callbacks from sends still in flight land in
        ' the ObjectDisposedException branch.
        If udpClient IsNot Nothing Then
            udpClient.Close()
        End If
        Dim f2 As New Form2
        f2.Show()
        Me.Close()
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        '現在のポート値を初期値に戻す
        Port1 = 7777
        Port2 = 7778
        Port3 = 7779
        Port4 = 7780
        Port5 = 7781
        Port6 = 7782
        ' Each index adds 100 per step to the default ports; index 3 gives Port1 8077 and Port5
        ' 8081, and any index above 6 keeps the defaults.
        Select Case ComboBox1.SelectedIndex
            Case 0
            Case 1
                ChngUpCh()
            Case 2
                ChngUpCh()
                ChngUpCh()
            Case 3
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
            Case 4
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
            Case 5
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
            Case 6
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
                ChngUpCh()
        End Select
    End Sub

    Private Sub 色設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 色設定ToolStripMenuItem.Click
        '入力中色設定
        Dim ColorDialog1 As New ColorDialog
        ColorDialog1.Color = ActiveCl
        ' Limits the dialog to its basic palette; a canceled dialog keeps the old color, but the
        ' boxes and layout code are still reapplied.
        ColorDialog1.AllowFullOpen = False
        ColorDialog1.SolidColorOnly = False
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ActiveCl = ColorDialog1.Color
        End If
        ChangeBkColor()
    End Sub

    Private Sub 待機中色設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 待機中色設定ToolStripMenuItem.Click
        '待機中色設定
        Dim ColorDialog1 As New ColorDialog
        ColorDialog1.Color = NonactiveCl
        ColorDialog1.AllowFullOpen = False
        ColorDialog1.SolidColorOnly = False
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NonactiveCl = ColorDialog1.Color
        End If
        ChangeBkColor()
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' The button caption changes only while stopped, so a running countdown keeps its caption.
        If CheckBox1.Checked = True Then
            StartTimePicker1.Enabled = True
            If TimerS.Enabled = False Then
                Button1.Text = "予約"
            End If
        ElseIf CheckBox1.Checked = False Then
            StartTimePicker1.Enabled = False
            If TimerS.Enabled = False Then
                Button1.Text = "開始"
            End If
        End If
    End Sub
End Class
