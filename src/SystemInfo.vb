Namespace SystemInfo

    ''' <summary>
    ''' Builds the report from the title constant, Environment and My.Computer, then appends the
    ''' caller's Info text unchanged.
    ''' </summary>
    Module Report

        ' Writes a plain-text report: the program, the system it runs on, then Info.
        Public Sub SaveReport(ByVal FileName As String, ByVal Info As String)
            ' WriteAllText replaces any existing file; memory uses integer division by 1048576, so
            ' 8589934592 bytes gives 8192 MB.
            IO.File.WriteAllText(FileName,
                SoftwareInfo.TitoloCompleto & " - Report" & vbNewLine &
                "Data: " & My.Computer.Clock.LocalTime & vbNewLine & vbNewLine &
                "Sistema operativo: " & Environment.OSVersion.VersionString & If(Environment.Is64BitOperatingSystem, " (64 bit)", " (32 bit)") & vbNewLine &
                "Processori: " & Environment.ProcessorCount & vbNewLine &
                "Memoria: " & My.Computer.Info.TotalPhysicalMemory \ 1048576 & " MB" & vbNewLine & vbNewLine &
                Info & vbNewLine)
        End Sub

    End Module

End Namespace
