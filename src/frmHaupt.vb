''' <summary>
''' Lets the user pick a directory, browse its subfolders as a tree, list the CSV files of the
''' selected folder and edit one at a time in a grid bound to TabelleDatei. Loading builds the tree
''' with AnzeigeOrdner_frmHaupt, which fills it through the recursive AnzeigeOrdnerPfad and then
''' calls Anzeige_Dateien. Choosing a file runs Read_CSV and rebinds the grid. Editing a cell or
''' removing a row enables btnSpeichern and appends "*" to lblDateiName. That enabled button is the
''' unsaved-changes flag, and the "*" is stripped again whenever the label is turned back into a
''' file name.
''' </summary>
Public Class frmHaupt
    'Variablen Deklaration
    Dim RootVerzeichnis As String

    'Routinen / Funktionen / Sonstiges
    Private Sub frmHaupt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Read_StdEinst must run before the language and tree steps, because both read
        ' StandardEinstellungen.Sprache and .Verzeichnis.
        ErstelleOrdner() 'create target folder if it doesn't exist
        Read_StdEinst()
        EinstSprache_frmHaupt() 'Language Settings
        lblDateiName.Text = "..."
        btnSpeichern.Enabled = False
        AnzeigeOrdner_frmHaupt()
    End Sub
    Private Sub frmHaupt_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Persists settings on close, including a directory chosen through the menu.
        Write_StdEinst()
    End Sub

    'Menuestrip
    Private Sub mnuNeuesVerz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNeuesVerz.Click
        Me.Cursor = Cursors.WaitCursor
        fbdHaupt.ShowNewFolderButton = False
        ' Starts the dialog at the stored directory.
        Try
            fbdHaupt.SelectedPath = StandardEinstellungen.Verzeichnis
        Catch ex As Exception
            fbdHaupt.SelectedPath = Environment.SpecialFolder.Personal
        End Try
        If fbdHaupt.ShowDialog = Windows.Forms.DialogResult.OK Then
            StandardEinstellungen.Verzeichnis = fbdHaupt.SelectedPath
            ' Called directly as a helper; it only asks about saving if a list item is selected
            ' and btnSpeichern is enabled.
            lsvDateien_SelectedIndexChanged(sender, e) 'Save File asking, before the new folder clears the list
            AnzeigeOrdner_frmHaupt()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub mnuBeenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBeenden.Click
        Me.Close()
    End Sub
    Private Sub mnuOptionen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOptionen.Click
        Dim frmMyOptionen As New frmOptionen
        frmMyOptionen.ShowDialog()
        ' Re-applied after the options dialog closes, since that dialog may have changed
        ' StandardEinstellungen.Sprache.
        EinstSprache_frmHaupt()
    End Sub
    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        Dim frmMyInfo As New frmInfo
        frmMyInfo.ShowDialog()
    End Sub
    Private Sub mnuHilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHilfe.Click
        Try
            ' Any language other than English opens the German page; the help paths are relative
            ' to the working directory, and start failures are shown in a message box.
            Select Case StandardEinstellungen.Sprache
                Case "Deutsch"
                    Process.Start("Source\Help\index.html")

                Case "English"
                    Process.Start("Source\Help\index_eng.html")

                Case Else
                    Process.Start("Source\Help\index.html")
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, MsgTitle)
        End Try
    End Sub

    'TreeView & ListView
    Private Sub trvVerz_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles trvVerz.BeforeSelect
        ' Only with unsaved changes: otherwise the call would just read the open file again.
        If btnSpeichern.Enabled Then lsvDateien_SelectedIndexChanged(sender, e) 'Save File asking, while the old folder is still selected
    End Sub
    Private Sub trvVerz_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvVerz.AfterSelect
        Anzeige_Dateien()
    End Sub
    Private Sub lsvDateien_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvDateien.SelectedIndexChanged
        ' Serves both as the list's selection handler and as the save prompt for the tree and
        ' folder-change handlers.
        Dim VerzDat As String = ""
        Dim MsgBoxAns As MsgBoxResult = MsgBoxResult.No
        ' The event also fires when the selection is cleared; with no selected item nothing
        ' happens and pending edits stay in the grid.
        If lsvDateien.SelectedItems.Count > 0 Then
            If btnSpeichern.Enabled Then 'Save File asking
                Select Case StandardEinstellungen.Sprache
                    Case "Deutsch"
                        ' Drops the trailing "*", e.g. "daten.csv*" becomes "daten.csv"; this
                        ' holds because btnSpeichern is only enabled together with the "*" being
                        ' appended.
                        MsgBoxAns = MsgBox("Sollen die Änderungen in '" & lblDateiName.Text.Substring(0, Len(lblDateiName.Text) - 1) & "' gespeichert werden?", MsgBoxStyle.YesNo, MsgTitle)
                    Case "English"
                        MsgBoxAns = MsgBox("Do you want to save changes in '" & lblDateiName.Text.Substring(0, Len(lblDateiName.Text) - 1) & "'?", MsgBoxStyle.YesNo, MsgTitle)
                    Case Else
                        MsgBoxAns = MsgBox("Sollen die Änderungen in '" & lblDateiName.Text.Substring(0, Len(lblDateiName.Text) - 1) & "' gespeichert werden?", MsgBoxStyle.YesNo, MsgTitle)
                End Select
                ' Answering No discards the edits, because the following Read_CSV replaces the
                ' table contents.
                If MsgBoxAns = MsgBoxResult.Yes Then 'Datei speichern
                    Try
                        ' The list selection may already have moved to the new file, so the old
                        ' file's path comes from the tree node and the label, not from
                        ' SelectedItems.
                        VerzDat = RootVerzeichnis & trvVerz.SelectedNode.FullPath & "\" & lblDateiName.Text.Substring(0, Len(lblDateiName.Text) - 1)
                        Write_CSV(TabelleDatei, VerzDat)
                    Catch ex As Exception
                        ' A failed save is only reported; loading of the newly selected file
                        ' continues afterwards.
                        MessageBox.Show(ex.Message, MsgTitle)
                    End Try
                End If
            End If

            ' The item's Name is the full file path, used as the item key in Anzeige_Dateien.
            VerzDat = lsvDateien.SelectedItems(0).Name
            Read_CSV(TabelleDatei, VerzDat)
            grdHaupt.DataSource = Nothing       'Reset the Datagridview
            grdHaupt.DataSource = TabelleDatei
            ' A freshly read file has no pending changes.
            btnSpeichern.Enabled = False
            btnSpeichern.BackgroundImage = imlHaupt.Images.Item(1)
            lblDateiName.Text = GetFolderNameFromPath(lsvDateien.SelectedItems(0).Name)
        End If
    End Sub

    'Main DataGridView
    Private Sub btnVerzOeffnen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVerzOeffnen.Click
        mnuNeuesVerz_Click(sender, e)
    End Sub
    Private Sub grdHaupt_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdHaupt.CellBeginEdit
        ' Starting an edit marks the file as changed, even if the value ends up the same.
        btnSpeichern.Enabled = True
        btnSpeichern.BackgroundImage = imlHaupt.Images.Item(0)
        ' Appends the "*" only once; the label never starts empty, since it is "..." or a file
        ' name.
        If Not lblDateiName.Text.Substring(lblDateiName.Text.Length - 1, 1) = "*" Then
            lblDateiName.Text = lblDateiName.Text & "*"
        End If
    End Sub
    Private Sub grdHaupt_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdHaupt.RowsRemoved
        ' Deleting rows marks the file as changed, the same way as an edit.
        btnSpeichern.Enabled = True
        btnSpeichern.BackgroundImage = imlHaupt.Images.Item(0)
        If Not lblDateiName.Text.Substring(lblDateiName.Text.Length - 1, 1) = "*" Then
            lblDateiName.Text = lblDateiName.Text & "*"
        End If
    End Sub

    'Speichern Button
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        Dim VerzDat As String = ""
        Try
            ' Saves to the currently selected item; with no selection, SelectedItems(0) throws,
            ' the message is shown and the dirty state stays as it was.
            VerzDat = lsvDateien.SelectedItems(0).Name
            Write_CSV(TabelleDatei, VerzDat)
            btnSpeichern.Enabled = False
            btnSpeichern.BackgroundImage = imlHaupt.Images.Item(1)
            ' Resetting the label from the path also removes the "*".
            lblDateiName.Text = GetFolderNameFromPath(VerzDat)
        Catch ex As Exception
            MessageBox.Show(ex.Message, MsgTitle)
        End Try
    End Sub

    'Private Subs & Functions
    Private Sub EinstSprache_frmHaupt()         'Set Language to Form
        ' Unknown language values get the German texts, identical to the "Deutsch" branch.
        Select Case StandardEinstellungen.Sprache
            Case "Deutsch"
                mnuDatei.Text = "Datei"
                mnuNeuesVerz.Text = "Neues Verzeichnis"
                mnuBeenden.Text = "Beenden"
                mnuExtras.Text = "Extras"
                mnuOptionen.Text = "Optionen"
                mnuHilfe.Text = "Hilfe"
                lblVerzeichnis.Text = "Verzeichnis"
                lblDateien.Text = "Dateien"

            Case "English"
                mnuDatei.Text = "File"
                mnuNeuesVerz.Text = "New directory"
                mnuBeenden.Text = "Close"
                mnuExtras.Text = "Tools"
                mnuOptionen.Text = "Options"
                mnuHilfe.Text = "Help"
                lblVerzeichnis.Text = "Directory"
                lblDateien.Text = "Files"

            Case Else
                mnuDatei.Text = "Datei"
                mnuNeuesVerz.Text = "Neues Verzeichnis"
                mnuBeenden.Text = "Beenden"
                mnuExtras.Text = "Extras"
                mnuOptionen.Text = "Optionen"
                mnuHilfe.Text = "Hilfe"
                lblVerzeichnis.Text = "Verzeichnis"
                lblDateien.Text = "Dateien"

        End Select
    End Sub
    Private Sub AnzeigeOrdner_frmHaupt() 'Open Directory and Load the Tree
        Me.Cursor = Cursors.WaitCursor
        trvVerz.Nodes.Clear()
        ' Recomputed on every directory change so that node paths resolve against the new parent
        ' folder.
        RootVerzeichnis = StandardEinstellungen.Verzeichnis.Substring(0, Len(StandardEinstellungen.Verzeichnis) - Len(GetFolderNameFromPath(StandardEinstellungen.Verzeichnis)))
        ' The root node shows only the directory's own name, so every node's FullPath begins with
        ' it.
        Dim tvgoNodes As New TreeNode(GetFolderNameFromPath(StandardEinstellungen.Verzeichnis))
        ' Fills the root node with the full subfolder hierarchy before it is attached to the tree.
        AnzeigeOrdnerPfad(StandardEinstellungen.Verzeichnis, tvgoNodes)
        trvVerz.Nodes.Add(tvgoNodes)
        tvgoNodes.Expand()
        Anzeige_Dateien()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Depth-first: each child node gets its own subtree before it is added to its parent, and any
    ''' exception, such as an unreadable folder, just leaves that branch without children.
    ''' </summary>
    Private Sub AnzeigeOrdnerPfad(ByVal Pfad As String, Optional ByVal tv As TreeNode = Nothing) 'Search Directory for Subs
        Try
            Dim di As New System.IO.DirectoryInfo(Pfad)
            Dim diar1 As System.IO.DirectoryInfo() = di.GetDirectories()
            Dim dra As System.IO.DirectoryInfo
            For Each dra In diar1
                Dim tvgoNodes As New TreeNode(dra.Name)
                AnzeigeOrdnerPfad(dra.FullName, tvgoNodes)
                tv.Nodes.Add(tvgoNodes)
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Anzeige_Dateien()
        Dim VerzDat As String = ""
        Dim CSVFiles() As String = Nothing
        Dim i As Integer = 0
        lsvDateien.Items.Clear()
        grdHaupt.DataSource = Nothing       'Reset the Datagridview
        ' Clears the current file; unsaved edits are lost here, which is why the callers ask about
        ' saving first.
        lblDateiName.Text = "..."
        btnSpeichern.Enabled = False
        btnSpeichern.BackgroundImage = imlHaupt.Images.Item(1)

        Try
            ' The tree's FullPath joins node texts with its path separator, so root plus FullPath
            ' gives the absolute folder.
            VerzDat = RootVerzeichnis & trvVerz.SelectedNode.FullPath
            CSVFiles = System.IO.Directory.GetFiles(VerzDat, "*.csv")
            ' GetFiles returns an empty array when no CSV exists, so UBound is -1 and the loop is
            ' skipped.
            If Not CSVFiles Is Nothing AndAlso Not UBound(CSVFiles) < 0 Then
                For i = 0 To UBound(CSVFiles)
                    ' The key is the full path, the displayed text is the file name, and "e" is
                    ' the image key; any error above leaves the list empty.
                    lsvDateien.Items.Add(CSVFiles(i), GetFolderNameFromPath(CSVFiles(i)), "e")
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
