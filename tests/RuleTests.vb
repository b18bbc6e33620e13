''' <summary>
''' The rules that the jobs rest on, as the comments in mdlMiscFunctions and mdlFileVarManagement
''' state them.
''' </summary>
Public Class RuleTests
    ''' <summary>
    ''' S keeps the test paths on the platform's separator, "/" under Mono on Linux.
    ''' </summary>
    Private Shared ReadOnly S As Char = Path.DirectorySeparatorChar

    <Fact>
    Public Sub GetFolderNameFromPath_GivesLastSegment()
        Assert.Equal("Projekt", GetFolderNameFromPath("C:" & S & "Daten" & S & "Projekt"))
        ' With a trailing separator the result keeps it, so "Daten" & S comes back.
        Assert.Equal("Daten" & S, GetFolderNameFromPath("C:" & S & "Daten" & S))
        Assert.Equal("Projekt", GetFolderNameFromPath("Projekt"))
        ' A string with no separator comes back whole, and an empty one gives Nothing.
        Assert.Null(GetFolderNameFromPath(""))
    End Sub

    Private Shared Function Lies(Inhalt As String) As DataTable
        Dim Datei = Path.GetTempFileName()
        File.WriteAllText(Datei, Inhalt)
        Dim Tabelle As DataTable = Nothing
        ' Read_CSV fills the table through its first argument and may set it to Nothing.
        Read_CSV(Tabelle, Datei)
        File.WriteAllText(Datei, "") ' fails while Read_CSV still holds the file
        File.Delete(Datei)
        Return Tabelle
    End Function

    <Fact>
    Public Sub Read_CSV_PadsShortRowsAndStopsAtBlankLine()
        ' "x;y" is padded to three columns with "", and the blank line ends reading, so the row
        ' after it is dropped.
        Dim Tabelle = Lies("A;B;C" & vbLf & "x;y" & vbLf & vbLf & "nach;der;Leerzeile" & vbLf)
        Assert.Equal(1, Tabelle.Rows.Count)
        Assert.Equal({"x", "y", ""}, Tabelle.Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub Read_CSV_GivesNothingForLongRowHeaderOnlyAndMissingFile()
        ' A row longer than the header, or a header with no rows, gives Nothing.
        Assert.Null(Lies("A;B" & vbLf & "1;2;3" & vbLf))
        Assert.Null(Lies("A;B" & vbLf))
        Dim Tabelle As New DataTable
        ' A missing file sets even an already existing table to Nothing.
        Read_CSV(Tabelle, Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        Assert.Null(Tabelle)
    End Sub

    <Fact>
    Public Sub Write_CSV_OfNothingLeavesEmptyFile()
        Dim Datei = Path.GetTempFileName()
        File.WriteAllText(Datei, "alt")
        ' Writing Nothing truncates the old content and leaves an empty file.
        Write_CSV(Nothing, Datei)
        Assert.Equal("", File.ReadAllText(Datei))
        File.Delete(Datei)
    End Sub
End Class
