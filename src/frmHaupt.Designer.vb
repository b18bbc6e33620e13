<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHaupt
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHaupt))
        Dim dataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.mnuHaupt = New System.Windows.Forms.MenuStrip
        Me.mnuDatei = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNeuesVerz = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBeenden = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExtras = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptionen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFrageZeichen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInfo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHilfe = New System.Windows.Forms.ToolStripMenuItem
        Me.trvVerz = New System.Windows.Forms.TreeView
        Me.lsvDateien = New System.Windows.Forms.ListView
        Me.lblDateien = New System.Windows.Forms.Label
        Me.lblVerzeichnis = New System.Windows.Forms.Label
        Me.btnVerzOeffnen = New System.Windows.Forms.Button
        Me.pnlLogo = New System.Windows.Forms.Panel
        Me.grdHaupt = New System.Windows.Forms.DataGridView
        Me.lblDateiName = New System.Windows.Forms.Label
        Me.btnSpeichern = New System.Windows.Forms.Button
        Me.fbdHaupt = New System.Windows.Forms.FolderBrowserDialog
        Me.imlHaupt = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuHaupt.SuspendLayout()
        CType(Me.grdHaupt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuHaupt
        '
        Me.mnuHaupt.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatei, Me.mnuExtras, Me.mnuFrageZeichen})
        Me.mnuHaupt.Location = New System.Drawing.Point(0, 0)
        Me.mnuHaupt.Name = "mnuHaupt"
        Me.mnuHaupt.Size = New System.Drawing.Size(818, 24)
        Me.mnuHaupt.TabIndex = 0
        Me.mnuHaupt.Text = "mnuHaupt"
        '
        'mnuDatei
        '
        Me.mnuDatei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNeuesVerz, Me.mnuBeenden})
        Me.mnuDatei.Name = "mnuDatei"
        Me.mnuDatei.Size = New System.Drawing.Size(44, 20)
        Me.mnuDatei.Text = "Datei"
        '
        'mnuNeuesVerz
        '
        Me.mnuNeuesVerz.Image = CType(resources.GetObject("mnuNeuesVerz.Image"), System.Drawing.Image)
        Me.mnuNeuesVerz.Name = "mnuNeuesVerz"
        Me.mnuNeuesVerz.Size = New System.Drawing.Size(171, 22)
        Me.mnuNeuesVerz.Text = "Neues Verzeichnis"
        '
        'mnuBeenden
        '
        Me.mnuBeenden.Name = "mnuBeenden"
        Me.mnuBeenden.Size = New System.Drawing.Size(171, 22)
        Me.mnuBeenden.Text = "Beenden"
        '
        'mnuExtras
        '
        Me.mnuExtras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptionen})
        Me.mnuExtras.Name = "mnuExtras"
        Me.mnuExtras.Size = New System.Drawing.Size(50, 20)
        Me.mnuExtras.Text = "Extras"
        '
        'mnuOptionen
        '
        Me.mnuOptionen.Name = "mnuOptionen"
        Me.mnuOptionen.Size = New System.Drawing.Size(129, 22)
        Me.mnuOptionen.Text = "Optionen"
        '
        'mnuFrageZeichen
        '
        Me.mnuFrageZeichen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuInfo, Me.mnuHilfe})
        Me.mnuFrageZeichen.Name = "mnuFrageZeichen"
        Me.mnuFrageZeichen.Size = New System.Drawing.Size(24, 20)
        Me.mnuFrageZeichen.Text = "?"
        '
        'mnuInfo
        '
        Me.mnuInfo.Name = "mnuInfo"
        Me.mnuInfo.Size = New System.Drawing.Size(152, 22)
        Me.mnuInfo.Text = "Info..."
        '
        'mnuHilfe
        '
        Me.mnuHilfe.Image = CType(resources.GetObject("mnuHilfe.Image"), System.Drawing.Image)
        Me.mnuHilfe.Name = "mnuHilfe"
        Me.mnuHilfe.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHilfe.Size = New System.Drawing.Size(152, 22)
        Me.mnuHilfe.Text = "Hilfe"
        '
        'trvVerz
        '
        Me.trvVerz.Location = New System.Drawing.Point(12, 110)
        Me.trvVerz.Name = "trvVerz"
        Me.trvVerz.Size = New System.Drawing.Size(236, 155)
        Me.trvVerz.TabIndex = 2
        '
        'lsvDateien
        '
        Me.lsvDateien.Location = New System.Drawing.Point(12, 305)
        Me.lsvDateien.MultiSelect = False
        Me.lsvDateien.Name = "lsvDateien"
        Me.lsvDateien.Size = New System.Drawing.Size(236, 189)
        Me.lsvDateien.TabIndex = 3
        Me.lsvDateien.UseCompatibleStateImageBehavior = False
        Me.lsvDateien.View = System.Windows.Forms.View.List
        '
        'lblDateien
        '
        Me.lblDateien.AutoSize = True
        Me.lblDateien.Location = New System.Drawing.Point(9, 280)
        Me.lblDateien.Name = "lblDateien"
        Me.lblDateien.Size = New System.Drawing.Size(44, 13)
        Me.lblDateien.TabIndex = 4
        Me.lblDateien.Text = "Dateien"
        '
        'lblVerzeichnis
        '
        Me.lblVerzeichnis.AutoSize = True
        Me.lblVerzeichnis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerzeichnis.Location = New System.Drawing.Point(12, 85)
        Me.lblVerzeichnis.Name = "lblVerzeichnis"
        Me.lblVerzeichnis.Size = New System.Drawing.Size(72, 13)
        Me.lblVerzeichnis.TabIndex = 5
        Me.lblVerzeichnis.Text = "Verzeichnis"
        '
        'btnVerzOeffnen
        '
        Me.btnVerzOeffnen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerzOeffnen.Location = New System.Drawing.Point(118, 81)
        Me.btnVerzOeffnen.Name = "btnVerzOeffnen"
        Me.btnVerzOeffnen.Size = New System.Drawing.Size(31, 21)
        Me.btnVerzOeffnen.TabIndex = 6
        Me.btnVerzOeffnen.Text = "..."
        Me.btnVerzOeffnen.UseVisualStyleBackColor = True
        '
        'pnlLogo
        '
        Me.pnlLogo.BackgroundImage = CType(resources.GetObject("pnlLogo.BackgroundImage"), System.Drawing.Image)
        Me.pnlLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlLogo.Location = New System.Drawing.Point(12, 27)
        Me.pnlLogo.Name = "pnlLogo"
        Me.pnlLogo.Size = New System.Drawing.Size(137, 43)
        Me.pnlLogo.TabIndex = 7
        '
        'grdHaupt
        '
        dataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdHaupt.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle3
        dataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        dataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdHaupt.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle4
        Me.grdHaupt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdHaupt.Location = New System.Drawing.Point(273, 81)
        Me.grdHaupt.Name = "grdHaupt"
        Me.grdHaupt.Size = New System.Drawing.Size(533, 413)
        Me.grdHaupt.TabIndex = 8
        '
        'lblDateiName
        '
        Me.lblDateiName.AutoSize = True
        Me.lblDateiName.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateiName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblDateiName.Location = New System.Drawing.Point(270, 57)
        Me.lblDateiName.Name = "lblDateiName"
        Me.lblDateiName.Size = New System.Drawing.Size(205, 18)
        Me.lblDateiName.TabIndex = 9
        Me.lblDateiName.Text = "Anzeigename (Dateiname)"
        '
        'btnSpeichern
        '
        Me.btnSpeichern.BackgroundImage = CType(resources.GetObject("btnSpeichern.BackgroundImage"), System.Drawing.Image)
        Me.btnSpeichern.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSpeichern.Location = New System.Drawing.Point(758, 27)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(48, 48)
        Me.btnSpeichern.TabIndex = 10
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'imlHaupt
        '
        Me.imlHaupt.ImageStream = CType(resources.GetObject("imlHaupt.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlHaupt.TransparentColor = System.Drawing.Color.Transparent
        Me.imlHaupt.Images.SetKeyName(0, "save.png")
        Me.imlHaupt.Images.SetKeyName(1, "save_li.png")
        '
        'frmHaupt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(818, 506)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.lblDateiName)
        Me.Controls.Add(Me.grdHaupt)
        Me.Controls.Add(Me.pnlLogo)
        Me.Controls.Add(Me.btnVerzOeffnen)
        Me.Controls.Add(Me.lblVerzeichnis)
        Me.Controls.Add(Me.lblDateien)
        Me.Controls.Add(Me.lsvDateien)
        Me.Controls.Add(Me.trvVerz)
        Me.Controls.Add(Me.mnuHaupt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuHaupt
        Me.MaximizeBox = False
        Me.Name = "frmHaupt"
        Me.Text = "TalmeraCMS 1.0"
        Me.mnuHaupt.ResumeLayout(False)
        Me.mnuHaupt.PerformLayout()
        CType(Me.grdHaupt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuHaupt As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuDatei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBeenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents trvVerz As System.Windows.Forms.TreeView
    Friend WithEvents lsvDateien As System.Windows.Forms.ListView
    Friend WithEvents lblDateien As System.Windows.Forms.Label
    Friend WithEvents lblVerzeichnis As System.Windows.Forms.Label
    Friend WithEvents btnVerzOeffnen As System.Windows.Forms.Button
    Friend WithEvents pnlLogo As System.Windows.Forms.Panel
    Friend WithEvents grdHaupt As System.Windows.Forms.DataGridView
    Friend WithEvents lblDateiName As System.Windows.Forms.Label
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents mnuExtras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptionen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFrageZeichen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fbdHaupt As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents mnuNeuesVerz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imlHaupt As System.Windows.Forms.ImageList
    Friend WithEvents mnuHilfe As System.Windows.Forms.ToolStripMenuItem
End Class
