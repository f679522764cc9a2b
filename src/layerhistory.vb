' Archives the day's accumulated data into a per-month folder, then returns both the data file and
' the level file to their starting contents.
Option Explicit On
Module layerhistory
    Public Function createhistory()
        System.IO.Directory.CreateDirectory("\MyCaf\History\")
    End Function

    Public Function puttohistory()
        Dim result As String
        Dim currentday as string
        Dim currentmonth as String
        result = getcurrentdatainfo()
        currentmonth = Date.Today.Month.ToString()
        currentday = Date.Today.Day.ToString
        System.IO.Directory.CreateDirectory("\MyCaf\History\" & currentmonth)
        ' For month 3, day 5 the path is \MyCaf\History\3\3 5.txt, because month and day are not
        ' zero-padded.
        Dim historyfile As String = "\MyCaf\History\" & currentmonth & "\" & currentmonth & " " & currentday & ".txt"
        Dim sw as System.IO.StreamWriter
        'Removes old file and creates new one
        sw = System.IO.File.CreateText(historyfile)
        sw.Write(result)
        sw.Close()
        'Resets amount and total
        Call resetcurrentdata()
        Call resetcurrentlevel()
    End Function
End Module
