Imports System.Net
Imports System.Threading

''' <summary>
''' The update window against a server that the test runs on 127.0.0.1
''' </summary>
Public Class UpdateTests
    ''' <summary>
    ''' Runs once with a server that delivers the file and once with one that answers with status
    ''' 500.
    ''' </summary>
    <Theory, InlineData(True), InlineData(False)>
    Public Sub Aktualisierung_LaedtUmrechnerUndMerktSichDieVersion_OderMeldetDenFehler(serverOk As Boolean)
        Dim settings As String = Path.Combine(Ui.NeuesAppData(), "Umrechner", "settings.ini")
        Directory.CreateDirectory(Path.GetDirectoryName(settings))
        ' Binding to port 0 lets the system pick a free port, which is released again for
        ' HttpListener to use.
        Dim port As Integer = FreierPort()
        File.WriteAllText(settings, "[Updaten]" & vbCrLf & "Server=127.0.0.1" & vbCrLf & "Download=http://127.0.0.1:" & port & "/updates/Umrechner.exe" & vbCrLf)

        ' The test assembly's own file serves as the download, so the result can be compared byte
        ' for byte and carries a version to read.
        Dim exe As Byte() = File.ReadAllBytes(GetType(Umrechner.choose).Assembly.Location)
        Dim server As New HttpListener()
        server.Prefixes.Add("http://127.0.0.1:" & port & "/updates/")
        server.Start()
        ' Serves exactly one request: GetContext blocks until the window's download arrives.
        ThreadPool.QueueUserWorkItem(Sub()
                                         Dim anfrage As HttpListenerContext = server.GetContext()
                                         If serverOk Then anfrage.Response.OutputStream.Write(exe, 0, exe.Length) Else anfrage.Response.StatusCode = 500
                                         anfrage.Response.Close()
                                     End Sub)
        Dim ziel As String = Path.Combine(Application.StartupPath, "Umrechner.exe")
        Try
            Ui.Run(Sub()
                       Dim fenster As New Updater.update()
                       fenster.Show()
                       Dim bis As Date = Date.Now.AddSeconds(30)
                       ' Pumps the form's events on this thread for up to 30 seconds until the
                       ' window enables abbrechen, which marks that its work has ended.
                       Do Until fenster.abbrechen.Enabled OrElse Date.Now > bis
                           Application.DoEvents()
                           Thread.Sleep(20)
                       Loop
                       Assert.True(fenster.abbrechen.Enabled)
                       ' startclose is enabled only after a successful update.
                       Assert.Equal(serverOk, fenster.startclose.Enabled)
                       Assert.Equal(serverOk, fenster.detailausgabe.Text.Contains("Die aktualisierung ist abgeschlossen."))
                       fenster.Close()
                   End Sub)
            Dim ini As New Updater.INIDatei With {.Pfad = settings}
            If Not serverOk Then
                ' Both values are joined so that a single assertion shows that neither LastUpdate
                ' nor wert was written after a failure.
                Assert.Equal("", ini.WertLesen("Updaten", "LastUpdate", "", 1024) & ini.WertLesen("Updaten", "wert", "", 1024))
                Return
            End If
            Assert.Equal(exe, File.ReadAllBytes(ziel))
            ' The stored version must match the ProductVersion of the downloaded file.
            Assert.Equal(FileVersionInfo.GetVersionInfo(ziel).ProductVersion, ini.WertLesen("General", "Version", "", 1024))
            Assert.NotEqual("", ini.WertLesen("Updaten", "LastUpdate", "", 1024))
            Assert.Equal("ja", ini.WertLesen("Updaten", "wert", "", 1024))
        Finally
            ' Stopping the listener and deleting the download run even when an assertion fails, so
            ' the next run starts without them.
            server.Stop()
            File.Delete(ziel)
        End Try
    End Sub

    Private Function FreierPort() As Integer
        Dim frei As New Sockets.TcpListener(IPAddress.Loopback, 0)
        frei.Start()
        FreierPort = CType(frei.LocalEndpoint, IPEndPoint).Port
        frei.Stop()
    End Function
End Class
