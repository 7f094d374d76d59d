' Stand-in for Microsoft.WindowsCE.Forms.InputPanel, the Windows Mobile soft keyboard, which
' does not exist off the device. It only keeps the Enabled flag that the program sets.
Namespace Global.Microsoft.WindowsCE.Forms
    Public Class InputPanel
        Public Property Enabled As Boolean
    End Class
End Namespace
