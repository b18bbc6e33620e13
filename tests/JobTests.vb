''' <summary>
''' The program's jobs through its own forms, each with its own settings folder (HomePfad) and
''' chosen folder under the temp folder. Run under Xvfb with MONO_IOMAP=all and -parallel none.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' The random parent folder holds both this "daten" folder and the sibling "home" settings
    ''' folder, so deleting the parent in Dispose removes everything a test wrote, and the tree root
    ''' is expected to read "daten".
    ''' </summary>
    Private ReadOnly Daten As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "daten")).FullName
    Private ReadOnly Formen As New List(Of frmHaupt)

    Public Sub New()
        ' The settings test deletes StdEinst.ec from HomePfad, so settings are stored there;
        ' pointing it beside Daten keeps each test's settings separate from the others and from
        ' the real user's settings.
        HomePfad = Path.Combine(Daten, "..", "home")
        ErstelleOrdner()
        StandardEinstellungen.Sprache = "Deutsch"
        StandardEinstellungen.Verzeichnis = Daten
        ' Settings are written before any form starts, so every form begins in German with Daten
        ' as its folder.
        Write_StdEinst()
        ' Meier is data row 0 and Schulz is data row 1, so grid cell (1, 1) is Schulz's Ort,
        ' "Koeln", which the edit tests change.
        File.WriteAllText(Path.Combine(Daten, "kunden.csv"), "Name;Ort" & vbLf & "Meier;Bonn" & vbLf & "Schulz;Koeln" & vbLf)
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so each test gets
    ''' fresh folders and forms.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Under Mono a disposed grid raises RowsRemoved, whose handler needs imlHaupt, which the
        ' form disposes first; so the grid goes before the form.
        For Each Haupt In Formen.Where(Function(f) Not f.IsDisposed)
            Haupt.grdHaupt.Dispose()
            Haupt.Dispose()
        Next
        ' Deleting the parent recursively removes daten and home together.
        Directory.Delete(Path.Combine(Daten, ".."), True)
    End Sub

    ''' <summary>
    ''' Every form is recorded so Dispose can free it; the tests read the tree right after Show, so
    ''' the form has filled it by the time Show returns.
    ''' </summary>
    Private Function Starte(Optional Haupt As frmHaupt = Nothing) As frmHaupt
        If Haupt Is Nothing Then Haupt = New frmHaupt
        Formen.Add(Haupt)
        Haupt.Show()
        Return Haupt
    End Function

    ' Answers the next dialog of type T from Application.Idle once the dialog's own loop runs.
    Private Shared Sub Beantworte(Of T As Form)(Antwort As Action(Of T))
        ' Handler starts as Nothing so the lambda can refer to itself and unhook after one answer;
        ' a dialog that is not yet visible is retried on the next Idle.
        Dim Handler As EventHandler = Nothing
        Handler = Sub()
                      Dim Dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                      If Dialog IsNot Nothing AndAlso Dialog.Visible Then
                          RemoveHandler Application.Idle, Handler
                          Antwort(Dialog)
                      End If
                  End Sub
        ' Callers must register before the click that opens a modal dialog, because that click
        ' only returns once the dialog closes.
        AddHandler Application.Idle, Handler
    End Sub

    ' Clicks the button captioned Knopf on the next dialog that shows one, such as a message box.
    Private Shared Sub Klicke(Knopf As String)
        ' Stripping "&" matches mnemonic captions, so "&Yes" is found as "Yes"; after one click
        ' the handler unhooks, so two calls in a row answer two dialogs in turn.
        Dim Handler As EventHandler = Nothing
        Handler = Sub()
                      For Each Dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
                          Dim Ziel = Dialog.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = Knopf)
                          If Ziel IsNot Nothing Then
                              RemoveHandler Application.Idle, Handler
                              Ziel.PerformClick()
                              Return
                          End If
                      Next
                  End Sub
        AddHandler Application.Idle, Handler
    End Sub

    ''' <summary>
    ''' Subclassing the application class gives access to the protected OnCreateMainForm and
    ''' MainForm, so the form is built the same way program start builds it.
    ''' </summary>
    Private Class Programm
        Inherits TalneTra._0.My.MyApplication
        Public Function Hauptform() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub Start_ShowsChosenFolderAsTreeRoot()
        Dim Haupt = Starte(CType(New Programm().Hauptform(), frmHaupt))
        Assert.Equal("daten", Haupt.trvVerz.Nodes(0).Text)
    End Sub

    <Fact>
    Public Sub FolderTree_ListsCsvFilesOfSelectedSubfolderByName()
        ' Only "sub" lies under Daten, since home is a sibling, so the root has exactly one child
        ' node.
        Dim Unter = Directory.CreateDirectory(Path.Combine(Daten, "sub")).FullName
        File.WriteAllText(Path.Combine(Unter, "artikel.csv"), "A" & vbLf & "1" & vbLf)
        File.WriteAllText(Path.Combine(Unter, "notiz.txt"), "")
        Dim Haupt = Starte()
        Dim Wurzel = Haupt.trvVerz.Nodes(0)
        Assert.Equal("daten", Wurzel.Text)
        Haupt.trvVerz.SelectedNode = Wurzel.Nodes.Cast(Of TreeNode).Single()
        Assert.Equal("sub", Haupt.trvVerz.SelectedNode.Text)
        ' The .txt file is left out; only .csv files are listed.
        Assert.Equal({"artikel.csv"}, Haupt.lsvDateien.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Sub

    ''' <summary>
    ''' Selecting the root lists kunden.csv as its only file, and selecting that item opens it.
    ''' </summary>
    Private Function OeffneKunden() As frmHaupt
        Dim Haupt = Starte()
        Haupt.trvVerz.SelectedNode = Haupt.trvVerz.Nodes(0)
        Haupt.lsvDateien.Items(0).Selected = True
        Return Haupt
    End Function

    <Fact>
    Public Sub OpenCsv_ShowsHeaderAsColumnsAndRowsBeneath()
        Dim Haupt = OeffneKunden()
        Assert.Equal("kunden.csv", Haupt.lblDateiName.Text)
        Assert.Equal({"Name", "Ort"}, Haupt.grdHaupt.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
        Assert.Equal("Koeln", Haupt.grdHaupt(1, 1).Value)
        ' Save stays disabled until something is edited.
        Assert.False(Haupt.btnSpeichern.Enabled)
    End Sub

    ''' <summary>
    ''' BeginEdit(True) selects the cell's whole text, the editing control's text is replaced, and
    ''' EndEdit commits it as a typed edit would.
    ''' </summary>
    Private Shared Sub Bearbeite(Haupt As frmHaupt, Ort As String)
        Haupt.grdHaupt.CurrentCell = Haupt.grdHaupt(1, 1)
        Haupt.grdHaupt.BeginEdit(True)
        Haupt.grdHaupt.EditingControl.Text = Ort
        Haupt.grdHaupt.EndEdit()
    End Sub

    <Fact>
    Public Sub EditAndSave_MarksFileChangedAndWritesItBack()
        Dim Haupt = OeffneKunden()
        Bearbeite(Haupt, "Berlin")
        ' TabelleDatei is the table behind the grid; deleting row 0 removes Meier, so the saved
        ' file holds only the header and Schulz.
        TabelleDatei.Rows(0).Delete()
        Assert.True(Haupt.btnSpeichern.Enabled)
        ' A trailing "*" marks unsaved changes.
        Assert.Equal("kunden.csv*", Haupt.lblDateiName.Text)
        Haupt.btnSpeichern.PerformClick()
        Assert.Equal({"Name;Ort", "Schulz;Berlin"}, File.ReadAllLines(Path.Combine(Daten, "kunden.csv")))
        Assert.Equal("kunden.csv", Haupt.lblDateiName.Text)
        Assert.False(Haupt.btnSpeichern.Enabled)
    End Sub

    <Fact>
    Public Sub FolderChange_OffersToSaveUnsavedEditsFirst()
        Directory.CreateDirectory(Path.Combine(Daten, "sub"))
        Dim Haupt = OeffneKunden()
        Bearbeite(Haupt, "Berlin")
        ' Registered before the folder change, which asks whether to save; Yes saves first, and
        ' line index 2 is Schulz after the header and Meier.
        Klicke("Yes")
        Haupt.trvVerz.SelectedNode = Haupt.trvVerz.Nodes(0).Nodes(0)
        Assert.Equal("Schulz;Berlin", File.ReadAllLines(Path.Combine(Daten, "kunden.csv"))(2))

        Haupt.trvVerz.SelectedNode = Haupt.trvVerz.Nodes(0)
        Haupt.lsvDateien.Items(0).Selected = True
        Bearbeite(Haupt, "Hamburg")
        ' The dialog showing OK is answered first, then the one showing Yes, and the edit must be
        ' saved when the new-folder menu is used.
        Klicke("OK")
        Klicke("Yes")
        Haupt.mnuNeuesVerz.PerformClick()
        Assert.Equal("Schulz;Hamburg", File.ReadAllLines(Path.Combine(Daten, "kunden.csv"))(2))
    End Sub

    <Fact>
    Public Sub Settings_ClosingWritesThemAndNextStartReadsThemBack()
        Dim Haupt = Starte()
        StandardEinstellungen.Sprache = "English"
        StandardEinstellungen.Verzeichnis = Path.GetTempPath()
        ' The grid goes first for the Mono reason given in Dispose; Close disposes the shown form,
        ' so Dispose later skips it.
        Haupt.grdHaupt.Dispose()
        Haupt.Close()
        ' Clearing the settings forces the next start to read them back from the file that Close
        ' wrote.
        StandardEinstellungen = Nothing
        Starte()
        Assert.Equal("English", StandardEinstellungen.Sprache)
        Assert.Equal(Path.GetTempPath(), StandardEinstellungen.Verzeichnis)

        ' With no settings file, reading falls back to German and the user's Personal folder.
        File.Delete(Path.Combine(HomePfad, "StdEinst.ec"))
        Read_StdEinst()
        Assert.Equal("Deutsch", StandardEinstellungen.Sprache)
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Personal), StandardEinstellungen.Verzeichnis)
    End Sub

    <Fact>
    Public Sub Language_OptionsDialogSwitchesMainFormToEnglish()
        Dim Haupt = Starte()
        ' Registered before the menu click because the options dialog is modal.
        Beantworte(Of frmOptionen)(Sub(Dialog)
                                       Dialog.cmbSprache.SelectedItem = "English"
                                       Dialog.cmdOK.PerformClick()
                                   End Sub)
        Haupt.mnuOptionen.PerformClick()
        Assert.Equal("English", StandardEinstellungen.Sprache)
        Assert.Equal({"File", "Tools", "Help", "Directory", "Files"},
                     {Haupt.mnuDatei.Text, Haupt.mnuExtras.Text, Haupt.mnuHilfe.Text, Haupt.lblVerzeichnis.Text, Haupt.lblDateien.Text})
    End Sub

    <Fact>
    Public Sub Info_OpensFromMenu()
        Dim Geoeffnet As frmInfo = Nothing
        ' The dialog is captured and closed, which ends its modal loop so PerformClick returns.
        Beantworte(Of frmInfo)(Sub(Dialog)
                                   Geoeffnet = Dialog
                                   Dialog.Close()
                               End Sub)
        Starte().mnuInfo.PerformClick()
        Assert.NotNull(Geoeffnet)
    End Sub

    <Fact>
    Public Sub Help_PagesStandWhereMenuOpensThem()
        Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Source", "Help", "index.html")))
        Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Source", "Help", "index_eng.html")))
    End Sub
End Class
