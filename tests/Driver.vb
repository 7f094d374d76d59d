Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test starts the program afresh in a temporary folder, with the module's state cleared
' and new default instances of the forms, and drives the forms the way clicks and ticks do.
Public MustInherit Class Driver
    Implements IDisposable

    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Protected ReadOnly Errors As New StringWriter()
    Private ReadOnly oldFolder As String = Environment.CurrentDirectory
    Private ReadOnly oldError As TextWriter = Console.Error

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Console.SetError(Errors)
        ReDim evnt(200, 4)
        ptr = 0
        editevent = 0
        klkd = 0
        CloseForms()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
        Console.SetError(oldError)
        Environment.CurrentDirectory = oldFolder
        Directory.Delete(Folder, True)
    End Sub

    Friend Shared ReadOnly Property Forms As Global.EvriNex.My.MyProject.MyForms
        Get
            Return Global.EvriNex.My.MyProject.Forms
        End Get
    End Property

    Protected Shared Sub CloseForms()
        Forms.frmadd = Nothing
        Forms.frmhelp = Nothing
        Forms.frmunlock = Nothing
        Forms.form1 = Nothing
    End Sub

    ' Starts the main window as Main does, without the message loop; a restart when called again.
    Protected Shared Function Start() As form1
        CloseForms()
        ReDim evnt(200, 4)
        Forms.form1.Show()
        Return Forms.form1
    End Function

    Protected Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Protected Shared Sub Tick()
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Forms.form1.Timer1, New Object() {EventArgs.Empty})
    End Sub

    ' Top picture, then "Countdown to date" with the given date and reminder, then Ok.
    Protected Shared Sub AddByDate(ByVal name As String, ByVal target As Date, ByVal reminder As String)
        Click(Forms.form1.PictureBox1)
        Dim f = Forms.frmadd
        f.TextBox1.Text = name
        Click(f.Button1)
        f.DateTimePicker1.Value = target
        f.textboxrem.Text = reminder
        Click(f.Button3)
    End Sub

    ' Top picture, then "Count from set time" with years, days, hours, minutes, seconds, then Ok.
    Protected Shared Sub AddFromSetTime(ByVal name As String, ByVal offsets As String(), ByVal reminder As String)
        Click(Forms.form1.PictureBox1)
        Dim f = Forms.frmadd
        f.TextBox1.Text = name
        Click(f.Button2)
        Dim boxes = New TextBox() {f.txtyrs, f.txtdays, f.txthrs, f.txtmins, f.txtsecs}
        For i = 0 To 4
            boxes(i).Text = offsets(i)
        Next
        f.textboxrem.Text = reminder
        Click(f.Button3)
    End Sub

    Protected Shared Function Items() As String()
        Return Forms.form1.ListBox1.Items.Cast(Of String)().ToArray()
    End Function

    Protected Function KeyFile() As String()
        Return File.ReadAllLines("\windows\syscoreevnt.dat")
    End Function
End Class
