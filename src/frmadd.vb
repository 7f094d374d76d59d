''' <summary>
''' Dialog that adds a named event to the shared evnt table and the list on form1, either at an
''' absolute date from DateTimePicker1 or at an offset from now typed into the
''' year/day/hour/minute/second boxes in Panel1. Button1 and Button2 pick which input mode is
''' visible, and Button3 reads whichever is visible, so one of them must be clicked before saving.
''' When editevent is 1, Button3 first removes the row selected on form1 and then adds the new
''' entry, which turns an add into a replace. Both Button3 and Button4 hide the dialog, reset its
''' inputs and show form1 again. The TextChanged handlers blank any text that does not convert to a
''' number.
''' </summary>
Public Class frmadd

    ''' <summary>
    ''' Switches to absolute-date mode by hiding the offset panel and showing both pickers, then
    ''' shows the save and cancel buttons.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel1.Visible = False
        DateTimePicker1.Visible = True
        DateTimePicker2.Visible = True
        Button3.Show()
        Button4.Show()
        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Switches to offset mode, the reverse of Button1, so that Button3 takes the Panel1 branch.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        DateTimePicker1.Visible = False
        DateTimePicker2.Visible = False
        Panel1.Visible = True
        Button3.Show()
        Button4.Show()
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Cancel: resets the same controls that Button3 resets after saving, but does not touch the
    ''' evnt table or call saveevents.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
        TextBox1.Text = ""
        Panel1.Visible = False
        DateTimePicker1.Visible = False
        DateTimePicker2.Visible = False
        Button3.Visible = False
        Button4.Visible = False
        txtyrs.Text = ""
        txtdays.Text = ""
        txthrs.Text = ""
        txtmins.Text = ""
        txtsecs.Text = ""
        InputPanel1.Enabled = False
        form1.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim lb As Integer
        Dim lb2 As Integer
        ' Edit mode removes the selected row here, before the new values are appended below.
        ' Timer1 is stopped while the rows shift and is re-enabled after this block in every case.
        If editevent = 1 Then
            form1.Timer1.Enabled = False
            PlaySound(vbNullString, Nothing, 1)
            Dim d As Date
            Dim d1 As Integer
            Dim day As String = ""
            Dim lb3 As Integer
            ' The row at the selected list position is the one removed, even when two events share
            ' a name.
            For lb = 0 To 199
                If lb = form1.ListBox1.SelectedIndex Then
                    lb2 = lb
                    Exit For
                End If
            Next
            ' Rows after the selected one each move up by one. For example, with rows A, B, C and
            ' B selected, lb2 is 1 and rows 0 and 1 end up as A and C.
            For lb = lb2 To 199
                For lb3 = 0 To 4
                    evnt(lb, lb3) = evnt(lb + 1, lb3)
                Next
            Next
            ' Every row from the old count minus one through 199 is then blanked. In the example
            ' this is 3 - 1 = 2, so row 2 and everything after it are cleared.
            lb = form1.ListBox1.Items.Count
            lb -= 1
            For lb2 = lb To 199
                For lb3 = 0 To 4
                    evnt(lb2, lb3) = ""
                Next
            Next

            ' Rebuilds the list from the non-empty names so that list positions match row order
            ' again.
            form1.ListBox1.Items.Clear()
            For lb = 0 To 199
                If evnt(lb, 0) <> "" Then
                    form1.ListBox1.Items.Add(evnt(lb, 0))
                End If
            Next
            If form1.ListBox1.Items.Count > 0 Then
                form1.ListBox1.SelectedIndex = 0
                ' Finds the row whose name equals the first list entry and stores that row index
                ' in ptr.
                For lb = 0 To 199
                    If evnt(lb, 0) = form1.ListBox1.SelectedItem Then
                        Exit For
                    End If
                Next
                ptr = lb
                form1.lbldesc.Text = evnt(lb, 0)
                d = CDate(evnt(lb, 1))
                ' DayOfWeek runs from 0 for Sunday to 6 for Saturday, which gives the weekday name
                ' shown before the formatted date.
                d1 = d.DayOfWeek
                If d1 = 0 Then day = "Sunday"
                If d1 = 1 Then day = "Monday"
                If d1 = 2 Then day = "Tuesday"
                If d1 = 3 Then day = "Wednesday"
                If d1 = 4 Then day = "Thursday"
                If d1 = 5 Then day = "Friday"
                If d1 = 6 Then day = "Saturday"
                form1.lbltod.Text = day + "  " + Format(d, "MMMM dd yyyy h:mm tt")
                Me.Update()
            End If

            Call saveevents()

            ' When the last event has been removed, the list is disabled and the countdown labels
            ' are reset to zero.
            If form1.ListBox1.Items.Count = 0 Then
                form1.ListBox1.Enabled = False
                form1.lbldesc.Text = ""
                form1.lbltod.Text = ""
                form1.lblyrs.Text = "0"
                form1.lbldays.Text = "0"
                form1.lblhrs.Text = "0"
                form1.lblmins.Text = "0"
                form1.lblsecs.Text = "0"
            End If
        End If

        form1.Timer1.Enabled = True


        ' An empty description adds nothing, but the save and reset steps below still run.
        If TextBox1.Text <> "" Then

            If DateTimePicker1.Visible = True Then
                form1.ListBox1.Items.Add(TextBox1.Text)

                ' The new event goes into the first row whose name is empty, with its name in
                ' column 0, its date in column 1 and the textboxrem value in column 3.
                For lb = 0 To 199
                    If evnt(lb, 0) = "" Then
                        evnt(lb, 0) = TextBox1.Text
                        evnt(lb, 1) = DateTimePicker1.Value
                        ' An empty textboxrem is written back as 0 so that column 3 always holds a
                        ' number.
                        If textboxrem.Text = "" Then textboxrem.Text = 0
                        evnt(lb, 3) = textboxrem.Text
                        Exit For
                    End If
                Next
            End If


            If Panel1.Visible = True Then
                Dim dt As Date
                dt = Now
                Dim lb1 As Double
                Dim dt2 As Date
                ' Each empty box becomes 0 before it is added. The additions are made in order
                ' years, days, hours, minutes, seconds. For example, years "1", days "2" and the
                ' rest empty give Now plus one year, then plus two days.
                If txtyrs.Text = "" Then txtyrs.Text = 0
                lb1 = txtyrs.Text
                dt2 = dt.AddYears(lb1)
                If txtdays.Text = "" Then txtdays.Text = 0
                lb1 = txtdays.Text
                dt2 = dt2.AddDays(lb1)
                If txthrs.Text = "" Then txthrs.Text = 0
                lb1 = txthrs.Text
                dt2 = dt2.AddHours(lb1)
                If txtmins.Text = "" Then txtmins.Text = 0
                lb1 = txtmins.Text
                dt2 = dt2.AddMinutes(lb1)
                If txtsecs.Text = "" Then txtsecs.Text = 0
                lb1 = txtsecs.Text
                dt2 = dt2.AddSeconds(lb1)


                form1.ListBox1.Items.Add(TextBox1.Text)

                For lb = 0 To 199
                    If evnt(lb, 0) = "" Then
                        evnt(lb, 0) = TextBox1.Text
                        evnt(lb, 1) = dt2
                        If textboxrem.Text = "" Then textboxrem.Text = 0
                        evnt(lb, 3) = textboxrem.Text
                        Exit For
                    End If
                Next
            End If

            ' Selects the last list entry and re-enables the list, which may have been disabled
            ' when it was emptied.
            form1.ListBox1.SelectedIndex = form1.ListBox1.Items.Count - 1
            form1.ListBox1.Enabled = True
        End If

        Call saveevents()
        Me.Hide()
        TextBox1.Text = ""
        Panel1.Visible = False
        DateTimePicker1.Visible = False
        DateTimePicker2.Visible = False
        Button3.Visible = False
        Button4.Visible = False
        txtyrs.Text = ""
        txtdays.Text = ""
        txthrs.Text = ""
        txtmins.Text = ""
        txtsecs.Text = ""
        ' Unlike Button4, this also resets the picker to the current time.
        DateTimePicker1.Value = Now
        InputPanel1.Enabled = False
        form1.Show()
    End Sub

    ''' <summary>
    ''' Int throws on non-numeric text, and the catch blanks the box. The Boolean result is not
    ''' used.
    ''' </summary>
    Private Sub txtdays_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtdays.TextChanged
        Try
            Dim lb As Boolean
            lb = Int(txtdays.Text)
        Catch ex As Exception
            txtdays.Text = ""
            Exit Sub
        End Try
        ' Numeric text is capped at 365 days. The assignment raises this handler again, and that
        ' second pass passes the check.
        If txtdays.Text > 365 Then txtdays.Text = 365
    End Sub

    Private Sub txtyrs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtyrs.TextChanged
        Try
            Dim lb As Boolean
            lb = Int(txtyrs.Text)
        Catch ex As Exception
            txtyrs.Text = ""
            Exit Sub
        End Try
        ' Years are capped at 10, which matches the ten-year upper limit on DateTimePicker1.
        If txtyrs.Text > 10 Then txtyrs.Text = 10
    End Sub

    ''' <summary>
    ''' Hours, minutes and seconds are only checked for being numeric and have no upper cap.
    ''' </summary>
    Private Sub txthrs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txthrs.TextChanged
        Try
            Dim lb As Boolean
            lb = Int(txthrs.Text)
        Catch ex As Exception
            txthrs.Text = ""
        End Try
    End Sub

    Private Sub txtmins_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtmins.TextChanged
        Try
            Dim lb As Boolean
            lb = Int(txtmins.Text)
        Catch ex As Exception
            txtmins.Text = ""
        End Try
    End Sub

    Private Sub txtsecs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtsecs.TextChanged
        Try
            Dim lb As Boolean
            lb = Int(txtsecs.Text)
        Catch ex As Exception
            txtsecs.Text = ""
        End Try
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' Keeps the absolute date between now and ten years from now.
        If (DateTimePicker1.Value < Now) Then
            DateTimePicker1.Value = Now
        End If
        If (DateTimePicker1.Value > Now.AddYears(10)) Then
            DateTimePicker1.Value = Now.AddYears(10)
        End If
    End Sub

    Private Sub textboxrem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textboxrem.TextChanged
        Try
            Dim lb As Boolean
            lb = Int(textboxrem.Text)
        Catch ex As Exception
            textboxrem.Text = ""
        End Try
    End Sub

    Private Sub frmadd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        ' Copying into DateTimePicker1 raises that picker's ValueChanged handler, so values set
        ' through the second picker are clamped the same way.
        DateTimePicker1.Value = DateTimePicker2.Value
    End Sub
End Class
