' Stores five named entries, each a name with a whole-number value, in the text file data.mcdb as
' ten lines of alternating name and value. createdatabase writes the default set. Each getvalue
' function reads one pair back and caches it in the module fields. writedata changes one slot and
' then rewrites all ten lines from those fields, so the slots not being changed should be loaded
' first. backupdatabase and restoredatabase copy the whole file to and from another path.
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

Module database

    ''' <summary>
    ''' Cache of the five pairs, filled by the getvalue functions and by writedata and written back
    ''' by writedata. A slot never loaded keeps an empty name and 0.
    ''' </summary>
    Dim value1name As String
    Dim value1value As Integer
    Dim value2name As String
    Dim value2value As Integer
    Dim value3name As String
    Dim value3value As Integer
    Dim value4name As String
    Dim value4value As Integer
    Dim value5name As String
    Dim value5value As Integer

    Function aboutme()
        Dim f As New frmAboutDatabase
        f.Show()
    End Function

    Function versioninfo()
        versioninfo = "V 1.0 BETA, embedded Core Plugin"
    End Function

    Function createfiles()
        Directory.CreateDirectory("\MyCaf")
        Directory.CreateDirectory("\MyCaf\DataLUDF")

    End Function

    ''' <summary>
    ''' Overwrites any existing data.mcdb with the five default pairs. For example, the first two
    ''' lines, Filter and 180, form slot 1.
    ''' </summary>
    Function createdatabase()
        Dim objWriter As StreamWriter = File.CreateText("\MyCaf\DataLUDF\data.mcdb")
        objWriter.WriteLine("Filter")
        objWriter.WriteLine("180")
        objWriter.WriteLine("Tea")
        objWriter.WriteLine("80")
        objWriter.WriteLine("Coke")
        objWriter.WriteLine("45")
        objWriter.WriteLine("Espresso")
        objWriter.WriteLine("120")
        objWriter.WriteLine("Mocha")
        objWriter.WriteLine("86")
        objWriter.Close()

    End Function

    ''' <summary>
    ''' Reads the first two lines as slot 1 and returns them in a new ListBox, with the name as item
    ''' 0 and the value as item 1. There is no error handling, so a missing file raises, and a value
    ''' line that is not a whole number raises when it is stored in value1value.
    ''' </summary>
    Function getvalue1()
        Dim value1 As ListBox
        Dim name As String

        Dim objReader As StreamReader = File.OpenText("\MyCaf\DataLUDF\data.mcdb")
        name = objReader.ReadLine
        Dim value As String = objReader.ReadLine
        objReader.Close()

        value1 = New ListBox
        value1.Items.Add(name)
        value1.Items.Add(value)

        value1name = name
        value1value = value

        getvalue1 = value1

    End Function

    Function getvalue2()
        Dim value2 As ListBox
        Dim name As String

        Dim objReader As StreamReader = File.OpenText("\MyCaf\DataLUDF\data.mcdb")
        ' Slot N starts after 2*(N-1) skipped lines. Here the two lines of slot 1 are skipped, so
        ' with the defaults this reads Tea and 80.
        objReader.ReadLine()
        objReader.ReadLine()
        name = objReader.ReadLine
        Dim value As String = objReader.ReadLine
        objReader.Close()

        value2 = New ListBox
        value2.Items.Add(name)
        value2.Items.Add(value)

        value2name = name
        value2value = value

        getvalue2 = value2

    End Function

    Function getvalue3()
        Dim value3 As ListBox
        Dim name As String

        Dim objReader As StreamReader = File.OpenText("\MyCaf\DataLUDF\data.mcdb")
        ' Four lines are skipped for slots 1 and 2, so slot 3 is lines five and six; with the
        ' defaults that is Coke and 45.
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        name = objReader.ReadLine
        Dim value As String = objReader.ReadLine
        objReader.Close()

        value3 = New ListBox
        value3.Items.Add(name)
        value3.Items.Add(value)

        value3name = name
        value3value = value

        getvalue3 = value3

    End Function

    Function getvalue4()
        Dim value4 As ListBox
        Dim name As String

        Dim objReader As StreamReader = File.OpenText("\MyCaf\DataLUDF\data.mcdb")
        ' Six lines are skipped, so slot 4 is lines seven and eight; with the defaults that is
        ' Espresso and 120.
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        name = objReader.ReadLine
        Dim value As String = objReader.ReadLine
        objReader.Close()

        value4 = New ListBox
        value4.Items.Add(name)
        value4.Items.Add(value)

        value4name = name
        value4value = value

        getvalue4 = value4

    End Function

    Function getvalue5()
        Dim value5 As ListBox
        Dim name As String

        Dim objReader As StreamReader = File.OpenText("\MyCaf\DataLUDF\data.mcdb")
        ' Eight lines are skipped, so slot 5 is the last two lines; with the defaults that is
        ' Mocha and 86.
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        objReader.ReadLine()
        name = objReader.ReadLine
        Dim value As String = objReader.ReadLine
        objReader.Close()

        value5 = New ListBox
        value5.Items.Add(name)
        value5.Items.Add(value)

        value5name = name
        value5value = value

        getvalue5 = value5

    End Function

    ''' <summary>
    ''' Slot must be 1 to 5; any other number changes no field, but the file is still rewritten. For
    ''' example, with all slots loaded from the defaults, writedata(2, "Latte", 95) turns lines
    ''' three and four into Latte and 95 and leaves the other eight lines as they were.
    ''' </summary>
    Function writedata(ByVal slot As Integer, ByVal name As String, ByVal value As Integer)
        Select Case slot
            Case 1
                value1name = name
                value1value = value
            Case 2
                value2name = name
                value2value = value
            Case 3
                value3name = name
                value3value = value
            Case 4
                value4name = name
                value4value = value
            Case 5
                value5name = name
                value5value = value
        End Select
        ' The file is rebuilt entirely from the cached fields, so a slot not loaded in this
        ' session is written as a blank name and 0. Values are written as decimal text, which the
        ' getvalue functions convert back.
        Dim objWriter As StreamWriter = File.CreateText("\MyCaf\DataLUDF\data.mcdb")
        objWriter.WriteLine(value1name)
        objWriter.WriteLine(value1value)
        objWriter.WriteLine(value2name)
        objWriter.WriteLine(value2value)
        objWriter.WriteLine(value3name)
        objWriter.WriteLine(value3value)
        objWriter.WriteLine(value4name)
        objWriter.WriteLine(value4value)
        objWriter.WriteLine(value5name)
        objWriter.WriteLine(value5value)
        objWriter.Close()
        notifymessage("Database Updated.", "Database Updated")
    End Function

    Function backupdatabase(ByVal finalpath As String)
        ' File.Copy without the overwrite flag raises when finalpath already exists, and then the
        ' success message is not shown.
        File.Copy("\MyCaf\DataLUDF\data.mcdb", finalpath)
        notifymessage("Backup successful.", "Complete")
    End Function

    Function restoredatabase(ByVal restorepath As String)
        ' The restore file is read in full before the current database is deleted, so a missing or
        ' unreadable file, or the database itself, leaves the current database as it was.
        Dim restored() As Byte = System.IO.File.ReadAllBytes(restorepath)
        ' The restored bytes are written as they are, without checking that they hold ten lines; a
        ' malformed file only surfaces later, when the getvalue functions read it.
        System.IO.File.Delete("\MyCaf\DataLUDF\data.mcdb")
        System.IO.File.WriteAllBytes("\MyCaf\DataLUDF\data.mcdb", restored)

    End Function

End Module
