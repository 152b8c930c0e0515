Public Class Form2
    Dim MinuteSet As Int16 = 5 'タイマーにセットする時間
    Dim MinuteLeft As Int16 = 0 'タイマーに残っている時間(分)
    Dim SecondCount As Int16 = 0 '秒数のカウンター
    Dim Counting As Boolean = False '"200"から"203"までの間、一時停止中も含む
    Dim udpClients() As UdpClient = {} 'Port1～Port6の受信ソケット
    Dim Port1 As Integer = 7777 '入力者Aの入力ポート番号、Port2～Port6はその後に続く
    '━━━━━入力者の色設定━━━━━
    Dim ActiveCl As Color = Color.Orange '入力中の色
    Dim NonactiveCl As Color = Color.LightBlue '待機中の色
    ''' <summary>
    ''' The active boxes (1 = A … 4 = D) for each layout code "00"–"11", as Form1's ChangeBkColor
    ''' sends them.
    ''' </summary>
    Dim Layouts() As String = {"12", "34", "1", "2", "3", "4", "12", "23", "13", "1", "2", "3"}

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.ForeColor = Color.Black
        TextBox1.BackColor = ActiveCl
        TextBox2.BackColor = ActiveCl
        TextBox3.BackColor = NonactiveCl
        TextBox4.BackColor = NonactiveCl
        ComboBox1.SelectedIndex = 0
        TimerR.Enabled = True
    End Sub
    Private Sub Form2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ClosePorts()
    End Sub
    Private Sub ClosePorts()
        For Each udp As UdpClient In udpClients
            udp.Close()
        Next
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Team index n listens on 7777 + 100n to 7782 + 100n, as Form1 sends.
        ClosePorts()
        Port1 = 7777 + 100 * ComboBox1.SelectedIndex
        udpClients = New UdpClient(5) {}
        For i As Integer = 0 To 5
            udpClients(i) = New UdpClient(Port1 + i)
        Next
    End Sub
    Private Sub TimerR_Tick(sender As Object, e As EventArgs) Handles TimerR.Tick
        ' Polls on the UI thread. Poll, unlike Available, also sees an empty text.
        Dim remoteEP As IPEndPoint = Nothing
        For i As Integer = 0 To udpClients.Length - 1
            Do While udpClients(i).Client.Poll(0, SelectMode.SelectRead)
                ShowMsg(System.Text.Encoding.UTF8.GetString(udpClients(i).Receive(remoteEP)), i)
            Loop
        Next
    End Sub
    Private Sub ShowMsg(ByVal RcvMsg As String, ByVal Index As Integer)
        Dim boxes() As TextBox = {TextBox1, TextBox2, TextBox3, TextBox4}
        If Index < 4 Then '入力者A～Dの入力内容
            boxes(Index).Text = RcvMsg
        ElseIf Index = 5 Then '分の設定
            MinuteSet = Val(RcvMsg)
            If Not Counting Then
                Label1.Text = Format(MinuteSet, "00")
            End If
        Else
            CodeMsg(RcvMsg)
        End If
    End Sub
    Private Sub CodeMsg(ByVal Code As String)
        Select Case Code
            Case "100" '残り30秒
                Label2.ForeColor = Color.Red
                BackColor = Color.Gold
            Case "101" '交代
                TurnChange()
                ' Restarting lines the next tick up with the parent's, so a tick of this station's
                ' that was still due does not count 59 down to 58 at once.
                TimerS.Enabled = False
                TimerS.Enabled = True
            Case "200" '開始
                Counting = True
                MinuteLeft = MinuteSet
                SecondCount = 0
                ShowTime()
                TimerS.Enabled = True
            Case "201" '一時停止
                TimerS.Enabled = False
            Case "202" '再開
                TimerS.Enabled = True
            Case "203" '停止
                Counting = False
                TimerS.Enabled = False
                BackColor = Color.WhiteSmoke
                Label2.ForeColor = Color.Black
                MinuteLeft = MinuteSet
                SecondCount = 0
                ShowTime()
            Case Else '"00"～"11"は入力者の配置、それ以外は無視する
                For Layout As Integer = 0 To 11
                    If Format(Layout, "00") = Code Then
                        ChangeBkColor(Layout)
                    End If
                Next
        End Select
    End Sub
    Private Sub ChangeBkColor(ByVal Layout As Integer)
        Dim boxes() As TextBox = {TextBox1, TextBox2, TextBox3, TextBox4}
        For i As Integer = 0 To 3
            If Layouts(Layout).Contains(CStr(i + 1)) Then
                boxes(i).BackColor = ActiveCl
            Else
                boxes(i).BackColor = NonactiveCl
            End If
        Next
        ' Codes 00–05 are for four members, 06–11 for three, as CheckBox3 sets Form1.
        TextBox4.Visible = Layout < 6
        TextBox3.Left = If(Layout < 6, 9, 46)
    End Sub
    Private Sub TurnChange()
        ' Where Form1 stands after its wrap: (MinuteSet-1):59 on a red background.
        MinuteLeft = MinuteSet - 1
        SecondCount = 59
        BackColor = Color.Red
        ShowTime()
    End Sub
    Private Sub ShowTime()
        Label1.Text = Format(MinuteLeft, "00")
        Label2.Text = Format(SecondCount, "00")
    End Sub
    Private Sub TimerS_Tick(sender As Object, e As EventArgs) Handles TimerS.Tick
        SecondCount -= 1 '秒数のカウントを-1する
        If SecondCount = 55 Then
            BackColor = Color.WhiteSmoke
        ElseIf SecondCount = 0 Then
            Label2.ForeColor = Color.Black
            BackColor = Color.WhiteSmoke
        End If
        If SecondCount < 0 Then
            MinuteLeft -= 1
            SecondCount = 59
        End If
        If MinuteLeft < 0 Then '親の"101"より先に時間が切れた時
            TurnChange()
        Else
            ShowTime()
        End If
    End Sub
End Class
