Imports System.Threading
Imports MultiThreading_Test

' Drives the windows as a user would: every test runs on one thread, the program's UI thread, and
' pumps its messages while the workers run. Form1 is never closed: its FormClosing ends the process.
Public Class FormTests

    ''' <summary>
    ''' Queue of work for the single UI thread; each test posts its body here, so every window and
    ''' control is created and used by that one thread.
    ''' </summary>
    Private Shared ReadOnly Queue As New Concurrent.BlockingCollection(Of Action)
    ''' <summary>
    ''' Tests change Record, TipsUrl and Use_Parallel through this object; Reload brings back the
    ''' stored values, dropping the unsaved TipsUrl and Use_Parallel changes.
    ''' </summary>
    Private Shared ReadOnly Settings As Global.MultiThreading_Test.My.MySettings = Global.MultiThreading_Test.My.MySettings.Default

    ''' <summary>
    ''' The shared constructor runs once, before the class is first used, and starts the thread that
    ''' runs each queued action in order.
    ''' </summary>
    Shared Sub New()
        Dim Ui As New Thread(Sub()
                                 For Each Work In Queue.GetConsumingEnumerable()
                                     Work()
                                 Next
                             End Sub)
        ' The queue is never completed, so this loop never ends; as a background thread it still
        ' does not keep the test process alive.
        Ui.IsBackground = True
        ' Windows Forms needs a single-threaded apartment, and the apartment must be set before
        ' Start.
        Ui.SetApartmentState(ApartmentState.STA)
        Ui.Start()
    End Sub

    ''' <summary>
    ''' Runs Body on the UI thread and blocks the calling test thread until it ends, so xUnit sees
    ''' the test finish only after its body has.
    ''' </summary>
    Private Shared Sub OnUi(ByVal Body As Action)
        Dim Failure As Exception = Nothing
        Using Done As New ManualResetEventSlim()
            Queue.Add(Sub()
                          Try
                              Body()
                          Catch ex As Exception
                              Failure = ex
                          Finally
                              Done.Set()
                          End Try
                      End Sub)
            ' Done.Wait also orders the UI thread's write of Failure before the read below.
            Done.Wait()
        End Using
        ' Rethrows on the test thread with the original as inner exception, so a failed Assert
        ' still fails the test and keeps its stack trace.
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    ''' <summary>
    ''' Polls on the UI thread, pumping its messages between checks so the form keeps handling its
    ''' events while Condition is false.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal Condition As Func(Of Boolean))
        Dim Deadline = Date.Now.AddSeconds(300)
        Do Until Condition()
            ' A condition still false after 300 seconds fails the test with "timed out" instead of
            ' hanging.
            Assert.True(Date.Now < Deadline, "timed out")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ' Raises a control's protected event, as a click of the user would.
    Private Shared Sub Raise(ByVal Target As Control, ByVal Handler As String, ByVal Args As EventArgs)
        ' Finds the protected handler by name through reflection; a wrong name makes GetMethod
        ' return Nothing, and Invoke then throws.
        Target.GetType().GetMethod(Handler, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Target, {Args})
    End Sub

    ' A fresh start: no record saved and the standard values in the shared state.
    Private Shared Function Open() As Form1
        ' Long.MaxValue is the value TestInfo shows as "N/A"; it is saved before the form is
        ' created, and the first test expects its label to read N/A.
        Settings.Record = Long.MaxValue
        Settings.Save()
        ' Globali is shared state that earlier tests change, so each test starts again from
        ' 1500000000 calculations and 10 cycles.
        Globali.Iterazioni = Globali.IterazioniStandard
        Globali.Max = Globali.CicliStandard
        Dim Window As New Form1()
        Window.Show()
        ' Open returns only once the log box shows the full title, so tests act on a form that has
        ' written its first lines.
        WaitFor(Function() Window.TextBox1.Text.Contains(SoftwareInfo.TitoloCompleto))
        Return Window
    End Function

    Private Shared Sub Run(ByVal Window As Form1, ByVal Calcoli As Long, ByVal Cicli As Integer)
        ' Value is Decimal, so the Long converts exactly; a value outside the control's Minimum to
        ' Maximum range throws ArgumentOutOfRangeException.
        Window.NumericUpDown1.Value = Calcoli
        Window.NumericUpDown2.Value = Cicli
        Window.EvolveButton1.PerformClick()
        ' The click runs synchronously on this thread, so the button already reads "Stop Test"
        ' here.
        Assert.Equal("Stop Test", Window.EvolveButton1.Text)
        ' IsRunning is the shared flag the run clears at its end; WaitFor keeps pumping messages
        ' until then.
        WaitFor(Function() Not Globali.IsRunning)
        Assert.Equal("Start Test", Window.EvolveButton1.Text)
    End Sub

    <Fact>
    Public Sub WindowOpensWithTitleStandardValuesAndNoRecord()
        OnUi(Sub()
                 Dim Window = Open()
                 Assert.Equal("Cpu MultiThreading Test V 0.1 [Beta]", Window.Text)
                 ' Decimal literals, matching the type of NumericUpDown.Value so Assert.Equal
                 ' compares like with like.
                 Assert.Equal(1500000000D, Window.NumericUpDown1.Value)
                 Assert.Equal(10D, Window.NumericUpDown2.Value)
                 Assert.Equal("Record: N/A", Window.Label3.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub RunLogsEachCycleAndTheCompletion()
        OnUi(Sub()
                 Dim Window = Open()
                 Run(Window, 100000, 3)
                 For Ciclo = 1 To 3
                     Assert.Contains("Ciclo " & Ciclo & " Completato in ", Window.TextBox1.Text)
                 Next
                 Assert.Contains("Test Completato in ", Window.TextBox1.Text)

                 ' More calcoli than an Integer holds: the control allows them.
                 Run(Window, Integer.MaxValue + 1L, 1)
                 ' The run above asks for Integer.MaxValue + 1L, that is 2147483648 calculations,
                 ' computed as Long so the sum does not overflow.
                 Assert.Contains("Ciclo 1 Completato in ", Window.TextBox1.Text)
                 Assert.Contains("Test Completato in ", Window.TextBox1.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub StopCancelsTheRun()
        OnUi(Sub()
                 Dim Window = Open()
                 Window.NumericUpDown1.Value = 100000
                 ' 100000 cycles keep the run going long enough that the second click lands while
                 ' it is still running.
                 Window.NumericUpDown2.Value = 100000
                 Window.EvolveButton1.PerformClick()
                 ' The second click on the same button cancels the run; WaitFor then lets the
                 ' cancellation finish.
                 Window.EvolveButton1.PerformClick()
                 WaitFor(Function() Not Globali.IsRunning)
                 Assert.Contains("Test Annullato", Window.TextBox1.Text)
                 Assert.DoesNotContain("Test Completato", Window.TextBox1.Text)
                 Assert.Equal("Start Test", Window.EvolveButton1.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub RecordRules()
        OnUi(Sub()
                 Dim Window = Open()
                 ' Times a sleep of at least 20 ms so the timer holds a small known time; the
                 ' asserts below show RecordCheck takes it from Globali.Timer.
                 Globali.Timer.Restart()
                 Thread.Sleep(20)
                 Globali.Timer.Stop()
                 Dim Tempo = Globali.Timer.ElapsedMilliseconds

                 ' Only the standard values can set a record.
                 Window.NumericUpDown2.Value = 3
                 ' With 3 cycles instead of the standard 10, nothing is stored and Record stays
                 ' Long.MaxValue.
                 Window.RecordCheck()
                 Assert.Equal(Long.MaxValue, Settings.Record)

                 ' Both values are now standard, since Open left 1500000000 calculations, and no
                 ' record exists yet, so Tempo becomes the first record.
                 Window.NumericUpDown2.Value = 10
                 Window.RecordCheck()
                 Assert.Contains("Primo record salvato!", Window.TextBox1.Text)
                 Assert.Equal(Tempo, Settings.Record)
                 Assert.Equal("Record: " & Tempo & " ms", Window.Label3.Text)

                 ' A stored record 100 ms slower, say 121 ms against a Tempo of 21 ms, is
                 ' replaced, and the message reports the 100 ms gain.
                 Settings.Record = Tempo + 100
                 Window.RecordCheck()
                 Assert.Contains("Nuovo Record!" & vbNewLine & "Hai migliorato il tuo tempo di 100 ms", Window.TextBox1.Text)
                 Assert.Equal(Tempo, Settings.Record)

                 ' A stored record 5 ms faster is kept, and the message gives the 5 ms gap.
                 Settings.Record = Tempo - 5
                 Window.RecordCheck()
                 Assert.Contains("Non hai battuto il tuo miglior tempo per " & vbNewLine & "5 ms", Window.TextBox1.Text)
                 Assert.Equal(Tempo - 5, Settings.Record)

                 ' A double click on the record label clears the record back to Long.MaxValue,
                 ' shown as N/A.
                 Raise(Window.Label3, "OnDoubleClick", EventArgs.Empty)
                 Assert.Equal("Record: N/A", Window.Label3.Text)
                 Assert.Equal(Long.MaxValue, Settings.Record)
             End Sub)
    End Sub

    <Fact>
    Public Sub ReportHoldsSystemAndLastRun()
        OnUi(Sub()
                 Dim Window = Open()
                 Run(Window, 100000, 2)
                 ' GetTempFileName creates an empty file, which SaveReport overwrites.
                 Dim FileName = IO.Path.GetTempFileName()
                 SystemInfo.Report.SaveReport(FileName, Globali.TestInfo())
                 Dim Report = IO.File.ReadAllText(FileName)
                 IO.File.Delete(FileName)
                 Assert.Contains(SoftwareInfo.TitoloCompleto, Report)
                 Assert.Contains("Processori: " & Environment.ProcessorCount, Report)
                 ' "Parallela" holds only while Use_Parallel stays True in the settings.
                 Assert.Contains("Calcoli: 100000" & vbNewLine & "Cicli: 2" & vbNewLine & "Modalità: Parallela", Report)
                 ' Compared with the timer read after the report was written, so the timer must
                 ' not advance between the end of the run and this check.
                 Assert.Contains("Tempo totale: " & Globali.Timer.ElapsedMilliseconds & " ms", Report)
             End Sub)
    End Sub

    <Fact>
    Public Sub AboutOpensFromTheLink()
        OnUi(Sub()
                 Dim Window = Open()
                 ' Invokes the protected handler with the label's first link, as a user's click
                 ' would.
                 Raise(Window.LinkLabel2, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Window.LinkLabel2.Links(0)))
                 ' The default About instance from My.Forms; the asserts expect the click to have
                 ' shown it.
                 Dim Info = Global.MultiThreading_Test.My.MyProject.Forms.About
                 Assert.True(Info.Visible)
                 Assert.Equal(SoftwareInfo.TitoloCompleto, Info.Label1.Text)
                 ' Label2 is looked up by name among the child controls of EvolveThemeControl1.
                 Assert.Equal("Developed by Luca Bianchi - 1° Release | 19/07/12", Info.EvolveThemeControl1.Controls("Label2").Text)
                 Assert.NotNull(Info.PictureBox1.BackgroundImage)
                 Assert.NotNull(Info.PictureBox2.BackgroundImage)
             End Sub)
    End Sub

    <Fact>
    Public Sub TipOfTheDayStandsUnderTheTitle()
        ' Port 0 lets the system choose a free loopback port; the probe is stopped so that
        ' HttpListener can take the port.
        Dim Probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Probe.Start()
        Dim Address = "http://127.0.0.1:" & CType(Probe.LocalEndpoint, Net.IPEndPoint).Port & "/"
        Probe.Stop()
        Using Server As New Net.HttpListener()
            Server.Prefixes.Add(Address)
            Server.Start()
            ' Serves every request: the windows of earlier tests may ask too, once the setting changes.
            Dim Serve As AsyncCallback = Nothing
            ' Serve is declared as Nothing first so the lambda can refer to itself; it accepts the
            ' next request before answering, so any number of requests are served.
            Serve = Sub(Request)
                        Try
                            Dim Context = Server.EndGetContext(Request)
                            Server.BeginGetContext(Serve, Nothing)
                            ' Two tips with LF endings; TipsOfTheDay splits on CR and LF and drops
                            ' empty entries, giving exactly two tips.
                            Dim Tips = Text.Encoding.UTF8.GetBytes("First tip" & vbLf & "Second tip" & vbLf)
                            Context.Response.OutputStream.Write(Tips, 0, Tips.Length)
                            Context.Response.Close()
                        Catch ex As Exception
                            ' The test has ended and closed the listener.
                        End Try
                    End Sub
            ' Starts the first accept; each call to Serve then starts the next one.
            Server.BeginGetContext(Serve, Nothing)
            Try
                ' Set by name through the indexer without saving; the Reload in Finally restores
                ' the stored URL even when the test fails.
                Settings("TipsUrl") = Address & "tips.txt"
                OnUi(Sub()
                         Dim Window = Open()
                         WaitFor(Function() Window.TextBox1.Text.Contains("Tip of the day:"))
                         ' Regex.Escape makes the title's brackets and dots literal, and \s+
                         ' allows any line breaks; GetTip picks a tip at random, so either one is
                         ' accepted.
                         Assert.Matches(Text.RegularExpressions.Regex.Escape(SoftwareInfo.TitoloCompleto) & "\s+Tip of the day:\s+(First|Second) tip", Window.TextBox1.Text)
                     End Sub)
            Finally
                Settings.Reload()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub SingleThreadRunLogsCyclesInOrder()
        Try
            ' Set through the indexer without Save, so Use_Parallel reads False until Reload.
            Settings("Use_Parallel") = False
            OnUi(Sub()
                     Dim Window = Open()
                     Run(Window, 100000, 4)
                     Dim Log = Window.TextBox1.Text
                     ' Finds the index of each cycle line and of the completion line; the trailing
                     ' space keeps "Ciclo 1 " from matching a "Ciclo 10".
                     Dim Positions = {"Ciclo 1 ", "Ciclo 2 ", "Ciclo 3 ", "Ciclo 4 ", "Test Completato in "}.Select(Function(Line) Log.IndexOf(Line)).ToArray()
                     Assert.True(Positions(0) >= 0)
                     ' A missing line gives -1; since the first index is at least 0, any later -1
                     ' breaks the ascending order, so positions like {40, 80, -1, 160, 200} fail.
                     Assert.Equal(Positions.OrderBy(Function(Position) Position), Positions)
                     Assert.Contains("Modalità: Singolo thread", Globali.TestInfo())
                 End Sub)
        Finally
            Settings.Reload()
        End Try
    End Sub

End Class
