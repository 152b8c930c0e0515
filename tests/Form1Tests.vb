''' <summary>Jobs 1–13 and 15 of Form1, the parent, driven through its own controls; job 14 is in Form2Tests.</summary>
Public Class Form1Tests
    ''' <summary>
    ''' TheStartOpensTheParentAndSendsTheMinutes launches this file through mono from the test
    ''' assembly's base directory, so the built program has to sit beside the tests.
    ''' </summary>
    Const Exe As String = "UniSwapTimer4membersIP56.exe"

    <Fact> Sub TheStartOpensTheParentAndSendsTheMinutes()
        Using wire As New Wire(7782)
            Dim p = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Exe) & """") With {.UseShellExecute = False})
            Try
                ' Take blocks until "5" arrives on 7782, the sixth port of team A (7777 + 5),
                ' which Form2 reads as the minute setting. Contains tolerates anything received
                ' before it.
                Assert.Contains("5", wire.Take(7782, "5"))
                ' False means the process is still running three seconds later; the Finally kills
                ' it so no parent window outlives the test.
                Assert.False(p.WaitForExit(3000))
            Finally
                p.Kill()
            End Try
        End Using
    End Sub

    <Fact> Sub StartSendsTheLayoutTheTextsAndCountsDown()
        ' Both listeners are bound before the form opens: 7777 is box A's text port (index 0) and
        ' 7781 is index 4, the port Form2 hands to CodeMsg.
        Using wire As New Wire(7777, 7781), f As New Form1
            f.Show()
            f.TextBox1.Text = "あ"
            f.Button1.PerformClick()
            ' Take returns all that 7781 got up to "200", so the exact array pins the order:
            ' layout "06" comes before the start code. Layouts maps "06" to "12", meaning A and B
            ' are active with three members.
            Assert.Equal({"06", "200"}, wire.Take(7781, "200"))
            Assert.Contains("あ", wire.Take(7777, "あ"))
            Assert.False(f.Button1.Enabled OrElse f.Button5.Enabled)
            Assert.True(f.Button2.Enabled)
            ' The default of five minutes, one tick after 05:00, reads 04 and 59.
            Assert.True(Wire.Pump(Function() f.Label1.Text & f.Label2.Text = "0459"))
        End Using
    End Sub

    <Fact> Sub PauseAndResume()
        Using wire As New Wire(7781), f As New Form1
            f.Show()
            f.Button1.PerformClick()
            f.Button2.PerformClick()
            ' Take clears what it hands over, so the Take for "202" below sees only that code.
            Assert.Equal({"06", "200", "201"}, wire.Take(7781, "201"))
            Assert.Equal("再開", f.Button2.Text)
            Assert.False(f.TimerS.Enabled)
            f.Button2.PerformClick()
            Assert.Equal({"202"}, wire.Take(7781, "202"))
            Assert.Equal("一時停止", f.Button2.Text)
        End Using
    End Sub

    <Fact> Sub StopResetsTheCountdownAndCancelsAReservation()
        Using wire As New Wire(7781), f As New Form1
            f.Show()
            f.Button1.PerformClick()
            ' Waiting for the first tick makes Stop act on a running countdown rather than one
            ' that has only just started.
            Wire.Pump(Function() f.Label2.Text = "59")
            f.Button3.PerformClick()
            ' Stop resends layout "06" before "203", so "06" appears twice.
            Assert.Equal({"06", "200", "06", "203"}, wire.Take(7781, "203"))
            Assert.Equal("05:00", f.Label1.Text & ":" & f.Label2.Text)
            Assert.True(f.Button1.Enabled AndAlso f.Button5.Enabled)
            f.CheckBox1.Checked = True
            ' 23 × 60 + 59 minutes after midnight is 23:59 today, so the reservation stays pending
            ' while Stop is pressed, and Stop has to leave Timer1 disabled.
            f.StartTimePicker1.Value = Today.AddMinutes(23 * 60 + 59)
            f.Button1.PerformClick()
            f.Button3.PerformClick()
            Assert.False(f.Timer1.Enabled)
        End Using
    End Sub

    <Fact> Sub NextMovesTheTurn()
        Using wire As New Wire(7781), f As New Form1
            f.Show()
            f.Button4.PerformClick()
            ' Layouts maps "07" to "23": B and C active and A waiting, matching the colours
            ' asserted next.
            Assert.Equal({"07"}, wire.Take(7781, "07"))
            Assert.Equal({Color.LightBlue, Color.Orange, Color.Orange}, {f.TextBox1.BackColor, f.TextBox2.BackColor, f.TextBox3.BackColor})
        End Using
    End Sub

    ''' <summary>A one-minute shift at 10 ms a second: the warning at 00:30, the wrap past 00:00.</summary>
    <Fact> Sub WarningAndShiftEnd()
        Using wire As New Wire(7781), f As New Form1
            Dim seen As New List(Of String)
            ' Each change of the seconds label records time, seconds colour and background
            ' together, so a colour change is tied to the second it happened at.
            AddHandler f.Label2.TextChanged, Sub() seen.Add(f.Label1.Text & ":" & f.Label2.Text & " " & f.Label2.ForeColor.Name & " " & f.BackColor.Name)
            f.Show()
            f.NumericUpDown1.Value = 1
            ' At 10 ms a second, the one-minute shift passes in about 0.6 s.
            f.TimerS.Interval = 10
            f.Button1.PerformClick()
            ' This is the whole shift on the code port: layout, start, the warning at 30 seconds,
            ' the next layout and the turn change.
            Assert.Equal({"06", "200", "100", "07", "101"}, wire.Take(7781, "101"))
            ' More than 65 entries covers the 60 seconds of the first minute plus a few after the
            ' wrap.
            Wire.Pump(Function() seen.Count > 65)
            f.Button3.PerformClick()
            Assert.Contains("00:30 Red Gold", seen)
            Dim wrap = seen.IndexOf("00:00 Black WhiteSmoke")
            ' After 00:00 the count wraps to 00:59 on red, and at 55 the background returns to
            ' WhiteSmoke, the same rule as in Form2's TimerS_Tick.
            Assert.Equal({"00:59 Black Red", "00:58 Black Red", "00:57 Black Red", "00:56 Black Red", "00:55 Black WhiteSmoke"}, seen.Skip(wrap + 1).Take(5))
        End Using
    End Sub

    <Fact> Sub TheMinuteSettingIsShownAndSent()
        Using wire As New Wire(7782), f As New Form1
            f.Show()
            f.NumericUpDown1.Value = 12
            Assert.Contains("12", wire.Take(7782, "12"))
            Assert.Equal("12", f.Label1.Text)
            f.Button1.PerformClick()
            Wire.Pump(Function() f.Label2.Text = "59")
            f.NumericUpDown1.Value = 3
            ' Twelve minutes show 11 after the first tick. A new setting made while counting is
            ' sent, but it does not replace the running minute.
            Assert.Equal("11", f.Label1.Text)
        End Using
    End Sub

    <Fact> Sub FourMembersShowBoxD()
        Using wire As New Wire(7781), f As New Form1
            f.Show()
            f.CheckBox3.Checked = True
            ' "00" maps to "12". With four members, box D shows and C moves to left 9, as
            ' ChangeBkColor does for codes below 6.
            Assert.Equal({"00"}, wire.Take(7781, "00"))
            Assert.True(f.TextBox4.Visible)
            Assert.Equal(9, f.TextBox3.Left)
        End Using
    End Sub

    <Fact> Sub SingleInputActivatesOneMember()
        Using wire As New Wire(7781), f As New Form1
            f.Show()
            f.CheckBox2.Checked = True
            ' "09" maps to "1", so only A is orange.
            Assert.Equal({"09"}, wire.Take(7781, "09"))
            Assert.Equal({Color.Orange, Color.LightBlue, Color.LightBlue}, {f.TextBox1.BackColor, f.TextBox2.BackColor, f.TextBox3.BackColor})
        End Using
    End Sub

    <Fact> Sub TeamBUsesPortsAHundredUp()
        ' Team index 1 adds 100 to each port: the code port becomes 7881 and the minutes port
        ' 7882.
        Using wire As New Wire(7881, 7882), f As New Form1
            f.Show()
            f.ComboBox1.SelectedIndex = 1
            f.NumericUpDown1.Value = 8
            f.Button4.PerformClick()
            Assert.Contains("8", wire.Take(7882, "8"))
            Assert.Equal({"07"}, wire.Take(7881, "07"))
        End Using
    End Sub

    ''' <summary>A timer presses the colour dialog's OK; picking a colour was tried by hand.</summary>
    <Fact> Sub TheColourMenuResendsTheLayout()
        Using wire As New Wire(7781), f As New Form1
            f.Show()
            ' 300 ms after the menu click, the tick takes the newest open form to be the colour
            ' dialog and clicks the button whose text is OK. Single fails if there is not exactly
            ' one such button.
            Dim accept As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler accept.Tick, Sub()
                                        accept.Stop()
                                        Dim dialog = Application.OpenForms.Cast(Of Form).Last().Controls.Cast(Of Control)
                                        CType(dialog.Single(Function(c) c.Text = "OK"), Button).PerformClick()
                                    End Sub
            f.色設定ToolStripMenuItem.PerformClick()
            Assert.Equal({"06"}, wire.Take(7781, "06"))
        End Using
    End Sub

    <Fact> Sub AReservationStartsOnlyWhenItsTimeIsReached()
        Using wire As New Wire(7781), f As New Form1
            f.Show()
            f.CheckBox1.Checked = True
            Assert.Equal("予約", f.Button1.Text)
            f.StartTimePicker1.Value = Today.AddMinutes(23 * 60 + 59)
            f.Button1.PerformClick()
            ' With done always False, Pump simply runs the forms for half a second. The start must
            ' not fire in that time.
            Wire.Pump(Function() False, 0.5)
            Assert.False(f.TimerS.Enabled)
            ' Setting the time to Now makes the reservation due, and Take waits up to five seconds
            ' for the start code.
            f.StartTimePicker1.Value = Now
            Assert.Equal({"06", "200"}, wire.Take(7781, "200"))
            Assert.True(f.TimerS.Enabled)
        End Using
    End Sub

    <Fact> Sub ClosingTheWindowClosesTheSocket()
        Dim f As New Form1
        f.Show()
        f.Close()
        ' The private udpClient field is read by reflection, and a null Client is taken as the
        ' sign that the socket was closed.
        Dim udp As UdpClient = GetType(Form1).GetField("udpClient", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
        Assert.Null(udp.Client)
    End Sub
End Class
