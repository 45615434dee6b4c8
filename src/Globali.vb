' The state that Form1 shares with its worker threads, and the lines that describe a test.
Module Globali

    ' The standard test: only a run with these values can set a record.
    Public Const IterazioniStandard As Long = 1500000000
    Public Const CicliStandard As Long = 10

    Public Iterazioni As Long = IterazioniStandard
    Public Max As Long = CicliStandard
    Public N As Long
    Public IsAbort As Boolean
    Public IsRunning As Boolean
    Public Timer As New Stopwatch()

    ' Set Use_Parallel to False in MultiThreadingTest.exe.config to run the single-thread test.
    Public ReadOnly Property Use_Parallel As Boolean
        Get
            Return My.Settings.Use_Parallel
        End Get
    End Property

    Public Function Test_Completato() As String
        Return vbNewLine & "Test Completato in " & Timer.ElapsedMilliseconds & " ms" & vbNewLine & My.Computer.Clock.LocalTime
    End Function

    ' The last test, as the report gives it.
    Public Function TestInfo() As String
        Return "Calcoli: " & Iterazioni & vbNewLine &
            "Cicli: " & Max & vbNewLine &
            "Modalità: " & If(Use_Parallel, "Parallela", "Singolo thread") & vbNewLine &
            "Tempo totale: " & Timer.ElapsedMilliseconds & " ms" & vbNewLine &
            "Record: " & If(My.Settings.Record = Long.MaxValue, "N/A", My.Settings.Record & " ms")
    End Function

End Module
