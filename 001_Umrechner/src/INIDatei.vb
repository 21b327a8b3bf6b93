''' <summary>
''' INI-Klasse: liest und schreibt Werte einer INI-Datei wie die Profilfunktionen von Windows,
''' aber als reiner verwalteter Code, da diese unter Mono fehlen
''' </summary>
Public Class INIDatei
    ''' <summary>
    ''' Pfad der INI-Datei
    ''' </summary>
    Public Property Pfad As String

    ''' <summary>
    ''' Liest einen Wert; fehlt Datei, Sektion oder Schlüssel, kommt der Standardwert zurück.
    ''' Wie bei GetPrivateProfileString ist Größe der Puffer samt Nullzeichen, also höchstens
    ''' Größe - 1 Zeichen.
    ''' </summary>
    Public Function WertLesen(ByVal Sektion As String, ByVal Schlüssel As String, ByVal Standard As String, ByVal Größe As Integer) As String
        Dim wert As String = Standard
        If File.Exists(Pfad) Then
            Dim zeilen() As String = File.ReadAllLines(Pfad)
            Dim i As Integer = SchlüsselZeile(zeilen, SektionsZeile(zeilen, Sektion), Schlüssel)
            If i >= 0 Then wert = zeilen(i).Substring(zeilen(i).IndexOf("="c) + 1).Trim()
        End If
        If wert.Length > Größe - 1 Then wert = wert.Substring(0, Math.Max(Größe - 1, 0))
        Return wert
    End Function

    ''' <summary>
    ''' Schreibt einen Wert; legt Datei, Sektion und Schlüssel an, wo sie fehlen. Ein Ordner, den
    ''' es nicht gibt, wird wie bei WritePrivateProfileString nicht angelegt und nichts geschrieben.
    ''' </summary>
    Public Sub WertSchreiben(ByVal Sektion As String, ByVal Schlüssel As String, ByVal Wert As String)
        If Not Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(Pfad))) Then Return
        Dim zeilen As New List(Of String)
        If File.Exists(Pfad) Then zeilen.AddRange(File.ReadAllLines(Pfad))
        Dim kopf As Integer = SektionsZeile(zeilen, Sektion)
        If kopf < 0 Then
            zeilen.Add("[" & Sektion & "]")
            kopf = zeilen.Count - 1
        End If
        Dim i As Integer = SchlüsselZeile(zeilen, kopf, Schlüssel)
        If i >= 0 Then
            zeilen(i) = Schlüssel & "=" & Wert
        Else
            ' Hinter dem letzten Eintrag der Sektion einfügen
            i = kopf + 1
            Do While i < zeilen.Count AndAlso Not zeilen(i).TrimStart().StartsWith("[")
                i += 1
            Loop
            Do While i > kopf + 1 AndAlso zeilen(i - 1).Trim() = ""
                i -= 1
            Loop
            zeilen.Insert(i, Schlüssel & "=" & Wert)
        End If
        File.WriteAllLines(Pfad, zeilen)
    End Sub

    Private Function SektionsZeile(ByVal zeilen As IList(Of String), ByVal Sektion As String) As Integer
        For i As Integer = 0 To zeilen.Count - 1
            If String.Equals(zeilen(i).Trim(), "[" & Sektion & "]", StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Private Function SchlüsselZeile(ByVal zeilen As IList(Of String), ByVal sektionsZeile As Integer, ByVal Schlüssel As String) As Integer
        If sektionsZeile < 0 Then Return -1
        For i As Integer = sektionsZeile + 1 To zeilen.Count - 1
            If zeilen(i).TrimStart().StartsWith("[") Then Exit For
            Dim gleich As Integer = zeilen(i).IndexOf("="c)
            If gleich > 0 AndAlso String.Equals(zeilen(i).Substring(0, gleich).Trim(), Schlüssel, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function
End Class
