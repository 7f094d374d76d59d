Imports System.IO
Public Class frmunlock

    Private Sub frmunlock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shows the installation id that the expected code is derived from.
        lblid.Text = instid
    End Sub

    ' The code is taken only when it equals the value form1_Load derives from the installation id.
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The / divides as Double and the assignment rounds: id 100000 gives 10416.67, so 10417,
        ' then (10417*6+500)*8 = 504016.
        Dim j As Integer = CInt(instid) * 5 / 48
        j = (j * 6 + 500) * 8
        If TextBox1.Text <> CStr(j) Then
            lblmsg.Text = "Wrong unlock code"
            Exit Sub
        End If
        ' Stores the id with the accepted code in the key file, then sets klkd.
        File.WriteAllLines("\windows\syscoreevnt.dat", New String() {instid, TextBox1.Text})
        klkd = 1
        Me.Hide()
        MessageBox.Show("Program unlocked")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
