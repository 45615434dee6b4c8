Module TipsOfTheDay

    Private Tips As String() = {}
    Private ReadOnly Casuale As New Random()

    ' Downloads the tips from Url: a text file, one tip a line.
    Public Sub ReadAll(ByVal Url As String)
        Using Client As New System.Net.WebClient()
            Client.Encoding = System.Text.Encoding.UTF8
            Tips = Client.DownloadString(Url).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Sub

    Public Function GetTip() As String
        Return Tips(Casuale.Next(Tips.Length))
    End Function

End Module
