Option Strict On
Option Explicit On

''' <summary>
''' Formular zur Auswahl des Monats beim Erstellen neuer Blätter
''' </summary>
Public Class month
    ''' <summary>
    ''' INI-Klasse
    ''' </summary>
    Dim ini As New INIDatei

    ''' <summary>
    ''' Aktueller Monat
    ''' </summary>
    Dim thisMonth As Integer = Date.Now.Month

    ''' <summary>
    ''' Methode zur Beobachtung des Zustandes der Checkbox zur Anzeige des aktuellen Monats
    ''' </summary>
    Private Sub autoMonat_CheckedChanged(sender As Object, e As EventArgs) Handles autoMonat.CheckedChanged
        If autoMonat.Checked = True Then
            ini.WertSchreiben("General", "AutoMonat", "True")
            ' MonthName follows the current culture, and thisMonth is fixed when the form is
            ' created.
            Me.Monate.Text = MonthName(thisMonth, False)
        Else
            ini.WertSchreiben("General", "AutoMonat", "False")

            Me.Monate.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Laden des Formulars und Auslesen der benötigten Wert für das Formular
    ''' </summary>
    Private Sub month_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the path before changing Checked below, because that raises CheckedChanged, which
        ' writes AutoMonat through this path.
        ini.Pfad = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Umrechner\settings.ini"

        If ini.WertLesen("General", "AutoMonat", "", 1024) = "True" Then
            autoMonat.Checked = True
            Me.Monate.Text = MonthName(thisMonth, False)
        End If
    End Sub

    ''' <summary>
    ''' Methode zum Abbrechen des Vorgangs der Monatsauswahl
    ''' </summary>
    Private Sub cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancel.Click
        ' Cancelling clears the month name in the sheet's own file rather than keeping an earlier
        ' one.
        ini.Pfad = rechner.ladepfad.Text
        ini.WertSchreiben("Monat", "Name", "")
        rechner.SpeichernToolStripMenuItem.Enabled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Methode zum Starten der Monatsauswahl, der eigentlichen Grundfunktion
    ''' </summary>
    Private Sub submit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles submit.Click
        ' Comparing a string with Nothing is also true when it is empty, so an empty box stores an
        ' empty month name and leaves lblMonat unchanged.
        If Me.Monate.Text = Nothing Then
            ini.Pfad = rechner.ladepfad.Text
            ini.WertSchreiben("Monat", "Name", "")

            ' Hide the dialog first so it does not stay visible behind the message box.
            Me.Hide()
            rechner.SpeichernToolStripMenuItem.Enabled = True
            MsgBox("Die Daten wurden gespeichert.", MsgBoxStyle.Information)
            Me.Close()
        Else
            ini.Pfad = rechner.ladepfad.Text
            ini.WertSchreiben("Monat", "Name", Me.Monate.Text)

            Me.Hide()
            rechner.SpeichernToolStripMenuItem.Enabled = True
            MsgBox("Die Daten wurden gespeichert.", MsgBoxStyle.Information)
            rechner.lblMonat.Text = Me.Monate.Text
            Me.Close()
        End If
    End Sub
End Class
