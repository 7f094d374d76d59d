Imports System.IO

Public Class JobTests
    Inherits Driver

    <Fact>
    Public Sub Start_ShowsMainWindowAndWritesKeyFile()
        ' The default instance is taken before Main runs, so the handler is attached to the window
        ' Main shows.
        Dim f = Forms.form1
        Dim seen As String = ""
        ' On Shown the handler records the title, the menu texts and whether all three pictures
        ' have images, then closes the window so that Main's message loop returns.
        AddHandler f.Shown, Sub()
                                seen = f.Text & "|" & String.Join(",", f.Menu.MenuItems.Cast(Of MenuItem)().Select(Function(m) m.Text)) &
                                       "|" & (f.PictureBox1.Image IsNot Nothing And f.PictureBox2.Image IsNot Nothing And f.PictureBox3.Image IsNot Nothing)
                                f.Close()
                            End Sub
        form1.Main()
        Assert.Equal("Event Countdown V2.2|Help,-Alarm stop-,StandBy|True", seen)
        Dim key = KeyFile()
        Assert.Equal(2, key.Length)
        ' The key file holds a positive installation id on its first line and "0" in the code
        ' line.
        Assert.True(CInt(key(0)) > 0)
        Assert.Equal("0", key(1))
    End Sub

    <Fact>
    Public Sub SavedEvents_ComeBackAfterRestart()
        Start()
        AddByDate("Trip", Now.AddDays(3), "5")
        AddFromSetTime("Now", New String() {"", "", "", "", ""}, "0")
        ' The tick marks the zero-offset event as reached, so the saved rows include a set flag in
        ' column 2.
        Tick()
        Call saveevents()
        ' A copy is needed because Start re-dimensions evnt and refills it from the file.
        Dim before = CType(evnt.Clone(), String(,))
        Dim f = Start()
        Assert.Equal(New String() {"Trip", "Now"}, Items())
        Assert.Equal(0, f.ListBox1.SelectedIndex)
        Assert.True(f.ListBox1.Enabled)
        For r = 0 To 200
            For c = 0 To 4
                ' Empty rows may hold Nothing on one side and "" on the other, so both are
                ' compared as "".
                Assert.Equal(If(before(r, c), ""), If(evnt(r, c), ""))
            Next
        Next
        Assert.Equal("1", evnt(1, 2))
    End Sub

    <Fact>
    Public Sub AddByDate_AddsSelectsAndSaves()
        Dim f = Start()
        Dim target = Now.AddDays(3).AddHours(2)
        AddByDate("Trip", target, "5")
        Assert.Equal(New String() {"Trip"}, Items())
        Assert.Equal(0, f.ListBox1.SelectedIndex)
        Assert.False(Forms.frmadd.Visible)
        ' Compared only down to the second through the format.
        Assert.Equal(target.ToString("yyyyMMddHHmmss"), CDate(evnt(0, 1)).ToString("yyyyMMddHHmmss"))
        Assert.Equal("5", evnt(0, 3))
        Assert.Equal("Trip", File.ReadAllLines("\windows\rftevents.txt")(0))
    End Sub

    <Fact>
    Public Sub AddFromSetTime_TargetIsNowPlusOffsets()
        Start()
        ' The expected time is taken before the add, so the stored target is slightly later; the
        ' range runs from one second before to two after.
        Dim expected = Now.AddDays(2).AddHours(3).AddSeconds(30)
        AddFromSetTime("Meeting", New String() {"", "2", "3", "", "30"}, "")
        Assert.Equal(New String() {"Meeting"}, Items())
        Assert.InRange((CDate(evnt(0, 1)) - expected).TotalSeconds, -1, 2)
        Assert.Equal("0", evnt(0, 3))
    End Sub

    <Fact>
    Public Sub AddForm_EmptiesNonNumbersCapsDaysAndYearsAndClampsTheDate()
        Start()
        Click(Forms.form1.PictureBox1)
        Dim f = Forms.frmadd
        For Each box In New TextBox() {f.txtyrs, f.txtdays, f.txthrs, f.txtmins, f.txtsecs, f.textboxrem}
            ' Each numeric box, the reminder included, empties itself when its text is not a
            ' number.
            box.Text = "x1"
            Assert.Equal("", box.Text)
        Next
        ' 400 days becomes 365 and 12 years becomes 10.
        f.txtdays.Text = "400"
        f.txtyrs.Text = "12"
        Assert.Equal("365", f.txtdays.Text)
        Assert.Equal("10", f.txtyrs.Text)
        ' A past date is pulled up to now, and a date 20 years ahead is pulled back to 10 years
        ' ahead.
        f.DateTimePicker1.Value = Now.AddDays(-2)
        Assert.InRange((f.DateTimePicker1.Value - Now).TotalSeconds, -2, 1)
        f.DateTimePicker1.Value = Now.AddYears(20)
        Assert.InRange((f.DateTimePicker1.Value - Now.AddYears(10)).TotalSeconds, -2, 1)
        Dim picked = Now.AddDays(40)
        ' Setting the second picker carries its value into the first.
        f.DateTimePicker2.Value = picked
        Assert.Equal(picked, f.DateTimePicker1.Value)
    End Sub

    <Fact>
    Public Sub AddForm_EmptyDescriptionAddsNothing()
        Dim f = Start()
        ' With no description nothing is added, the list stays disabled and the saved file has no
        ' lines.
        AddByDate("", Now.AddDays(1), "0")
        Assert.Empty(Items())
        Assert.False(f.ListBox1.Enabled)
        Assert.Empty(File.ReadAllLines("\windows\rftevents.txt"))
    End Sub

    <Fact>
    Public Sub Cancel_HidesAndClearsTheFormAndKeepsTheList()
        Start()
        AddByDate("Trip", Now.AddDays(1), "0")
        Click(Forms.form1.PictureBox1)
        Dim f = Forms.frmadd
        f.TextBox1.Text = "Other"
        Click(f.Button2)
        f.txtdays.Text = "3"
        ' Button4 hides the form, empties its fields and hides Panel1, which Button2 opened, and
        ' leaves the list alone.
        Click(f.Button4)
        Assert.False(f.Visible)
        Assert.Equal("", f.TextBox1.Text)
        Assert.Equal("", f.txtdays.Text)
        Assert.False(f.Panel1.Visible)
        Assert.Equal(New String() {"Trip"}, Items())
    End Sub

    <Fact>
    Public Sub Edit_FillsTheFormAndReplacesTheEventAtTheEnd()
        Dim f = Start()
        ' 400 days and 5 hours shows as 1 year and 35 days because 400 = 365 + 35; the hours read
        ' 4 or 5 because time passes before the form fills.
        Dim target = Now.AddDays(400).AddHours(5)
        AddByDate("Trip", target, "7")
        AddByDate("Party", Now.AddDays(1), "0")
        f.ListBox1.SelectedIndex = 0
        Click(f.PictureBox3)
        Dim a = Forms.frmadd
        Assert.True(a.Visible)
        Assert.Equal("Trip", a.TextBox1.Text)
        Assert.Equal(target.ToString("yyyyMMddHHmmss"), a.DateTimePicker1.Value.ToString("yyyyMMddHHmmss"))
        Assert.Equal("7", a.textboxrem.Text)
        Assert.Equal("1", a.txtyrs.Text)
        Assert.Equal("35", a.txtdays.Text)
        Assert.InRange(CInt(a.txthrs.Text), 4, 5)
        a.TextBox1.Text = "Journey"
        ' Ok on an edit removes the edited row and appends the result, so Journey lands after
        ' Party and row 2 is left empty.
        Click(a.Button3)
        Assert.Equal(New String() {"Party", "Journey"}, Items())
        Assert.Equal("Journey", evnt(1, 0))
        Assert.Equal("", evnt(2, 0))
        ' Each event takes five lines, so every fifth line, starting at the first, is a name.
        Assert.Equal(New String() {"Party", "Journey"}, File.ReadAllLines("\windows\rftevents.txt").Where(Function(l, i) i Mod 5 = 0).ToArray())
    End Sub

    <Fact>
    Public Sub Edit_WithEmptiedDescriptionDeletesTheEvent()
        Dim f = Start()
        AddByDate("Trip", Now.AddDays(2), "0")
        AddByDate("Party", Now.AddDays(1), "0")
        f.ListBox1.SelectedIndex = 1
        Click(f.PictureBox3)
        Forms.frmadd.TextBox1.Text = ""
        Click(Forms.frmadd.Button3)
        Assert.Equal(New String() {"Trip"}, Items())
        Assert.Equal("", evnt(1, 0))
    End Sub

    <Fact>
    Public Sub SameNames_TheSelectedEventIsShownEditedAndDeleted()
        Dim f = Start()
        Dim first = Now.AddDays(5), second = Now.AddDays(1)
        AddByDate("Trip", first, "0")
        AddByDate("Trip", second, "0")
        ' ptr is 1, the row of the second Trip, so the edit and the delete act on that row and not
        ' on the first row with the same name.
        Assert.Equal(1, ptr)
        Click(f.PictureBox3)
        Assert.Equal(second.ToString("yyyyMMddHHmmss"), Forms.frmadd.DateTimePicker1.Value.ToString("yyyyMMddHHmmss"))
        ' Ok without changes appends the row again at the end, and since it was already last, both
        ' dates stay where they were.
        Click(Forms.frmadd.Button3)
        Assert.Equal(first.ToString("yyyyMMddHHmmss"), CDate(evnt(0, 1)).ToString("yyyyMMddHHmmss"))
        Assert.Equal(second.ToString("yyyyMMddHHmmss"), CDate(evnt(1, 1)).ToString("yyyyMMddHHmmss"))
        Click(f.PictureBox2)
        Assert.Equal(first.ToString("yyyyMMddHHmmss"), CDate(evnt(0, 1)).ToString("yyyyMMddHHmmss"))
        Assert.Equal("", evnt(1, 0))
    End Sub

    <Fact>
    Public Sub Delete_KeepsRowsPackedAndTheLastOneResetsTheWindow()
        Dim f = Start()
        AddByDate("Trip", Now.AddDays(2), "0")
        AddFromSetTime("Party", New String() {"", "1", "", "", ""}, "0")
        f.ListBox1.SelectedIndex = 0
        ' Deleting row 0 moves Party up to row 0 and shows it as the selection.
        Click(f.PictureBox2)
        Assert.Equal(New String() {"Party"}, Items())
        Assert.Equal("Party", evnt(0, 0))
        Assert.Equal("", evnt(1, 0))
        Assert.Equal("Party", f.lbldesc.Text)
        Assert.Equal("Party", File.ReadAllLines("\windows\rftevents.txt")(0))
        ' Removing the last event disables the list, blanks the description, zeroes the countdown
        ' and empties the file.
        Click(f.PictureBox2)
        Assert.Empty(Items())
        Assert.False(f.ListBox1.Enabled)
        Assert.Equal("", f.lbldesc.Text)
        Assert.Equal("00000", f.lblyrs.Text & f.lbldays.Text & f.lblhrs.Text & f.lblmins.Text & f.lblsecs.Text)
        Assert.Empty(File.ReadAllLines("\windows\rftevents.txt"))
    End Sub

    <Fact>
    Public Sub Select_ShowsDescriptionAndDate()
        Dim f = Start()
        AddByDate("Trip", New Date(2030, 3, 5, 14, 7, 0), "0")
        AddByDate("Party", Now.AddDays(1), "0")
        f.ListBox1.SelectedIndex = 0
        Assert.Equal("Trip", f.lbldesc.Text)
        Assert.Equal("Tuesday March 05 2030, 2:07 PM", f.lbltod.Text)
        Assert.Equal(0, ptr)
    End Sub

    <Fact>
    Public Sub Countdown_FollowsTheSelectedEvent()
        Dim f = Start()
        ' 1 year, 3 days, 2 hours, 4 minutes and 30 seconds read back in the labels; the seconds
        ' may drop to 28 as time passes.
        AddFromSetTime("Trip", New String() {"1", "3", "2", "4", "30"}, "0")
        AddFromSetTime("Party", New String() {"", "", "", "10", ""}, "0")
        f.ListBox1.SelectedIndex = 0
        Tick()
        Assert.Equal("1|3|2|4", String.Join("|", f.lblyrs.Text, f.lbldays.Text, f.lblhrs.Text, f.lblmins.Text))
        Assert.InRange(CInt(f.lblsecs.Text), 28, 30)
        f.ListBox1.SelectedIndex = 1
        Tick()
        ' Ten minutes, a moment later, read as 9 whole minutes, so the labels have switched to the
        ' newly selected event.
        Assert.Equal("0|0|0|9", String.Join("|", f.lblyrs.Text, f.lbldays.Text, f.lblhrs.Text, f.lblmins.Text))
    End Sub
End Class
