Imports System.ComponentModel
Imports System.Net
Imports System.IO
Imports System.Net.NetworkInformation
Imports Microsoft.VisualBasic

Public Class update
    ''' <summary>
    ''' Default ping target. update_Load replaces it with the "Server" value under "Updaten" in
    ''' settings.ini, falling back to this address. Ping_Completed starts the download only when the
    ''' reply comes from this address.
    ''' </summary>
    Private IP As IPAddress = IPAddress.Parse("203.0.113.30") 
    ''' <summary>
    ''' Ping timeout in milliseconds, passed to SendAsync.
    ''' </summary>
    Private Timeout As Integer = 1000
    'Downloadobjekt
    Private WithEvents web As New WebClient()


    ''' <summary>
    ''' Saves the download over the executable in the startup folder, which update_Load has freed by
    ''' killing its processes. Downloadfile_progress reports progress and Downloadfile_complete
    ''' handles the result.
    ''' </summary>
    Private Sub DownloadFile(ByVal url As String)
        AddHandler web.DownloadFileCompleted, AddressOf Downloadfile_complete
        AddHandler web.DownloadProgressChanged, AddressOf Downloadfile_progress

        ' With no proxy, WebClient connects directly instead of using the system proxy settings.
        web.Proxy = Nothing
        web.DownloadFileAsync(New System.Uri(url), Application.StartupPath + "\" + "Umrechner.exe")

    End Sub

    

    ''' <summary>
    ''' Shared by update_Load, Ping_Completed and Downloadfile_complete. Each one relies on Pfad
    ''' pointing at settings.ini in the roaming application data folder.
    ''' </summary>
    Dim versionsabfrage As New INIDatei

    Private Sub Downloadfile_complete(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) 'Dateiübertragung beendet
        ' On failure, only the cancel button is re-enabled and settings.ini is left unchanged, so
        ' the start button stays disabled.
        If e.Error IsNot Nothing Then
            detailausgabe.AppendText(vbCrLf + "Die aktualisierung ist fehlgeschlagen: " + e.Error.Message)
            abbrechen.Enabled = True
            Return
        End If
        versionsabfrage.Pfad = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Umrechner\settings.ini"
        ' The version written below comes from the file just downloaded, not from the server, so
        ' settings.ini matches what is on disk.
        Dim pfad As String = Application.StartupPath + "\" + "Umrechner.exe"
        'Versionsinformationen abrufen
        Dim versionInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(pfad)
        'In Settings.ini einschreiben

        versionsabfrage.WertSchreiben("General", "Version", versionInfo.ProductVersion)
        ' The date is written with the current culture's default format.
        versionsabfrage.WertSchreiben("Updaten", "LastUpdate", Date.Now.ToString)
        versionsabfrage.WertSchreiben("Updaten", "wert", "ja")

        detailausgabe.AppendText(vbCrLf + "Die aktualisierung ist abgeschlossen.")
        Beep()
        ' Both buttons are enabled together only on a successful download.
        abbrechen.Enabled = True
        startclose.Enabled = True


    End Sub
    Private Sub Downloadfile_progress(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) 'Dateiübertragung läuft
        ProgressBar1.Value = e.ProgressPercentage
        percent.Text = e.ProgressPercentage & "%"

        Dim gesamtbytes As Double
        Dim bytes As Double

        ' Byte counts become kilobytes by dividing by 1024 and rounding. For example, 1,572,864
        ' bytes shows as 1536 KB.
        gesamtbytes = Math.Round(e.TotalBytesToReceive / 1024)
        bytes = Math.Round(e.BytesReceived / 1024)
        ' Each progress event appends a new line, so the log grows with every event.
        detailausgabe.AppendText(vbCrLf & bytes & "KB von " & gesamtbytes & "KB")
    End Sub

    Private Sub StartPing(ByVal address As IPAddress)

        ' An empty log gets no leading line break, so the first message starts at the top.
        If detailausgabe.Text = "" Then
            Me.detailausgabe.AppendText("Verbinde mit Server " + address.ToString + ".....")
        Else
            Me.detailausgabe.AppendText(vbCrLf + "Verbinde mit Server " + address.ToString + ".....")
        End If


        Dim pingSender As Ping = New Ping()
        AddHandler pingSender.PingCompleted, AddressOf Ping_Completed
        ' SendAsync returns at once; the result arrives in Ping_Completed, which also disposes
        ' this Ping.
        pingSender.SendAsync(address, Timeout, Nothing)
    End Sub

    Private Sub Ping_Completed(ByVal Sender As Object, ByVal e As PingCompletedEventArgs)
        CType(Sender, Ping).Dispose()
        If e.Error Is Nothing AndAlso e.Reply.Status = IPStatus.Success Then
            Me.detailausgabe.AppendText(vbCrLf + "Antwort in " & e.Reply.RoundtripTime & "ms erhalten.....")

            ProgressBar1.Style = ProgressBarStyle.Blocks
            detailausgabe.Focus()
            ' A successful reply from any address other than IP ends without a download.
            If e.Reply.Address.Equals(IP) Then
                Me.detailausgabe.AppendText(vbCrLf + "Verbinde mit Downloadserver 2...." + vbCrLf + "Aktualisierung läuft....")
                ' The download URL comes from the "Download" key under "Updaten", with the
                ' built-in address as the default.
                DownloadFile(versionsabfrage.WertLesen("Updaten", "Download", "http://download.example/updates/Umrechner.exe", 1024))
               
            Else
                Me.detailausgabe.AppendText(vbCrLf + "Es konnte kein Server erreicht werden....")
            End If

        Else
          
            abbrechen.Enabled = True
            Me.detailausgabe.AppendText(vbCrLf + "Es konnte keine Verbindung zum Server hergestellt werden.....")
            If e.Reply IsNot Nothing Then
                Me.detailausgabe.AppendText(vbCrLf + e.Reply.Address.ToString)
            End If

            If e.Reply IsNot Nothing AndAlso e.Reply.Address.ToString = "0.0.0.0" Then
                StartPing(IP)
            Else
                Me.detailausgabe.AppendText(vbCrLf + "Es konnte kein Server erreicht werden....")
            End If

        End If
    End Sub

    

    Private Sub update_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        Dim proc As Process


        ' Every running process with this name is killed so that its executable can be
        ' overwritten.
        For Each proc In Process.GetProcessesByName("Umrechner")
            proc.Kill()
        Next


        
        percent.Text = Nothing
        ' The form is shown before the settings and ping work, so the log is visible while it
        ' fills.
        Me.Show()


        versionsabfrage.Pfad = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Umrechner\settings.ini"
        If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Umrechner") Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Umrechner")
        End If

        ' General/Version is guaranteed to exist afterwards: 1.0.0 is written when the file is
        ' missing or the key is empty.
        If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\Umrechner\settings.ini") Then
            If versionsabfrage.WertLesen("General", "Version", "", 1024) = Nothing Then
                versionsabfrage.WertSchreiben("General", "Version", "1.0.0")
            End If
        Else
            versionsabfrage.WertSchreiben("General", "Version", "1.0.0")
        End If



        ' IPAddress.Parse throws if the stored Server value is not a valid IP address.
        IP = IPAddress.Parse(versionsabfrage.WertLesen("Updaten", "Server", IP.ToString, 1024))
        StartPing(IP)
        'Buttons deaktivieren
        Me.abbrechen.Enabled = False
        ' The buttons stay disabled until the ping or download outcome re-enables them.
        startclose.Enabled = False
    End Sub


    Private Sub update_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            Me.Capture = False
            ' Sends WM_NCLBUTTONDOWN with HTCAPTION (2), so pressing anywhere on the form drags it
            ' like its title bar.
            Dim m As Message = Message.Create(Me.Handle, &HA1, CType(2, IntPtr), IntPtr.Zero)
            Me.WndProc(m)
        End If
    End Sub


    
    Private Sub abbrechen_Click(sender As System.Object, e As System.EventArgs) Handles abbrechen.Click
        Application.Exit()
    End Sub

    Private Sub startclose_Click(sender As System.Object, e As System.EventArgs) Handles startclose.Click
        ' Launches the updated executable, then closes the updater.
        System.Diagnostics.Process.Start(Application.StartupPath + "\" + "Umrechner.exe")
        Application.Exit()
    End Sub
End Class
