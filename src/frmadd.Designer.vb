<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmadd
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtsecs = New System.Windows.Forms.TextBox()
        Me.txtmins = New System.Windows.Forms.TextBox()
        Me.txthrs = New System.Windows.Forms.TextBox()
        Me.txtdays = New System.Windows.Forms.TextBox()
        Me.txtyrs = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel()
        Me.textboxrem = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 19)
        Me.Label1.Text = "Event description"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.DodgerBlue
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox1.Location = New System.Drawing.Point(114, 4)
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(121, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Button1.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Button1.Location = New System.Drawing.Point(4, 33)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(113, 20)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Countdown to date"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Button2.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Button2.Location = New System.Drawing.Point(123, 33)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(112, 20)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "Count from set time"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "MM/dd/yyyy HH:mm:ss  tt"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(21, 68)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.ShowUpDown = True
        Me.DateTimePicker1.Size = New System.Drawing.Size(194, 22)
        Me.DateTimePicker1.TabIndex = 6
        Me.DateTimePicker1.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button3.Location = New System.Drawing.Point(16, 144)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 20)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "Ok"
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Button4.Location = New System.Drawing.Point(148, 144)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(72, 20)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "Cancel"
        Me.Button4.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSkyBlue
        Me.Panel1.Controls.Add(Me.txtsecs)
        Me.Panel1.Controls.Add(Me.txtmins)
        Me.Panel1.Controls.Add(Me.txthrs)
        Me.Panel1.Controls.Add(Me.txtdays)
        Me.Panel1.Controls.Add(Me.txtyrs)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(5, 67)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(232, 44)
        Me.Panel1.Visible = False
        '
        'txtsecs
        '
        Me.txtsecs.Location = New System.Drawing.Point(183, 19)
        Me.txtsecs.MaxLength = 4
        Me.txtsecs.Name = "txtsecs"
        Me.txtsecs.Size = New System.Drawing.Size(35, 21)
        Me.txtsecs.TabIndex = 15
        '
        'txtmins
        '
        Me.txtmins.Location = New System.Drawing.Point(140, 19)
        Me.txtmins.MaxLength = 4
        Me.txtmins.Name = "txtmins"
        Me.txtmins.Size = New System.Drawing.Size(35, 21)
        Me.txtmins.TabIndex = 10
        '
        'txthrs
        '
        Me.txthrs.Location = New System.Drawing.Point(99, 19)
        Me.txthrs.MaxLength = 4
        Me.txthrs.Name = "txthrs"
        Me.txthrs.Size = New System.Drawing.Size(35, 21)
        Me.txthrs.TabIndex = 9
        '
        'txtdays
        '
        Me.txtdays.Location = New System.Drawing.Point(57, 19)
        Me.txtdays.MaxLength = 3
        Me.txtdays.Name = "txtdays"
        Me.txtdays.Size = New System.Drawing.Size(35, 21)
        Me.txtdays.TabIndex = 8
        '
        'txtyrs
        '
        Me.txtyrs.Location = New System.Drawing.Point(24, 19)
        Me.txtyrs.MaxLength = 1
        Me.txtyrs.Name = "txtyrs"
        Me.txtyrs.Size = New System.Drawing.Size(22, 21)
        Me.txtyrs.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(231, 17)
        Me.Label4.Text = "Yrs    Days    Hrs    Mins   Secs"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'textboxrem
        '
        Me.textboxrem.Location = New System.Drawing.Point(72, 117)
        Me.textboxrem.MaxLength = 2
        Me.textboxrem.Name = "textboxrem"
        Me.textboxrem.Size = New System.Drawing.Size(25, 21)
        Me.textboxrem.TabIndex = 13
        Me.textboxrem.Text = "0"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(1, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 17)
        Me.Label2.Text = "Reminde me"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(101, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 17)
        Me.Label3.Text = "minutes before event"
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "'View Calendar'"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(21, 89)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(98, 22)
        Me.DateTimePicker2.TabIndex = 16
        Me.DateTimePicker2.Visible = False
        '
        'frmadd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DateTimePicker2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.textboxrem)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Menu = Me.MainMenu1
        Me.Name = "frmadd"
        Me.Text = "Add Event"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtdays As System.Windows.Forms.TextBox
    Friend WithEvents txtyrs As System.Windows.Forms.TextBox
    Friend WithEvents txthrs As System.Windows.Forms.TextBox
    Friend WithEvents txtsecs As System.Windows.Forms.TextBox
    Friend WithEvents txtmins As System.Windows.Forms.TextBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents textboxrem As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
End Class
