' A CPU benchmark form that times a chosen number of busy-spin cycles and keeps a best time in the
' user settings. On load, a background thread types the window title into TextBox1 one character
' at a time and then loads a tip of the day on the UI thread. The start button copies the two
' numeric values into Iterazioni and Max, resets Timer, and runs ParallelTest or
' SingleThreadedTest on a new thread. Each test runs Max calls to Lavoro. Worker threads reach
' controls only through Scrivi, ScriviCarattere, Testo and UpdateLabel, which marshal with Invoke.
' IsAbort and IsRunning, shared with the button handler, stop a run and block a second start.
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.IO.Path

Public Class Form1

    ''' <summary>
    ''' Shape shared by the four marshalling helpers, so each can pass itself to Invoke with its one
    ''' string argument.
    ''' </summary>
    Delegate Sub SetTextCallback(ByVal text As String)

    ''' <summary>
    ''' Runs on the background thread from me_Load; LoadTip goes through TextBox1.Invoke, so it runs
    ''' on the UI thread and its tip lands after the whole title.
    ''' </summary>
    Public Sub StartAnimaTesto()
        AnimaTesto(Me.Text, 80)
        TextBox1.Invoke(New MethodInvoker(AddressOf LoadTip))
    End Sub

    ''' <summary>
    ''' Sleep blocks the calling thread, so this must stay off the UI thread; a 20-character title
    ''' at 80 ms takes about 1.6 s.
    ''' </summary>
    Public Sub AnimaTesto(ByVal Testo As String, ByVal Delay As Integer)
        For Each Carattere As Char In Testo
            ScriviCarattere(Carattere.ToString)
            System.Threading.Thread.Sleep(Delay)
        Next
    End Sub

    Private Sub me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        TextBox1.Text = String.Empty
        ' The title is set before the thread starts, so StartAnimaTesto reads the full title into
        ' an emptied box.
        Me.Text = SoftwareInfo.TitoloCompleto

        Dim trd As New System.Threading.Thread(AddressOf StartAnimaTesto)
        trd.Start()

        Me.Icon = My.Resources.Ico

        EvolveThemeControl1.Sizable = False

        LinkLabel1.Enabled = False
        TextBox1.ReadOnly = True
        NumericUpDown1.Maximum = 9223372036854775806D
        NumericUpDown1.Minimum = 1
        NumericUpDown1.Value = Iterazioni
        ' The top value is Long.MaxValue - 1, so Max + 1 in ParallelTest still fits in a Long.
        NumericUpDown2.Maximum = 9223372036854775806D
        NumericUpDown2.Minimum = 1
        NumericUpDown2.Value = Max

        ' Long.MaxValue marks "no record yet", the same value Label3_DoubleClick stores and
        ' RecordCheck tests.
        If My.Settings.Record <> Long.MaxValue Then
            Label3.Text = "Record: " & My.Settings.Record & " ms"
        Else
            Label3.Text = "Record: N/A"
        End If

        TextBox1.MaxLength = Integer.MaxValue
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread because it reads the NumericUpDown controls. The counters are reset
    ''' before the worker starts, so the worker sees N = 0 and IsAbort False. Timer is only reset
    ''' here and is started by the worker.
    ''' </summary>
    Private Sub InitializeAndStart()

        N = 0
        IsAbort = False

        Iterazioni = NumericUpDown1.Value
        Max = NumericUpDown2.Value

        TextBox1.Text = "Inizio Test " & My.Computer.Clock.LocalTime & vbNewLine
        Timer.Reset()

        If Use_Parallel = True Then
            Dim trd As New System.Threading.Thread(AddressOf ParallelTest)
            trd.Start()
        Else
            Dim trd As New System.Threading.Thread(AddressOf SingleThreadedTest)
            trd.Start()
        End If
    End Sub

    Private Sub LoadTip()
        ' Any failure in fetching or reading the tip is swallowed, so the form still works
        ' offline.
        Try
            If My.Computer.Network.IsAvailable Then
                TipsOfTheDay.ReadAll(My.Settings.TipsUrl)
                TextBox1.Text &= vbNewLine & "Tip of the day: " & vbNewLine & vbNewLine & TipsOfTheDay.GetTip()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Iterazioni = NumericUpDown1.Value

    End Sub

    ''' <summary>
    ''' Moving the caret to the end after every change keeps the newest output, including each
    ''' animated character, in view.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBox1.TextChanged

        TextBox1.SelectionStart = TextBox1.TextLength
        TextBox1.ScrollToCaret()

    End Sub

    Private Sub Label3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.DoubleClick
        ' Storing the "no record" value clears the best time.
        WriteRecord(Long.MaxValue)
    End Sub

    Private Sub me_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' End stops the whole process, background workers included, right after the flag is
        ' raised.
        IsAbort = True
        End
    End Sub
    ''' <summary>
    ''' The value is saved, then RefreshRecord reloads it, so Label3 shows what was persisted.
    ''' </summary>
    Public Sub WriteRecord(ByVal Punteggio As Numerics.BigInteger)

        My.Settings.Record = Punteggio
        My.Settings.Save()
        RefreshRecord()
    End Sub
    ''' <summary>
    ''' Reached from worker threads through RecordCheck, so the label goes through UpdateLabel.
    ''' </summary>
    Sub RefreshRecord()
        My.Settings.Reload()
        If My.Settings.Record = Long.MaxValue Then
            UpdateLabel("Record: N/A")
        Else
            UpdateLabel("Record: " & My.Settings.Record & " ms")
        End If
    End Sub

    ''' <summary>
    ''' Compares only runs made with the standard sizes. Since no-record is Long.MaxValue, the first
    ''' such run always beats it and prints "Primo record salvato!". With a record of 5000 ms, a
    ''' 4200 ms run reports 800 ms better and stores 4200; a 5300 ms run reports it missed by 300
    ''' ms. Any exception shows a message and ends the app.
    ''' </summary>
    Sub RecordCheck()

        Try

            If (CicliStandard = Max And Iterazioni = IterazioniStandard) Then
                If Timer.ElapsedMilliseconds < My.Settings.Record Then
                    If My.Settings.Record <> Long.MaxValue Then
                        Me.Scrivi("Nuovo Record!" & vbNewLine & "Hai migliorato il tuo tempo di " & Math.Abs(Timer.ElapsedMilliseconds - My.Settings.Record) & " ms")
                    Else
                        Me.Scrivi("Primo record salvato!")
                    End If
                    WriteRecord(Timer.ElapsedMilliseconds)
                Else
                    Me.Scrivi("Non hai battuto il tuo miglior tempo per " & vbNewLine & Math.Abs(Timer.ElapsedMilliseconds - My.Settings.Record) & " ms")
                End If
            End If
        Catch ex As Exception
            MsgBox("Si è verificato un errore durante la registrazione del record: " & ex.Message)
            End
        End Try

    End Sub
    ''' <summary>
    ''' One benchmark cycle: a busy spin of Iterazioni, then a progress line.
    ''' </summary>
    Sub Lavoro()
        ' SpinWait takes an Integer, so a count above Integer.MaxValue is spun in parts.
        For Fatti As Long = 0 To Iterazioni - 1 Step Integer.MaxValue
            ' For Iterazioni = 5000000000 the passes start at 0, 2147483647 and 4294967294 and
            ' spin 2147483647, 2147483647 and 705032706.
            Thread.SpinWait(CInt(Math.Min(Iterazioni - Fatti, Integer.MaxValue)))
        Next
        ' Pool threads run cycles at once, so the count is raised atomically and its own value kept.
        Dim Ciclo As Long = Interlocked.Increment(N)
        ' The time shown is the total since the test began, not this cycle's own time. In parallel
        ' runs, lines may appear out of cycle-number order.
        Me.Scrivi("Ciclo " & Ciclo.ToString & " Completato in " & Timer.ElapsedMilliseconds & " ms")

    End Sub

    Sub ParallelTest()
        Try

            Timer.Start()
            ' The upper bound of Parallel.For is exclusive, so Max = 10 runs i from 1 to 10. After
            ' an abort, the remaining iterations skip Lavoro, so the loop ends quickly.
            System.Threading.Tasks.Parallel.For(1, Max + 1, Sub(i)
                                                                If IsAbort = False Then
                                                                    Lavoro()
                                                                End If
                                                            End Sub)
            Timer.Stop()

            If Not IsAbort Then
                Me.Scrivi(Test_Completato())
                RecordCheck()
            Else
                Me.Scrivi(vbNewLine & "Test Annullato" & vbNewLine & My.Computer.Clock.LocalTime)
            End If
            ' Done on both completion and abort. The button text is restored before IsRunning is
            ' cleared.
            Me.Testo("Start Test")
            IsRunning = False
        Catch ex As Exception
            MsgBox("Si è verificato un errore durante il test: " & ex.Message)
            End
        End Try
    End Sub


    Sub SingleThreadedTest()
        Try
            Timer.Start()

            ' IsAbort is checked after each cycle, so a stop takes effect only once the current
            ' spin ends.
            For i As Numerics.BigInteger = 1 To Max
                Lavoro()
                If IsAbort = True Then Exit For
            Next

            Timer.Stop()

            If Not IsAbort Then
                Me.Scrivi(Test_Completato())
                RecordCheck()
            Else
                Me.Scrivi(vbNewLine & "Test Annullato" & vbNewLine & My.Computer.Clock.LocalTime)
            End If
            Me.Testo("Start Test")
            IsRunning = False
        Catch ex As Exception
            MsgBox("Si è verificato un errore durante il test: " & ex.Message)
            End
        End Try
    End Sub

    ''' <summary>
    ''' Off the UI thread it re-enters itself through Invoke, which waits until the UI thread has
    ''' set the text.
    ''' </summary>
    Sub UpdateLabel(ByVal Testo As String)
        If (Me.Label3.InvokeRequired) Then
            Dim d As New SetTextCallback(AddressOf UpdateLabel)
            Me.Invoke(d, New Object() {Testo})
        Else
            Me.Label3.Text = Testo
        End If
    End Sub


    ''' <summary>
    ''' Invoke is synchronous, so the worker waits for each line to be appended.
    ''' </summary>
    Sub Scrivi(ByVal text As String)
        If TextBox1.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf Scrivi)
            Me.Invoke(d, New Object() {text})
        Else
            TextBox1.Text &= text & vbNewLine
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as Scrivi without a newline, invoked through TextBox1 instead of the form.
    ''' </summary>
    Sub ScriviCarattere(ByVal text As String)
        If TextBox1.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf ScriviCarattere)
            TextBox1.Invoke(d, New Object() {text})
        Else
            TextBox1.Text &= text
        End If
    End Sub

    ''' <summary>
    ''' The button text is also the state EvolveButton1_Click reads to choose between start and
    ''' stop.
    ''' </summary>
    Sub Testo(ByVal text As String)
        If EvolveButton1.InvokeRequired Then
            Dim d As New SetTextCallback(AddressOf Testo)
            Me.Invoke(d, New Object() {text})
        Else
            EvolveButton1.Text = text
        End If
    End Sub


    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' A report is made only between runs. Cancelling the dialog or choosing no name does
        ' nothing.
        If IsRunning = False Then
            Dim sfdReporter As New SaveFileDialog()
            sfdReporter.FileName = "Report"
            sfdReporter.Filter = "File di testo (*.txt)|*.txt|Tutti i file (*.*)|*.*"

            If sfdReporter.ShowDialog() <> DialogResult.OK OrElse (sfdReporter.FileName = Nothing) Then
                Exit Sub
            Else
                SystemInfo.Report.SaveReport(sfdReporter.FileName, TestInfo())
                MsgBox("Report creato con successo!")
            End If
        Else
            MsgBox("Test in corso, attendere il completamento per generare il report")
        End If
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        About.Show()
    End Sub

    Private Sub EvolveButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvolveButton1.Click
        ' A click between the worker restoring the text and clearing IsRunning shows the wait
        ' message. Any other text means a run is active, so the click only raises IsAbort and the
        ' worker finishes by itself.
        If EvolveButton1.Text = "Start Test" Then
            If IsRunning = False Then
                IsAbort = False
                InitializeAndStart()
                IsRunning = True
                LinkLabel1.Enabled = True
                EvolveButton1.Text = "Stop Test"
            Else
                MsgBox("Attendere la cancellazione del test")
            End If
        Else
            IsAbort = True
        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Keeps Iterazioni in step between runs; InitializeAndStart reads the control again when a
        ' run starts.
        Iterazioni = NumericUpDown1.Value
    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        Max = NumericUpDown2.Value
    End Sub

    Private Sub Label4_Click(sender As System.Object, e As EventArgs) Handles Label4.Click

        ' Opens the project page with the system's default handler.
        Process.Start("https://project.example/")

    End Sub
End Class
