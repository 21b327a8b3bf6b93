''' <summary>
''' Hauptformular des Dezimalrechners mit dem geladenen Blatt und seinem Monat
''' </summary>
Public Class rechner
    ''' <summary>
    ''' INI-Klasse für die Datei des Blattes
    ''' </summary>
    Dim ini As New INIDatei

    ''' <summary>
    ''' Lädt ein Blatt und zeigt seinen Monat an
    ''' </summary>
    Private Sub LadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LadenToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ladepfad.Text = OpenFileDialog1.FileName
            ini.Pfad = ladepfad.Text
            lblMonat.Text = ini.WertLesen("Monat", "Name", "", 1024)
        End If
    End Sub

    ''' <summary>
    ''' Speichert das Blatt; ein neues Blatt bekommt zuerst einen Pfad, dann wird der Monat gewählt
    ''' </summary>
    Private Sub SpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernToolStripMenuItem.Click
        If ladepfad.Text = "" Then
            If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Return
            ladepfad.Text = SaveFileDialog1.FileName
        End If
        SpeichernToolStripMenuItem.Enabled = False
        month.Show()
    End Sub
End Class
