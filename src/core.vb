' Keeps the program's data folders under \MyCaf in place and supplies shared helpers for one-line
' text files, message boxes and a typed command prompt. verify checks the required folders and
' files one by one. At the first one missing, it calls reinstall, which rebuilds the whole set,
' including a default database, and then tells the user. prompt maps fixed command strings to the
' other routines here, so removeall, terminate, verify and reinstall can all be reached from it.
' The message helpers and the one-line file helpers resume past errors, so failures inside them
' pass silently.
Imports System
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Imports OpenNETCF.ComponentModel
Imports OpenNETCF.Configuration
Imports OpenNETCF.Drawing
Imports OpenNETCF.WindowsCE
Imports OpenNETCF.WindowsCE.Forms
Imports OpenNETCF.Win32
Imports System.IO

Module core

    Dim newmusicpath As String

    Function about()
        about = "BrideTix Core Files v1.3"
    End Function

    ''' <summary>
    ''' Checks in this order: \MyCaf, DataLUDF, its three files, then History. The first missing
    ''' item triggers a single reinstall and ends the check, so later items are not looked at.
    ''' </summary>
    Function verify()
        If System.IO.Directory.Exists("\MyCaf") Then

        Else
            reinstall()
            Exit Function
        End If
        If System.IO.Directory.Exists("\MyCaf\DataLUDF") Then

        Else
            reinstall()
            Exit Function
        End If
        If System.IO.File.Exists("\MyCaf\DataLUDF\currentlevel.ludf") Then

        Else
            reinstall()
            Exit Function
        End If
        If System.IO.File.Exists("\MyCaf\DataLUDF\currentdata.ludf") Then

        Else
            reinstall()
            Exit Function
        End If
        If System.IO.File.Exists("\MyCaf\DataLUDF\data.mcdb") Then

        Else
            reinstall()
            Exit Function
        End If
        If System.IO.Directory.Exists("\MyCaf\History") Then

        Else
            reinstall()
            Exit Function
        End If


    End Function

    ''' <summary>
    ''' Rebuilds everything, not only what was missing. createdatabase rewrites data.mcdb with the
    ''' default entries, so a missing History folder alone still resets the stored database. The
    ''' folders come first because data.mcdb is written into DataLUDF, and CreateDirectory does
    ''' nothing for a folder that already exists.
    ''' </summary>
    Function reinstall()
        System.IO.Directory.CreateDirectory("\MyCaf")
        System.IO.Directory.CreateDirectory("\MyCaf\DataLUDF")
        System.IO.Directory.CreateDirectory("\MyCaf\History")
        layercurrentcaflevel.createcurrentlevel()
        layercurrentdata.createcurrentdatainfo()
        layerhistory.createhistory()
        database.createfiles()
        database.createdatabase()
        notifymessage("One or more of the Layered Utility Data Files which are required to run this program were missing. To resolve this, all the LUDF files have been reinstalled", "LUDF Files Re-Installed")
    End Function

    ''' <summary>
    ''' Returns only the first line of the file. Because errors are resumed, a missing or unreadable
    ''' file gives Nothing instead of raising.
    ''' </summary>
    Function opensudffile(ByVal path As String)
        On Error Resume Next
        Dim objReader As StreamReader = File.OpenText(path)
        Dim value As String = objReader.ReadLine
        objReader.Close()
        opensudffile = value
    End Function

    ''' <summary>
    ''' Replaces the file's whole content with the one line. Any write error is ignored, so the
    ''' caller cannot tell that it failed.
    ''' </summary>
    Function savesudffile(ByVal path As String, ByVal output As String)
        On Error Resume Next
        Dim objWriter As StreamWriter = File.CreateText(path)
        objWriter.WriteLine(output)
        objWriter.Close()
    End Function

    ''' <summary>
    ''' Answers with the string "1" when the file exists and "0" when it does not, not with a
    ''' Boolean.
    ''' </summary>
    Function verifyfile(ByVal path As String)
        On Error Resume Next
        Dim filecheck As Boolean
        filecheck = IO.File.Exists(path)
        If filecheck = False Then
            verifyfile = "0"
        ElseIf filecheck = True Then
            verifyfile = "1"
            Exit Function
        End If
    End Function

    Function criticalmessage(ByVal message As String, ByVal title As String)
        On Error Resume Next
        MsgBox(message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, title)
    End Function

    Function notifymessage(ByVal message As String, ByVal title As String)
        On Error Resume Next
        MsgBox(message, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, title)
    End Function

    Function messageyesno(ByVal message As String, ByVal title As String)
        On Error Resume Next
        Dim result As String
        ' Yes comes back as "6" and No as "7".
        result = MsgBox(message, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, title)
        messageyesno = result
    End Function

    ''' <summary>
    ''' Only the exact command text is compared; hash and parameters are never read. Any text that
    ''' matches no case ends in the critical message.
    ''' </summary>
    Function prompt(ByVal hash As String, ByVal command As String, ByVal parameters As String)
        Select Case command
            Case "!core<removeall>"
                removeall()
            Case "!core<about>"
                notifymessage(about(), "CORE PROMPT")
            Case "!core<terminate>"
                terminate()
            Case "!core<help>"
                help()
            Case "!core<verify>"
                verify()
            Case "!core<reinstall>"
                reinstall()
            Case "!core<trialdata>:_HASHRESET_881/c/d/AUTO"
                pinTRIAL.createTRIALFILES()
            Case Else
                ' This command is matched only inside Case Else. After deleting \windows\meta.mef,
                ' it still falls through to the Incorrect Command message.
                If command = "!core<trialdata>:_HASHDESTROY_META_881/c/d/MANUAL" Then
                    Dim fullPath As String = "\windows\meta.mef"
                    System.IO.File.Delete(fullPath)
                End If
                criticalmessage("Incorrect Command", "CORE PROMPT")

        End Select
    End Function

    ''' <summary>
    ''' Deletes the whole tree recursively, data and history included, so a later verify finds
    ''' \MyCaf missing and reinstalls the defaults. If the folder is already gone, Directory.Delete
    ''' raises and no message appears.
    ''' </summary>
    Function removeall()
        System.IO.Directory.Delete("\MyCaf", True)
        notifymessage("The directory \MyCaf has been removed.", "CORE PROMPT")
    End Function

    Function terminate()
        Application.Exit()
    End Function

    Function help()
        notifymessage("> !core<command>", "CORE PROMPT")
    End Function

End Module
