' Holds program-wide state and file helpers: a per-user data folder under the Personal (Documents)
' folder, the language and directory settings with their binary load and save, and
' semicolon-separated import and export between text files and DataTables. ErstelleOrdner has to
' run before Read_StdEinst or Write_StdEinst, because both open a file inside HomePfad and
' FileStream throws when that folder is missing.
Imports System.IO

Module mdlFileVarManagement

    Public HomePfad As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\TalmeraCMS"

    Public Sub ErstelleOrdner()
        'Wenn noch kein "TalmeraCMS"-Ordner existiert, wird dieser jetzt angelegt
        If Directory.Exists(HomePfad) = False Then
            Directory.CreateDirectory(HomePfad)
        End If
    End Sub

    Public Structure StdEinst
        Public Sprache As String
        Public Verzeichnis As String
    End Structure
    Public StandardEinstellungen As StdEinst

    Public Sub Read_StdEinst()
        Dim StdEinst As String = HomePfad & "\StdEinst.ec"

        ' Opened outside the Try, so a failure to open reaches the caller instead of falling back
        ' to the defaults.
        Dim Datei As New FileStream(StdEinst, FileMode.OpenOrCreate, FileAccess.Read)
        Dim Reader As New BinaryReader(Datei)

        Try
            ' Order must match Write_StdEinst: language first, then directory, each as a
            ' length-prefixed BinaryWriter string.
            StandardEinstellungen.Sprache = Reader.ReadString
            StandardEinstellungen.Verzeichnis = Reader.ReadString
        Catch ex As Exception
            ' An empty or truncated file makes ReadString throw; both fields are reset together,
            ' so a half-read file leaves no mixed values.
            StandardEinstellungen.Sprache = "Deutsch"
            StandardEinstellungen.Verzeichnis = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Finally
            Reader.Close()
        End Try
    End Sub

    Public Sub Write_StdEinst()
        Dim StdEinst As String = HomePfad & "\StdEinst.ec"

        ' FileMode.Create truncates an existing file, so the two strings become its whole content.
        Dim Datei As New FileStream(StdEinst, FileMode.Create, FileAccess.Write)
        Dim Writer As New BinaryWriter(Datei)

        ' BinaryWriter.Write throws on a Nothing string, so both fields must be set first, for
        ' example by Read_StdEinst.
        Writer.Write(StandardEinstellungen.Sprache)
        Writer.Write(StandardEinstellungen.Verzeichnis)

        Writer.Close()
    End Sub

    Public TabelleDatei As New DataTable("Datei")

    ''' <summary>
    ''' Replaces ImportTable with a new table whose columns are named by the first line. ImportTable
    ''' ends as Nothing when there are no data rows, the file can't be opened, or any step throws,
    ''' for example on a duplicate column name.
    ''' </summary>
    Public Sub Read_CSV(ByRef ImportTable As DataTable, ByVal Path As String)
        Dim Column As Integer = 0
        Dim Columns As Integer = 0
        Dim Zeile As String() = Nothing
        Dim Text As String = ""

        Dim DateiStream As FileStream
        Dim Reader As StreamReader = Nothing
        Dim NewRow As DataRow

        Try
            DateiStream = New FileStream(Path, FileMode.Open, FileAccess.Read)
            Reader = New StreamReader(DateiStream)

            Text = Reader.ReadLine
            Zeile = Split(Text, ";")
            'Spaltenzahl merken
            If UBound(Zeile) >= 0 Then
                Columns = UBound(Zeile) + 1

                'ImportTable dimensionieren
                ImportTable = New DataTable()
                For Column = 0 To Columns - 1
                    ImportTable.Columns.Add(Zeile(Column))
                Next

                Do
                    Text = Reader.ReadLine
                    ' ReadLine returns Nothing at end of file, and Nothing equals "" in VB, so
                    ' reading stops at the first blank line or at the end.
                    If Text = "" Then Exit Do

                    Zeile = Split(Text, ";")
                    If UBound(Zeile) >= 0 Then
                        NewRow = ImportTable.NewRow
                        For Column = 0 To Columns - 1
                            ' Cells are preset to "", so a short line is padded: with header
                            ' "a;b;c", the line "1;2" becomes "1","2","". A line with more fields
                            ' than the header throws, and the whole import becomes Nothing.
                            NewRow.Item(Column) = ""
                        Next
                        For Column = 0 To UBound(Zeile)
                            NewRow.Item(Column) = Zeile(Column)
                        Next
                        ImportTable.Rows.Add(NewRow)
                    End If
                Loop
                If ImportTable.Rows.Count = 0 Then
                    ImportTable = Nothing
                    Exit Sub
                End If
            Else
                ImportTable = Nothing
                Exit Sub
            End If
        Catch ex As Exception
            ImportTable = Nothing
        Finally
            ' Closing the reader also closes DateiStream; Reader is still Nothing only if opening
            ' failed first.
            If Not Reader Is Nothing Then Reader.Close()
        End Try
    End Sub

    Public MsgTitle As String = "TalmeraCMS 1.0"

    Public Sub Write_CSV(ByVal ExportTable As DataTable, ByVal Path As String)
        Dim Column As Integer = 0
        Dim Row As Integer = 0
        Dim Text As String = ""

        Dim DateiStream As FileStream
        Dim Writer As StreamWriter = Nothing

        Try
            DateiStream = New FileStream(Path, FileMode.Create, FileAccess.Write)
            Writer = New StreamWriter(DateiStream, System.Text.Encoding.UTF8)

            'Headline schreiben
            If Not ExportTable Is Nothing Then
                If ExportTable.Columns.Count > 1 Then
                    For Column = 0 To ExportTable.Columns.Count - 2
                        Text = Text & ExportTable.Columns(Column).Caption & ";"
                    Next
                End If
                ' The last column gets no trailing ";", so each line holds exactly one field per
                ' column.
                Text = Text & ExportTable.Columns(ExportTable.Columns.Count - 1).Caption
                Writer.WriteLine(Text)

                If ExportTable.Rows.Count > 0 Then
                    For Row = 0 To ExportTable.Rows.Count - 1
                        Text = ""
                        If ExportTable.Columns.Count > 1 Then
                            For Column = 0 To ExportTable.Columns.Count - 2
                                Text = Text & ExportTable.Rows(Row).Item(Column) & ";"
                            Next
                        End If
                        Text = Text & ExportTable.Rows(Row).Item(ExportTable.Columns.Count - 1)
                        Writer.WriteLine(Text)
                    Next
                End If
            End If
        Catch ex As Exception
            ' Errors are only shown in a message box titled MsgTitle and are not passed to the
            ' caller; lines written before the error stay in the file.
            MessageBox.Show(ex.Message, MsgTitle)
        Finally
            If Not Writer Is Nothing Then Writer.Close()
        End Try
    End Sub
End Module
