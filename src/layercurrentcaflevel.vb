' Keeps one running integer in a single text file. Create writes 0, get returns the first line as
' a string, add rewrites the file with the sum, and reset recreates the file at 0.
Option Explicit On
Module layercurrentcaflevel
    Public Function createcurrentlevel()
        Dim sw As System.IO.StreamWriter
        sw = System.IO.File.CreateText("\MyCaf\DataLUDF\currentlevel.ludf")
        sw.WriteLine("0")
        sw.Close()
    End Function
    Public Function getcurrentlevel()
        Dim tr As System.IO.StreamReader
        tr = System.IO.File.OpenText("\MyCaf\DataLUDF\currentlevel.ludf")
        Dim output As String
        output = tr.ReadLine()
        tr.Close()
        Return output
    End Function
    Public Function addcurrentlevel(ByVal amount As Integer)
        Dim newcaffeinelevel As Integer
        ' The stored string is converted to a number for the sum, so a stored 120 plus an amount
        ' of 80 writes 200. The file must already exist when this runs.
        newcaffeinelevel = getcurrentlevel() + amount
        Dim sw As System.IO.StreamWriter
        sw = System.IO.File.CreateText("\MyCaf\DataLUDF\currentlevel.ludf")
        sw.WriteLine(newcaffeinelevel)
        sw.Close()
    End Function

    Public Function resetcurrentlevel()
        System.IO.File.Delete("\MyCaf\DataLUDF\currentlevel.ludf")
        Call createcurrentlevel()
    End Function

End Module
