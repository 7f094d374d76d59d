' Keeps a list of up to 200 named events in the shared evnt table, one row per event, and counts
' down live to the selected one. Row columns used here are 0 for the name, 1 for the date, 2 for a
' fired flag "1" and 3 for reminder minutes. Load reads the key file and then the saved events.
' The add and edit buttons fill frmadd, and delete packs the table and saves it. Timer1 raises the
' reminder and due alarms and refreshes the countdown for row ptr, which the list selection keeps
' in step.
Imports System.IO
Public Class form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(My.Forms.form1)
    End Sub

    Private Sub form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, j, k As Integer
        '
        If File.Exists("\windows\syscoreevnt.dat") = False Then
            ' On first run, create the key file with the value from make_key on line one and "0"
            ' on line two, so the unlock check below always has two lines to read.
            Dim sw As New System.IO.StreamWriter("\windows\syscoreevnt.dat", False)
            Call make_key()
            sw.WriteLine(kyg)
            sw.WriteLine("0")
            sw.Close()
        End If
        If File.Exists("\windows\syscoreevnt.dat") = True Then
            Dim sr As New System.IO.StreamReader("\windows\syscoreevnt.dat")
            instid = sr.ReadLine
            sl = sr.ReadLine
            sr.Close()
        End If
        ' The unlock check scales the first line and compares it with the second. Integer j rounds
        ' after the division, so 96 gives 480, 10, 60, 560, then 4480, and klkd becomes 1 only
        ' when the stored second line equals that number.
        j = CInt(instid)
        k = CInt(sl)
        j = j * 5
        j = j / 48
        j = j * 6
        j = j + 500
        j = j * 8
        If j = k Then klkd = 1
        If File.Exists("\windows\rftevents.txt") = True Then
            Call loadevents()
            ' Names are added until the first empty row. Rows are kept packed from 0, so each list
            ' position matches the evnt row of the same number.
            For i = 0 To 199
                If evnt(i, 0) <> Nothing Then
                    ListBox1.Items.Add(evnt(i, 0))
                End If
                If evnt(i, 0) = Nothing Then Exit For
            Next
            If ListBox1.Items.Count <> 0 Then
                ' Setting SelectedIndex raises SelectedIndexChanged, which also sets ptr and the
                ' date label for row 0.
                ptr = 0
                ListBox1.SelectedIndex = 0
                ListBox1.Enabled = True
            End If
        End If
    End Sub
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Dim i As Integer
        Dim dt1 As DateTime
        Dim dt2 As DateTime
        Dim dtdif As Integer
        Dim y As Integer
        If ListBox1.Items.Count > 0 Then
            ' editevent is 1 for editing here and 0 in the add handler.
            editevent = 1
            frmadd.Button3.Visible = True
            frmadd.Button4.Visible = True
            frmadd.txtyrs.Text = ""
            frmadd.txtdays.Text = ""
            frmadd.txthrs.Text = ""
            frmadd.txtmins.Text = ""
            frmadd.txtsecs.Text = ""
            frmadd.InputPanel1.Enabled = True
            frmadd.TextBox1.Focus()
            For i = 0 To 199
                ' List position i is evnt row i, so the selected event is found even when two share
                ' a name.
                If i = ListBox1.SelectedIndex Then Exit For
            Next
            frmadd.TextBox1.Text = ListBox1.SelectedItem
            frmadd.Panel1.Visible = False
            frmadd.DateTimePicker1.Value = evnt(i, 1)
            frmadd.DateTimePicker1.Visible = True
            frmadd.DateTimePicker2.Visible = True
            frmadd.textboxrem.Text = evnt(i, 3)
            ' The remaining time is split into whole units. Each step advances dt2 by what was
            ' already counted, so the next DateDiff measures only the remainder. For example, 800
            ' days shows as 2 years and 70 days.
            dt1 = evnt(i, 1)
            dt2 = Now
            dtdif = DateDiff(DateInterval.Day, dt2, dt1)
            y = dtdif \ 365
            frmadd.txtyrs.Text = y
            frmadd.txtdays.Text = dtdif Mod 365
            dt2 = dt2.AddDays(dtdif)
            dtdif = DateDiff(DateInterval.Hour, dt2, dt1)
            frmadd.txthrs.Text = dtdif
            dt2 = dt2.AddHours(dtdif)
            dtdif = DateDiff(DateInterval.Minute, dt2, dt1)
            frmadd.txtmins.Text = dtdif
            dt2 = dt2.AddMinutes(dtdif)
            dtdif = DateDiff(DateInterval.Second, dt2, dt1)
            frmadd.txtsecs.Text = dtdif
            frmadd.Show()
        End If
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim sndtype As IntPtr
        ' And binds tighter than Or, so an unlocked copy can always add, and a locked one only
        ' while it has fewer than two events. A locked copy with two events gets 3 > 2 below and
        ' is shown frmunlock instead.
        If klkd = 1 Or klkd = 0 And ListBox1.Items.Count + 1 < 3 Then
            editevent = 0
            ' PlaySound is given no sound name, which in the Win32 API stops any sound that is
            ' playing, so a looping alarm goes quiet.
            Call PlaySound(Nothing, sndtype, &H1)
            ' The table holds rows 0 to 199, so a 200th entry is the last one allowed.
            If ListBox1.Items.Count > 199 Then
                MessageBox.Show("Events is full you cannot add anymore")
                Exit Sub
            End If
            frmadd.TextBox1.Text = ""
            frmadd.Panel1.Visible = True
            frmadd.DateTimePicker1.Visible = False
            frmadd.DateTimePicker2.Visible = False
            frmadd.Button3.Visible = True
            frmadd.Button4.Visible = True
            frmadd.txtyrs.Text = ""
            frmadd.txtdays.Text = ""
            frmadd.txthrs.Text = ""
            frmadd.txtmins.Text = ""
            frmadd.txtsecs.Text = ""
            frmadd.InputPanel1.Enabled = True
            frmadd.TextBox1.Focus()
            frmadd.Show()
        End If
        If klkd = 0 And ListBox1.Items.Count + 1 > 2 Then frmunlock.Show()

    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Dim i, j, num As Integer
        Dim dte As Integer
        Dim dts As String
        Dim newdt As Date
        Dim sndtype As IntPtr
        If ListBox1.Items.Count > 0 Then
            ' The timer is paused so a tick cannot read the table while rows are being shifted. It
            ' is turned back on at the end even when the list ends up empty.
            Timer1.Enabled = False
            Call PlaySound(Nothing, sndtype, &H1)
            dts = ""
            For j = 0 To 199 Step 1
                If j = ListBox1.SelectedIndex Then
                    num = j
                    Exit For
                End If
            Next j
            ' Every row from the deleted one upward moves down by one.
            For j = num To 199
                For i = 0 To 4
                    evnt(j, i) = evnt(j + 1, i)
                Next i
            Next j
            ' The old count minus one is the row that now holds a copy of the former last row, so
            ' it and everything above it are blanked. With 3 events and row 1 deleted, row 2
            ' receives the empty row 3 and rows 2 to 199 are cleared.
            j = ListBox1.Items.Count
            j = j - 1
            For num = j To 199
                For i = 0 To 4
                    evnt(num, i) = ""
                Next i
            Next num
            ListBox1.Items.Clear()
            For num = 0 To 199 Step 1
                If evnt(num, 0) <> "" Then
                    ListBox1.Items.Add(evnt(num, 0))
                End If
            Next num
            If ListBox1.Items.Count > 0 Then
                ListBox1.SelectedIndex = 0
                ' ptr is found by name, so the first row with that name wins. The label uses two
                ' spaces before the date, where the selection handler uses one.
                For num = 0 To 199
                    If evnt(num, 0) = ListBox1.SelectedItem Then Exit For
                Next num
                ptr = num
                lbldesc.Text = evnt(num, 0)
                newdt = evnt(num, 1)
                dte = newdt.DayOfWeek
                If dte = 0 Then
                    dts = "Sunday"
                End If
                If dte = 1 Then
                    dts = "Monday"
                End If
                If dte = 2 Then
                    dts = "Tuesday"
                End If
                If dte = 3 Then
                    dts = "Wednesday"
                End If
                If dte = 4 Then
                    dts = "Thursday"
                End If
                If dte = 5 Then
                    dts = "Friday"
                End If
                If dte = 6 Then
                    dts = "Saturday"
                End If
                lbltod.Text = dts + "  " + Format(newdt, "MMMM dd yyyy h:mm tt")
                Me.Update()
            End If
            ' The packed table is saved before the empty-list labels are reset.
            Call saveevents()
            If ListBox1.Items.Count = 0 Then
                ListBox1.Enabled = False
                lbldesc.Text = ""
                lbltod.Text = ""
                lblyrs.Text = "0"
                lbldays.Text = "0"
                lblhrs.Text = "0"
                lblmins.Text = "0"
                lblsecs.Text = "0"
            End If
        End If
        Timer1.Enabled = True

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim sndtype As IntPtr
        Dim testdt, eventdt As Date
        Dim remdt As Date
        Dim tdif As Integer
        Dim yr As Decimal
        Dim j As Integer
        If ListBox1.Items.Count = 0 Then Exit Sub

        testdt = Now
        ' Only the first Count rows are checked, which relies on the table being packed.
        For j = 0 To ListBox1.Items.Count - 1
            eventdt = evnt(j, 1)
            remdt = testdt.AddMinutes(evnt(j, 3))
            ' The reminder fires once the event is within the reminder minutes. For example, with
            ' 15 minutes and an event at 10:00, it fires at 9:45:01. Zeroing column 3 keeps it
            ' from firing again.
            If remdt > eventdt And evnt(j, 3) <> 0 Then
                Me.Show()
                ' Selecting the row moves ptr, so the countdown switches to the event that is
                ' alarming.
                Me.ListBox1.SelectedIndex = j
                Call PlaySound("\windows\alarm1", sndtype, &H9)
                Call SetSystemPowerState(Nothing, &H10000, &H1000)
                evnt(j, 3) = 0
                lbltod.Text = "Event approaching"
            End If
            If testdt >= eventdt Then
                ' The flag "1" makes the due alarm fire once. Exit For leaves any other due events
                ' to later ticks.
                If evnt(j, 2) <> "1" Then
                    Me.Show()
                    Me.ListBox1.SelectedIndex = j
                    Call PlaySound("\windows\alarm2", sndtype, &H9)
                    Call SetSystemPowerState(Nothing, &H10000, &H1000)
                    evnt(j, 2) = "1"
                    Exit For
                End If
            End If
        Next j
        testdt = Now
        ' The countdown is always for row ptr, which the selection handler set.
        eventdt = evnt(ptr, 1)
        If testdt >= eventdt Then
            lbltod.Text = "Event has been reached"
            lblyrs.Text = "0"
            lbldays.Text = "0"
            lblhrs.Text = "0"
            lblmins.Text = "0"
            lblsecs.Text = "0"
        End If
        If testdt < eventdt Then
            tdif = DateDiff(DateInterval.Day, testdt, eventdt)
            ' yr is divided as Decimal and then cut down with Int, giving the same whole years as
            ' the integer division in the edit handler.
            yr = tdif / 365
            yr = Int(yr)
            lblyrs.Text = yr
            lbldays.Text = tdif Mod 365
            testdt = testdt.AddDays(tdif)
            tdif = DateDiff(DateInterval.Hour, testdt, eventdt)
            lblhrs.Text = tdif
            testdt = testdt.AddHours(tdif)
            tdif = DateDiff(DateInterval.Minute, testdt, eventdt)
            lblmins.Text = tdif
            testdt = testdt.AddMinutes(tdif)
            tdif = DateDiff(DateInterval.Second, testdt, eventdt)
            lblsecs.Text = tdif
            Panel1.Update()
        End If

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim num, dte As Integer
        Dim strselect As String
        Dim newdt As Date
        Dim dts As String
        If ListBox1.Items.Count > 0 Then
            dts = ""
            strselect = ListBox1.SelectedItem
            ' The loop leaves num equal to the selected index, which is also the evnt row.
            For num = 0 To 199
                If num = ListBox1.SelectedIndex Then Exit For
            Next num

            ptr = num
            lbldesc.Text = ListBox1.SelectedItem
            newdt = evnt(num, 1)
            ' DayOfWeek counts from 0 for Sunday through 6 for Saturday.
            dte = newdt.DayOfWeek
            If dte = 0 Then
                dts = "Sunday"
            End If
            If dte = 1 Then
                dts = "Monday"
            End If
            If dte = 2 Then
                dts = "Tuesday"
            End If
            If dte = 3 Then
                dts = "Wednesday"
            End If
            If dte = 4 Then
                dts = "Thursday"
            End If
            If dte = 5 Then
                dts = "Friday"
            End If
            If dte = 6 Then
                dts = "Saturday"
            End If
            lbltod.Text = dts + " " + Format(newdt, "MMMM dd yyyy") + ", " + Format(newdt, "h:mm tt")
        End If
        ' An empty list resets every countdown label and disables the list, matching the delete
        ' handler.
        If ListBox1.Items.Count = 0 Then
            lbldesc.Text = ""
            lbltod.Text = ""
            lblyrs.Text = "0"
            lbldays.Text = "0"
            lblhrs.Text = "0"
            lblmins.Text = "0"
            lblsecs.Text = "0"
            ListBox1.Enabled = False

        End If
    End Sub
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        frmhelp.Show()
    End Sub
    Private Sub MenuItem2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim sndtype As IntPtr
        Call PlaySound(Nothing, sndtype, &H1)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ' The power state is requested first, and then any playing sound is stopped.
        Call SetSystemPowerState(Nothing, &H100000, &H1000)
        Dim sndtype As IntPtr
        Call PlaySound(Nothing, sndtype, &H1)
    End Sub

End Class
