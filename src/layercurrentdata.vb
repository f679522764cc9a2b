Option Explicit On
Module layercurrentdata
    Private currentdata As String
    Public Function createcurrentdatainfo()
        'Create a new currentdatainfo file and writes to it
        Dim sw As System.IO.StreamWriter
        sw = System.IO.File.CreateText("\MyCaf\DataLUDF\currentdata.ludf")
        ' This placeholder stays as the first line, because addcurrentdata only appends after it.
        sw.WriteLine("No Current Data")
        sw.Close()
    End Function
    Public Function getcurrentdatainfo()
        'Gets the current data info
        Dim sr As System.IO.StreamReader
        sr = System.IO.File.OpenText("\MyCaf\DataLUDF\currentdata.ludf")
        ' Returns the whole log, placeholder included.
        currentdata = sr.ReadToEnd
        sr.Close()
        Return currentdata
    End Function
    Public Function addcurrentdata(ByVal value As String)
        'Adds current data to the end of the file
        Dim sw As System.IO.StreamWriter
        sw = System.IO.File.AppendText("\MyCaf\DataLUDF\currentdata.ludf")
        sw.WriteLine(value)
        sw.Close()
    End Function

    Public Function resetcurrentdata()
        ' Delete does not fail when the file is missing. The file is then recreated with only the
        ' placeholder.
        System.IO.File.Delete("\MyCaf\DataLUDF\currentdata.ludf")
        Call createcurrentdatainfo()
    End Function

End Module
