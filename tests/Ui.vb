Imports System.Threading

' The tests share the process's environment (XDG_CONFIG_HOME), so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one thread, as the program does (Mono ties WinForms' posting of
''' events to the first such thread), closes them after each test so that the next one gets fresh
''' default instances, and answers their modal dialogs as a user would.
''' </summary>
Module Ui
    Private ReadOnly arbeit As New Concurrent.BlockingCollection(Of Action)
    Private ReadOnly formThread As Thread = StarteThread()

    Private Function StarteThread() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In arbeit.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Sub Run(body As Action)
        Dim fehler As Exception = Nothing
        Dim fertig As New ManualResetEventSlim()
        arbeit.Add(Sub()
                       Try
                           body()
                       Catch ex As Exception
                           fehler = ex
                       Finally
                           For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                               f.Close()
                           Next
                           fertig.Set()
                       End Try
                   End Sub)
        If Not fertig.Wait(60000) Then Throw New TimeoutException("UI thread still busy, a dialog was left open")
        If fehler IsNot Nothing Then Throw New Exception("UI thread: " & fehler.Message, fehler)
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog: types the text (unless empty) into its focused box and
    ''' presses Enter, or presses Escape for Nothing.
    ''' </summary>
    Sub Answer(antwort As String)
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal Then
                                           timer.Stop()
                                           If antwort Is Nothing Then
                                               f.CancelButton.PerformClick()
                                           Else
                                               If antwort <> "" Then f.ActiveControl.Text = antwort
                                               f.AcceptButton.PerformClick()
                                           End If
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' A new empty temporary folder: the file dialogs open in the last one used, and Mono's dialog hangs
    ''' when a press comes while it still lists a large folder such as the temporary one.
    ''' </summary>
    Function NeuerOrdner() As String
        Dim ordner As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(ordner)
        Return ordner
    End Function

    ''' <summary>
    ''' Points %APPDATA% (XDG_CONFIG_HOME under Mono) at a new temporary folder and returns it.
    ''' </summary>
    Function NeuesAppData() As String
        Dim ordner As String = NeuerOrdner()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", ordner)
        Return ordner
    End Function
End Module
