''' <summary>
''' Checks the locked state: a third add opens the unlock window, and a wrong code is refused,
''' leaving the window open and klkd and the key file unchanged.
''' </summary>
Public Class UnlockTests
    Inherits Driver

    <Fact>
    Public Sub ThirdAdd_OpensTheUnlockWindowInsteadOfTheAddForm()
        Dim f = Start()
        AddByDate("Trip", Now.AddDays(2), "0")
        AddByDate("Party", Now.AddDays(1), "0")
        ' With two events already added, the add picture opens the unlock window.
        Click(f.PictureBox1)
        Assert.False(Forms.frmadd.Visible)
        Dim u = Forms.frmunlock
        Assert.True(u.Visible)
        ' The window shows the id stored in the key file.
        Assert.Equal(KeyFile()(0), u.lblid.Text)
        Assert.Equal(2, f.ListBox1.Items.Count)
    End Sub

    <Fact>
    Public Sub WrongCode_IsRefusedAndChangesNothing()
        Start()
        Dim key = KeyFile()
        Forms.frmunlock.Show()
        Forms.frmunlock.TextBox1.Text = "1234"
        Click(Forms.frmunlock.Button3)
        Assert.Equal("Wrong unlock code", Forms.frmunlock.lblmsg.Text)
        Assert.True(Forms.frmunlock.Visible)
        Assert.Equal(0, klkd)
        Assert.Equal(key, KeyFile())
        Click(Forms.frmunlock.Button4)
        Assert.False(Forms.frmunlock.Visible)
    End Sub
End Class
