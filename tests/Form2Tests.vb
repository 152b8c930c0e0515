''' <summary>Job 14 and Form2, the station that follows what is sent on its team's ports.</summary>
Public Class Form2Tests
    ''' <summary>
    ''' Load selects team 0, which binds 7777–7782. Each test closes its station in Finally to free
    ''' those ports for the next test.
    ''' </summary>
    Shared Function Station() As Form2
        Dim f As New Form2
        f.Show()
        Return f
    End Function

    <Fact> Sub ReceiveModeOpensAStationThatFollowsTeamA()
        Dim parent As New Form1
        parent.Show()
        ' The parent disposes itself and leaves exactly one Form2, which Single checks.
        parent.Button5.PerformClick()
        Assert.True(parent.IsDisposed)
        Dim f = Application.OpenForms.OfType(Of Form2).Single()
        Try
            Wire.Send(7777, "田中")
            ' Index 5 sets MinuteSet to 4. Because no count is running, Label1 shows 04 at once.
            Wire.Send(7782, "4")
            Assert.True(Wire.Pump(Function() f.Label1.Text = "04" AndAlso f.TextBox1.Text = "田中"))
            ' "02" maps to "1": A is orange and D is visible. Starting from four minutes, the
            ' first tick shows 03:59.
            Wire.Send(7781, "02")
            Wire.Send(7781, "200")
            Assert.True(Wire.Pump(Function() f.Label1.Text & f.Label2.Text = "0359"))
            Assert.True(f.TextBox4.Visible)
            Assert.Equal(Color.Orange, f.TextBox1.BackColor)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact> Sub LayoutCodesSetTheMembersAndColours()
        Dim f = Station()
        Try
            ' "03" maps to "2": only B is active, with four members.
            Wire.Send(7781, "03")
            Assert.True(Wire.Pump(Function() f.TextBox4.Visible))
            Assert.Equal(9, f.TextBox3.Left)
            Assert.Equal({Color.LightBlue, Color.Orange, Color.LightBlue, Color.LightBlue}, {f.TextBox1.BackColor, f.TextBox2.BackColor, f.TextBox3.BackColor, f.TextBox4.BackColor})
            ' "08" maps to "13": A and C are active, D is hidden and C moves to 46.
            Wire.Send(7781, "08")
            Assert.True(Wire.Pump(Function() Not f.TextBox4.Visible))
            Assert.Equal(46, f.TextBox3.Left)
            Assert.Equal({Color.Orange, Color.LightBlue, Color.Orange}, {f.TextBox1.BackColor, f.TextBox2.BackColor, f.TextBox3.BackColor})
            ' "12" matches no code from 00 to 11 and changes nothing. "100" then shows the station
            ' is still reading and the colours from "08" remain.
            Wire.Send(7781, "12")
            Wire.Send(7781, "100")
            Assert.True(Wire.Pump(Function() f.BackColor = Color.Gold))
            Assert.Equal({Color.Orange, Color.LightBlue, Color.Orange}, {f.TextBox1.BackColor, f.TextBox2.BackColor, f.TextBox3.BackColor})
        Finally
            f.Close()
        End Try
    End Sub

    <Fact> Sub StartPauseResumeAndStop()
        Dim f = Station()
        Try
            Wire.Send(7782, "3")
            Assert.True(Wire.Pump(Function() f.Label1.Text = "03"))
            Wire.Send(7781, "200")
            Assert.True(Wire.Pump(Function() f.Label1.Text & f.Label2.Text = "0259"))
            Wire.Send(7781, "201")
            Assert.True(Wire.Pump(Function() Not f.TimerS.Enabled))
            ' While counting, the minutes are stored but not shown. Stop later shows the stored 7
            ' as 07:00.
            Wire.Send(7782, "7")
            Wire.Pump(Function() False, 0.3)
            Assert.Equal("02", f.Label1.Text)
            Wire.Send(7781, "202")
            Assert.True(Wire.Pump(Function() f.TimerS.Enabled))
            Wire.Send(7781, "203")
            Assert.True(Wire.Pump(Function() Not f.TimerS.Enabled))
            Assert.Equal("07:00", f.Label1.Text & ":" & f.Label2.Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact> Sub WarningAndTurnChangeColours()
        Dim f = Station()
        Try
            Wire.Send(7781, "100")
            Assert.True(Wire.Pump(Function() f.BackColor = Color.Gold))
            Assert.Equal(Color.Red, f.Label2.ForeColor)
            ' With the default five minutes, TurnChange sets 04:59 on red.
            Wire.Send(7781, "101")
            Assert.True(Wire.Pump(Function() f.BackColor = Color.Red))
            Assert.Equal("04:59", f.Label1.Text & ":" & f.Label2.Text)
            ' Four fast ticks later, at 55, the background returns to WhiteSmoke.
            f.TimerS.Interval = 10
            Assert.True(Wire.Pump(Function() f.Label2.Text = "55"))
            Assert.Equal(Color.WhiteSmoke, f.BackColor)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact> Sub TeamCFollowsItsOwnPortsOnly()
        Dim f = Station()
        Try
            ' Team 2 binds 7977–7982, so 7979 is index 2, box C. Nothing listens on 7777 any more,
            ' so box A stays empty.
            f.ComboBox1.SelectedIndex = 2
            Wire.Send(7777, "田中")
            Wire.Send(7979, "佐藤")
            Assert.True(Wire.Pump(Function() f.TextBox3.Text = "佐藤"))
            Wire.Pump(Function() False, 0.2)
            Assert.Equal("", f.TextBox1.Text)
        Finally
            f.Close()
        End Try
    End Sub
End Class
