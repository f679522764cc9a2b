Option Explicit On
'Master layer file for MyCaf Trial Implementation
Module layertrial
    ''' <summary>
    ''' Entry point for the trial check. It checks the lock file first, then the serial file, then
    ''' the four code files.
    ''' </summary>
    Public Function zero_checkpassword()
        'Exists takes precedence because this may be a lamer begin back after previous dead lock
        '-------NOTE: This is the first function called -------
        'Check if the file has already locked the program
        Dim metaexists As Boolean
        metaexists = pinTRIAL.metaexists()
        If metaexists = True Then
            'Do not do anything to save the program from those who lock
            Call notifymessage("Application Cannot Run - Please contact BrideTix Services", "Program Dead-Locked")
            Application.Exit()
        Else
            'Check if the serial file has been made
            If System.IO.File.Exists("\windows\serial.setting") = False Then
                ' No serial file means a first run. one_checkmajorfiles then finds no code files
                ' and creates all four, the serial file included.
                Call one_checkmajorfiles()
            Else
                'Check the serial number
                Dim serialstatus As String
                serialstatus = checkserial()
                If serialstatus = "serialcorrect" Then
                    ' A matching serial opens the main form, and the code file check still runs
                    ' after it.
                    Dim main As New frmMain()
                    main.Show()
                End If
                metaexists = False
                Call one_checkmajorfiles()
            End If
        End If
    End Function

    Public Function one_checkmajorfiles()
        'Checks if required files in the trial program exist
        'Major files:
        ' - \windows\enc.dll (enc)
        ' - \windows\sofit.ludf (sofit)
        ' - \windows\serial.setting (serial)
        ' - \windows\major.sef (major)
        Dim exist As Integer
        exist = otherexists()
        Select Case exist
            ' All four files are present, so nothing is done.
            Case "4"
                'Files exist
            Case "0"
                'Files do not exist
                Call createTRIALFILES()
            Case Else
                'A file has been tampered with and the program will not run correctly
                Call criticalmessage("Error: 986 - The MyCaf 2.0 system files are corrupt. Please contact BrideTix Services", "Files Corrupt")
                Application.Exit()

        End Select
    End Function

    Public Function two_getcurrentday()
        Return pinTRIAL.getdayresult()
    End Function

End Module
