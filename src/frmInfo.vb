''' <summary>
''' Passes one of two web addresses to Process.Start when the link label is clicked, choosing by
''' whether the stored language setting equals "Deutsch".
''' </summary>
Public Class frmInfo

    Private Sub lnkTalmeraSoftware_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkTalmeraSoftware.LinkClicked
        'Web-Link öffnen
        If StandardEinstellungen.Sprache = "Deutsch" Then
            System.Diagnostics.Process.Start("http:\\www.vendor-de.example")
        Else
            System.Diagnostics.Process.Start("http:\\www.vendor.example")
        End If
    End Sub
End Class
