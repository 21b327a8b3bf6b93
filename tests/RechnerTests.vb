''' <summary>
''' The calculator's jobs, through the default instances as choose and month use them
''' </summary>
Public Class RechnerTests
    ''' <summary>
    ''' The sheet goes into a fresh empty folder, so the file dialog that opens in the last used
    ''' folder lists almost nothing.
    ''' </summary>
    Private Function Blatt(inhalt As String) As String
        Dim datei As String = Path.Combine(Ui.NeuerOrdner(), "blatt.ini")
        File.WriteAllText(datei, inhalt)
        Return datei
    End Function

    Private Function Monat(datei As String) As String
        ' "fehlt" as the default tells a missing key apart from a key saved with an empty value.
        Return New Umrechner.INIDatei With {.Pfad = datei}.WertLesen("Monat", "Name", "fehlt", 1024)
    End Function

    ''' <summary>
    ''' Loads a sheet holding Mai through the welcome dialog's "Laden".
    ''' </summary>
    Private Function Laden() As String
        Dim datei As String = Blatt("[Monat]" & vbCrLf & "Name=Mai" & vbCrLf)
        MyProject.Forms.choose.Show()
        ' The answer must be armed before the click, because the click opens a modal dialog and
        ' only the answering timer can close it.
        Ui.Answer(datei)
        MyProject.Forms.choose.load_button.PerformClick()
        Return datei
    End Function

    <Fact> Public Sub Neu_ZeigtDenRechnerUndSchliesstDenWillkommensdialog()
        ' Asserts that "Neu" on the welcome dialog shows the calculator and disposes the welcome
        ' dialog.
        Ui.Run(Sub()
                   Dim willkommen As Umrechner.choose = MyProject.Forms.choose
                   willkommen.Show()
                   willkommen.new_button.PerformClick()
                   Assert.True(MyProject.Forms.rechner.Visible)
                   Assert.True(willkommen.IsDisposed)
               End Sub)
    End Sub

    <Fact> Public Sub Laden_ZeigtPfadUndMonat_AbgebrochenBleibtAlles()
        Ui.Run(Sub()
                   Dim datei As String = Laden()
                   Assert.Equal(datei, MyProject.Forms.rechner.ladepfad.Text)
                   Assert.Equal("Mai", MyProject.Forms.rechner.lblMonat.Text)

                   ' The file now holds Juni, but the dialog is cancelled with Escape, so lblMonat
                   ' must still show Mai.
                   File.WriteAllText(datei, "[Monat]" & vbCrLf & "Name=Juni" & vbCrLf)
                   Ui.Answer(Nothing)
                   MyProject.Forms.rechner.LadenToolStripMenuItem.PerformClick()
                   Assert.Equal("Mai", MyProject.Forms.rechner.lblMonat.Text)
               End Sub)
    End Sub

    <Fact> Public Sub Speichern_NeuesBlatt_SchreibtDenGewaehltenMonat()
        Ui.Run(Sub()
                   Dim datei As String = Path.Combine(Ui.NeuerOrdner(), "blatt.ini")
                   MyProject.Forms.rechner.Show()
                   Ui.Answer(datei)
                   MyProject.Forms.rechner.SpeichernToolStripMenuItem.PerformClick()
                   ' With an empty ladepfad the save dialog asks for a path, and the menu item
                   ' stays disabled while the month dialog is open.
                   Assert.False(MyProject.Forms.rechner.SpeichernToolStripMenuItem.Enabled)

                   MyProject.Forms.month.Monate.Text = "März"
                   ' An empty answer presses the accept button of the next modal dialog without
                   ' typing anything.
                   Ui.Answer("")
                   MyProject.Forms.month.submit.PerformClick()
                   Assert.Equal("März", Monat(datei))
                   Assert.Equal("März", MyProject.Forms.rechner.lblMonat.Text)
                   ' After submit, the chosen month is in the file and on lblMonat, and saving is
                   ' enabled again.
                   Assert.True(MyProject.Forms.rechner.SpeichernToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact> Public Sub Speichern_NeuesBlatt_AbgebrochenOhneMonatsdialog()
        Ui.Run(Sub()
                   MyProject.Forms.rechner.Show()
                   Ui.Answer(Nothing)
                   MyProject.Forms.rechner.SpeichernToolStripMenuItem.PerformClick()
                   ' Escape in the save dialog returns before anything changes, so the path stays
                   ' empty and the menu item stays enabled.
                   Assert.Equal("", MyProject.Forms.rechner.ladepfad.Text)
                   Assert.True(MyProject.Forms.rechner.SpeichernToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact> Public Sub Abbrechen_LeertDenMonatDesGeladenenBlatts()
        Ui.Run(Sub()
                   Dim datei As String = Laden()
                   MyProject.Forms.rechner.SpeichernToolStripMenuItem.PerformClick()
                   MyProject.Forms.month.cancel.PerformClick()
                   ' The result is "" and not "fehlt", so cancelling writes the key with an empty
                   ' value, and saving is enabled again.
                   Assert.Equal("", Monat(datei))
                   Assert.True(MyProject.Forms.rechner.SpeichernToolStripMenuItem.Enabled)
               End Sub)
    End Sub

    <Fact> Public Sub LeererMonat_SpeichertLeerUndLaesstLblMonat()
        Ui.Run(Sub()
                   Dim datei As String = Laden()
                   MyProject.Forms.rechner.SpeichernToolStripMenuItem.PerformClick()
                   MyProject.Forms.month.Monate.Text = ""
                   Ui.Answer("")
                   MyProject.Forms.month.submit.PerformClick()
                   Assert.Equal("", Monat(datei))
                   ' An empty month is stored as "", yet lblMonat keeps the loaded Mai.
                   Assert.Equal("Mai", MyProject.Forms.rechner.lblMonat.Text)
               End Sub)
    End Sub

    <Fact> Public Sub AktuellerMonat_WirdGemerktUndBeimNaechstenMalGewaehlt()
        Ui.Run(Sub()
                   ' The variable is process-wide, which is why the tests run one at a time.
                   Dim settings As String = Path.Combine(Ui.NeuesAppData(), "Umrechner")
                   Directory.CreateDirectory(settings)
                   Laden()
                   MyProject.Forms.rechner.SpeichernToolStripMenuItem.PerformClick()
                   MyProject.Forms.month.autoMonat.Checked = True
                   ' The setting is written as soon as the box is checked, before submit.
                   Assert.Equal("True", New Umrechner.INIDatei With {.Pfad = Path.Combine(settings, "settings.ini")}.WertLesen("General", "AutoMonat", "", 1024))
                   Ui.Answer("")
                   MyProject.Forms.month.submit.PerformClick()

                   MyProject.Forms.rechner.SpeichernToolStripMenuItem.PerformClick()
                   Assert.True(MyProject.Forms.month.autoMonat.Checked)
                   ' On the next save the box is still checked and the current month's name is
                   ' preselected.
                   Assert.Equal(MonthName(Date.Now.Month), MyProject.Forms.month.Monate.Text)
               End Sub)
    End Sub
End Class
