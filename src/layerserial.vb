' Validates an activation key and counts failed entries in an attempts file. checkserial compares
' the first line of the stored setting file with one fixed key. writeserial stores the key through
' writecode when it matches, and otherwise increments the counter.
Option Explicit On
'Serial Module for MyCaf Trial Implementation
Module layerserial
    Public Function checkserial()
        'Gets the serial number in the file and matches it up with the correct serial number
        Dim tr As System.IO.StreamReader
        ' With On Error Resume Next, a missing or unreadable file leaves serial empty, so the
        ' comparison returns serialfalse instead of raising an error.
        On Error Resume Next
        tr = System.IO.File.OpenText("\windows\serial.setting")
        Dim serial As String
        serial = tr.ReadLine()
        tr.Close()
        If serial = "XXXXX-XXXXX-XXXXX-XXXX-XXX" Then
            Return "serialcorrect"
        Else
            Return "serialfalse"
        End If
    End Function

    Public Function writeserial(ByVal serial As String)
        'First check if attempts have been touched
        Dim atotal As Integer
        ' The counter file is created holding 0 on first use, so the read below has a line to
        ' parse.
        If System.IO.File.Exists("\Windows\false.ludf") = False Then
            Dim sw As System.IO.StreamWriter
            sw = System.IO.File.CreateText("\Windows\false.ludf")
            sw.WriteLine("0")
            sw.Close()
        End If
        Dim trs As System.IO.StreamReader
        trs = System.IO.File.OpenText("\Windows\false.ludf")
        atotal = CInt(trs.ReadLine())
        trs.Close()
        ' A count of 3 writes the lock marker, shows the message and exits before any key is
        ' checked. Other counts fall through to the check.
        Select Case (atotal)
            Case 0
                atotal = CInt("0")
            Case "3"
                Call metacreate()
                Call criticalmessage("Wrong serial entered 3 times. Please contact BrideTix Services.  Program has deadlocked.", "DeadLock")
                Application.Exit()
                Exit Function
        End Select
        'Check serial value
        If serial = "XXXXX-XXXXX-XXXXX-XXXX-XXX" Then
            Call writecode("serial", "XXXXX-XXXXX-XXXXX-XXXX-XXX")
            Call notifymessage("Thank you for activating this product. The program is now unlocked.", "Program Unlocked")
            Call notifymessage("The program must be restarted for the changes to take affect. Click OK to exit the program.", "Program Must Be Restarted")
            Application.Exit()

        Else
            atotal = atotal + 1
            Dim sw As System.IO.StreamWriter
            sw = System.IO.File.CreateText("\Windows\false.ludf")
            sw.WriteLine(atotal)
            sw.Close()
            Dim attemptsleft As Integer
            ' After the second failure atotal is 2, so the message reports 1 attempt left.
            attemptsleft = 3 - atotal
            Call criticalmessage("Wrong serial numbered entered. " & attemptsleft & " attempts left. The program will deadlock after all attempts have been used", "Wrong Serial")

        End If
    End Function
End Module
