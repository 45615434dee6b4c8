''' <summary>
''' Constants naming the program, its author and its build; the report and the tests read them.
''' </summary>
Module SoftwareInfo
    Public Const TitoloCompleto As String = "Cpu MultiThreading Test V 0.1 [Beta]"
    Public Const Autore As String = "Luca Bianchi"
    Public Const BuildNumber As Integer = 1
    Public Const DataBuild As String = "19/07/12"
End Module
