''' <summary>
''' Lets the user choose the interface language. On load it captions the form in the current
''' language and lists the two choices, preselecting the stored value. OK copies the combo text into
''' the shared settings and closes. Closing any other way leaves the setting unchanged. Any unknown
''' language gets German captions. This form does not write the setting to disk.
''' </summary>
Public Class frmOptionen

    Private Sub frmOptionen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call EinstSprache_frmOptionen()

        cmbSprache.Items.Add("Deutsch")
        cmbSprache.Items.Add("English")
        cmbSprache.SelectedItem = StandardEinstellungen.Sprache

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        StandardEinstellungen.Sprache = cmbSprache.Text
        Me.Close()
    End Sub

    Private Sub EinstSprache_frmOptionen()
        Select Case StandardEinstellungen.Sprache
            Case "Deutsch"
                Me.Text = "Optionen..."
                lblSprache.Text = "Sprache"
            Case "English"
                Me.Text = "Options..."
                lblSprache.Text = "Language"
            Case Else
                Me.Text = "Optionen..."
                lblSprache.Text = "Sprache"
        End Select
    End Sub
End Class
