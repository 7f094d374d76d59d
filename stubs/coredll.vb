' Stand-in for the device's coredll calls PlaySound and SetSystemPowerState, which do not exist
' off the device. Each call is reported on standard error and answers success.
Friend Module coredll
    Public Function PlaySound(ByVal szSound As String, ByVal hMod As IntPtr, ByVal fdwSound As Integer) As Boolean
        Console.Error.WriteLine("PlaySound " & If(szSound, "(none)") & " flags &H" & Hex(fdwSound))
        Return True
    End Function

    Public Function SetSystemPowerState(ByVal psState As String, ByVal StateFlags As Integer, ByVal Options As Integer) As Integer
        Console.Error.WriteLine("SetSystemPowerState &H" & Hex(StateFlags) & " options &H" & Hex(Options))
        Return 0
    End Function
End Module
