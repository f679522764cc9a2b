' Maintains a lock marker file and four small code files, and derives a day value from the codes.
' metaexists and metacreate test for and create the marker, and otherexists counts how many code
' files are present. writecode and getcode map a slot name to its file through writetext and
' gettext. createTRIALFILES and makenewday write a full set of four codes, which getdayresult
' sums, squares and looks up in a fixed table.
Option Explicit On
Module pinTRIAL
    Public Function metaexists()
        Dim exists As Boolean
        If System.IO.File.Exists("\windows\meta.mef") Then
            exists = True
            Return exists

        Else
            exists = False
            Return exists
        End If
    End Function

    Public Function metacreate()

        ' Only the file's existence matters to metaexists, so nothing is written into it.
        System.IO.File.Create("\windows\meta.mef")
    End Function


    ''' <summary>
    ''' Returns a count from 0 to 4. The caller treats 4 as intact, 0 as a fresh install and any
    ''' other count as damage.
    ''' </summary>
    Public Function otherexists()
        Dim total As Integer
        total = "0"
        If System.IO.File.Exists("\windows\enc.dll") Then
            total = total + 1
        End If

        If System.IO.File.Exists("\windows\sofit.ludf") Then
            total = total + 1
        End If

        If System.IO.File.Exists("\windows\serial.setting") Then
            total = total + 1
        End If
        If System.IO.File.Exists("\windows\major.sef") Then
            total = total + 1
        End If

        Return total

    End Function


    Public Function createTRIALFILES()
        ' With On Error Resume Next, a failed write to one slot does not stop the remaining slots
        ' from being written.
        On Error Resume Next
        'Cryptic codes will determine if the file is corrupted
        'How to use:
        'getcode("[CODE SLOT FILE]") [CODE SLOT FILE] = enc,sofit,serial,major
        'Example: getcode("enc")
        'To write codes, use
        'writecode("[CODE SLOT FILE]","[CODE]")
        'To make a new days worth of codes, use
        'makenewday("[DAY]")
        writecode("enc", "14")
        writecode("sofit", "35")
        writecode("serial", "72")
        writecode("major", "91")
    End Function

    ''' <summary>
    ''' A day outside 0 to 9 matches no case and writes nothing. For day 9 the sum 81+84+24+57 is
    ''' 246, whose square 60516 maps to 9 in getdayresult.
    ''' </summary>
    Public Function makenewday(ByVal day As Integer)
        Select Case day
            Case "9"
                writecode("enc", "81")
                writecode("sofit", "84")
                writecode("serial", "24")
                writecode("major", "57")
            Case "8"
                writecode("enc", "42")
                writecode("sofit", "21")
                writecode("serial", "35")
                writecode("major", "10")
            Case "7"
                writecode("enc", "38")
                writecode("sofit", "87")
                writecode("serial", "9")
                writecode("major", "14")
            Case "6"
                writecode("enc", "63")
                writecode("sofit", "48")
                writecode("serial", "54")
                writecode("major", "80")
            Case "5"
                writecode("enc", "19")
                writecode("sofit", "5")
                writecode("serial", "73")
                writecode("major", "31")
            Case "4"
                writecode("enc", "57")
                writecode("sofit", "59")
                writecode("serial", "45")
                writecode("major", "34")
            Case "3"
                writecode("enc", "45")
                writecode("sofit", "89")
                writecode("serial", "50")
                writecode("major", "85")
            Case "2"
                writecode("enc", "38")
                writecode("sofit", "87")
                writecode("serial", "73")
                writecode("major", "15")
            Case "1"
                writecode("enc", "90")
                writecode("sofit", "76")
                writecode("serial", "45")
                writecode("major", "50")
            Case "0"
                writecode("enc", "50")
                writecode("sofit", "1")
                writecode("serial", "22")
                writecode("major", "91")
        End Select
    End Function

    ''' <summary>
    ''' An unknown slot name writes nothing.
    ''' </summary>
    Public Function writecode(ByVal slot As String, ByVal data As String)
        Select Case slot
            Case "enc"
                writetext("\windows\enc.dll", data)
            Case "sofit"
                writetext("\windows\sofit.ludf", data)
            Case "serial"
                writetext("\windows\serial.setting", data)
            Case "major"
                writetext("\windows\major.sef", data)
        End Select
    End Function

    ''' <summary>
    ''' An unknown slot name returns Nothing.
    ''' </summary>
    Public Function getcode(ByVal slot As String)
        Select Case slot
            Case "enc"
                Dim enc As String = gettext("\windows\enc.dll")
                Return enc
            Case "sofit"
                Dim sofit As String = gettext("\windows\sofit.ludf")
                Return sofit
            Case "serial"
                Dim serial As String = gettext("\windows\serial.setting")
                Return serial
            Case "major"
                Dim major As String = gettext("\windows\major.sef")
                Return major
        End Select
    End Function


    Public Function writetext(ByVal path As String, ByVal data As String)
        Dim sw As System.IO.StreamWriter
        sw = System.IO.File.CreateText(path)
        ' Write adds no line break, so ReadLine in gettext returns the code exactly. CreateText
        ' replaces any previous content.
        sw.Write(data)
        sw.Close()
    End Function

    Public Function gettext(ByVal path As String)
        Dim tr As System.IO.TextReader
        tr = System.IO.File.OpenText(path)
        Dim returntext As String
        returntext = tr.ReadLine()
        tr.Close()
        Return returntext
    End Function

    Public Function getdayresult()
        'Checks the current dates value
        Dim val As Integer
        Dim total As Integer
        ' Each code string is converted to a number as it is added. For the set from
        ' createTRIALFILES, 14+35+72+91 is 212, and 212 squared is 44944, which gives 10.
        total = getcode("enc")
        total = total + getcode("sofit")
        total = total + getcode("serial")
        total = total + getcode("major")
        ' Squaring depends only on the sum, so two code sets with equal sums give the same value.
        total = total * total
        Select Case total
            Case "44944"
                val = "10"
            Case "60516"
                val = "9"
            Case "11664"
                val = "8"
            Case "21904"
                val = "7"
            Case "60025"
                val = "6"
            Case "16384"
                val = "5"
            Case "38025"
                val = "4"
            Case "72361"
                val = "3"
            Case "45369"
                val = "2"
            Case "68121"
                val = "1"
            Case "26896"
                val = "100"
        End Select
        ' val starts at 0 and no table entry yields 0, so 0 here means the square matched nothing.
        ' The day 0 set, whose sum 164 squares to 26896, is written before exiting.
        If val = 0 Then
            Call notifymessage("Error 986: MyCaf 2.0 files have been corrupted. Please contact BrideTix services.", "Error 986")
            Call makenewday("0")
            Application.Exit()
        Else
            Return val
        End If
    End Function

End Module
