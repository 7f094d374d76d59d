<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(form1))
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lbldays = New System.Windows.Forms.Label
        Me.lblhrs = New System.Windows.Forms.Label
        Me.lblmins = New System.Windows.Forms.Label
        Me.lblsecs = New System.Windows.Forms.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.lblyrs = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.lbldesc = New System.Windows.Forms.Label
        Me.lbltod = New System.Windows.Forms.Label
        Me.mainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.BackColor = System.Drawing.Color.DodgerBlue
        Me.ListBox1.Enabled = False
        Me.ListBox1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular)
        Me.ListBox1.Location = New System.Drawing.Point(9, 96)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(154, 128)
        Me.ListBox1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(167, 115)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(66, 21)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(167, 181)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(66, 21)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lbldays
        '
        Me.lbldays.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lbldays.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lbldays.Location = New System.Drawing.Point(41, 20)
        Me.lbldays.Name = "lbldays"
        Me.lbldays.Size = New System.Drawing.Size(44, 26)
        Me.lbldays.Text = "0"
        Me.lbldays.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblhrs
        '
        Me.lblhrs.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblhrs.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblhrs.Location = New System.Drawing.Point(89, 20)
        Me.lblhrs.Name = "lblhrs"
        Me.lblhrs.Size = New System.Drawing.Size(34, 26)
        Me.lblhrs.Text = "0"
        Me.lblhrs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblmins
        '
        Me.lblmins.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblmins.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblmins.Location = New System.Drawing.Point(130, 20)
        Me.lblmins.Name = "lblmins"
        Me.lblmins.Size = New System.Drawing.Size(37, 26)
        Me.lblmins.Text = "0"
        Me.lblmins.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblsecs
        '
        Me.lblsecs.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblsecs.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblsecs.Location = New System.Drawing.Point(178, 20)
        Me.lblsecs.Name = "lblsecs"
        Me.lblsecs.Size = New System.Drawing.Size(33, 26)
        Me.lblsecs.Text = "0"
        Me.lblsecs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 268)
        '
        'lblyrs
        '
        Me.lblyrs.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblyrs.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblyrs.Location = New System.Drawing.Point(7, 20)
        Me.lblyrs.Name = "lblyrs"
        Me.lblyrs.Size = New System.Drawing.Size(28, 26)
        Me.lblyrs.Text = "0"
        Me.lblyrs.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(3, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(213, 21)
        Me.Label2.Text = "Yrs   Days   Hrs   Mins   Secs"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'lbldesc
        '
        Me.lbldesc.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lbldesc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lbldesc.ForeColor = System.Drawing.Color.Black
        Me.lbldesc.Location = New System.Drawing.Point(3, 51)
        Me.lbldesc.Name = "lbldesc"
        Me.lbldesc.Size = New System.Drawing.Size(237, 14)
        Me.lbldesc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbltod
        '
        Me.lbltod.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lbltod.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.lbltod.ForeColor = System.Drawing.Color.Firebrick
        Me.lbltod.Location = New System.Drawing.Point(3, 69)
        Me.lbltod.Name = "lbltod"
        Me.lbltod.Size = New System.Drawing.Size(237, 14)
        Me.lbltod.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mainMenu1
        '
        Me.mainMenu1.MenuItems.Add(Me.MenuItem1)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem2)
        Me.mainMenu1.MenuItems.Add(Me.MenuItem3)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "Help"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-Alarm stop-"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "StandBy"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lblyrs)
        Me.Panel1.Controls.Add(Me.lbldays)
        Me.Panel1.Controls.Add(Me.lblhrs)
        Me.Panel1.Controls.Add(Me.lblmins)
        Me.Panel1.Controls.Add(Me.lblsecs)
        Me.Panel1.Location = New System.Drawing.Point(3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(224, 44)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(6, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(230, 48)
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(167, 148)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(66, 21)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.LightSkyBlue
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lbltod)
        Me.Controls.Add(Me.lbldesc)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.KeyPreview = True
        Me.Menu = Me.mainMenu1
        Me.Name = "form1"
        Me.Text = "Event Countdown V2.2"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbldays As System.Windows.Forms.Label
    Friend WithEvents lblhrs As System.Windows.Forms.Label
    Friend WithEvents lblmins As System.Windows.Forms.Label
    Friend WithEvents lblsecs As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lblyrs As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbldesc As System.Windows.Forms.Label
    Friend WithEvents lbltod As System.Windows.Forms.Label
    Private WithEvents mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox

End Class
