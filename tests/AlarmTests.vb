Public Class AlarmTests
    Inherits Driver

    <Fact>
    Public Sub ReminderAlarm_SelectsTheEventAndSoundsOnce()
        Dim f = Start()
        AddFromSetTime("Later", New String() {"", "1", "", "", ""}, "0")
        ' Soon is 20 seconds away with a 1-minute reminder, so it is already inside its reminder
        ' window while Later, a day off, is selected.
        AddFromSetTime("Soon", New String() {"", "", "", "", "20"}, "1")
        f.ListBox1.SelectedIndex = 0
        Errors.GetStringBuilder().Clear()
        Tick()
        Assert.Equal(1, f.ListBox1.SelectedIndex)
        Assert.Equal("Event approaching", f.lbltod.Text)
        ' Checked here so that the next tick can show the reminder does not sound again.
        Assert.Equal("0", CStr(evnt(1, 3)))
        Tick()
        Assert.Equal("PlaySound \windows\alarm1 flags &H9|SetSystemPowerState &H10000 options &H1000|", Errors.ToString().Replace(Environment.NewLine, "|"))
    End Sub

    <Fact>
    Public Sub EventAlarm_SoundsOnceAndShowsReached()
        Dim f = Start()
        AddFromSetTime("Later", New String() {"", "1", "", "", ""}, "0")
        AddFromSetTime("Now", New String() {"", "", "", "", ""}, "0")
        f.ListBox1.SelectedIndex = 0
        Errors.GetStringBuilder().Clear()
        Tick()
        Tick()
        Assert.Equal("PlaySound \windows\alarm2 flags &H9|SetSystemPowerState &H10000 options &H1000|", Errors.ToString().Replace(Environment.NewLine, "|"))
        Assert.Equal(1, f.ListBox1.SelectedIndex)
        Assert.Equal("1", evnt(1, 2))
        Assert.Equal("Event has been reached", f.lbltod.Text)
        Assert.Equal("00000", f.lblyrs.Text & f.lbldays.Text & f.lblhrs.Text & f.lblmins.Text & f.lblsecs.Text)
    End Sub

    <Fact>
    Public Sub EmptiedReminderInDateMode_CountsAsNone()
        Dim f = Start()
        ' An emptied reminder box ends as "0", so the event three minutes out raises no reminder
        ' on the tick.
        AddByDate("Trip", Now.AddMinutes(3), "")
        Errors.GetStringBuilder().Clear()
        Tick()
        Assert.Equal("0", evnt(0, 3))
        Assert.Equal("", Errors.ToString())
        Assert.Equal("0", f.lblhrs.Text)
        Assert.InRange(CInt(f.lblmins.Text), 2, 3)
    End Sub

    <Fact>
    Public Sub AlarmStop_StopsTheSound()
        Dim f = Start()
        f.MenuItem2.PerformClick()
        Assert.Equal("PlaySound (none) flags &H1" & Environment.NewLine, Errors.ToString())
    End Sub

    <Fact>
    Public Sub StandBy_PutsTheDeviceToIdleAndStopsTheSound()
        Dim f = Start()
        f.MenuItem3.PerformClick()
        Assert.Equal("SetSystemPowerState &H100000 options &H1000|PlaySound (none) flags &H1|", Errors.ToString().Replace(Environment.NewLine, "|"))
    End Sub

    <Fact>
    Public Sub Help_OpensClosesAndOpensAgain()
        Dim f = Start()
        f.MenuItem1.PerformClick()
        Dim h = Forms.frmhelp
        Assert.True(h.Visible)
        Assert.Contains("unlocked", h.TextBox1.Text)
        Click(h.Button1)
        Assert.False(h.Visible)
        ' The second click shows the default instance again.
        f.MenuItem1.PerformClick()
        Assert.True(Forms.frmhelp.Visible)
    End Sub
End Class
