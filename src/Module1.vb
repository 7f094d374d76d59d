Imports System.IO
Module Module1
    ' Rows 0 to 199 hold the events, packed from row 0; row 200 stays empty so that the delete
    ' loops can read row j + 1. Columns: 0 name, 1 target date, 2 "1" once the event alarm
    ' has sounded, 3 reminder minutes (0 once the reminder has sounded), 4 unused.
    Public evnt(200, 4) As String
    Public ptr As Integer
    Public editevent As Integer
    Public klkd As Integer
    Public kyg As Integer
    Public instid As String
    Public sl As String

    ' Makes the installation id, small enough that form1_Load's arithmetic stays inside Integer.
    Public Sub make_key()
        Randomize()
        kyg = Int(Rnd() * 900000) + 100000
    End Sub

    ' Writes every used row, one column a line.
    Public Sub saveevents()
        Dim i, k As Integer
        Dim sw As New StreamWriter("\windows\rftevents.txt", False)
        For i = 0 To 199
            If evnt(i, 0) <> "" Then
                For k = 0 To 4
                    sw.WriteLine(evnt(i, k))
                Next
            End If
        Next
        sw.Close()
    End Sub

    ' Reads the rows back, packed from row 0.
    Public Sub loadevents()
        Dim i, k As Integer
        Dim sr As New StreamReader("\windows\rftevents.txt")
        Do While sr.Peek() >= 0 And i < 200
            For k = 0 To 4
                evnt(i, k) = sr.ReadLine
            Next
            i += 1
        Loop
        sr.Close()
    End Sub
End Module
