' Sostituto di Process.GetProcessesByName come lo dà Windows: sotto Mono ogni programma gestito
' si chiama "mono-sgen" per gli altri processi, quindi il suo nome è quello dell'eseguibile .exe
' che compare nella riga di comando (/proc/<pid>/cmdline), senza estensione e senza distinzione
' di maiuscole, come lo confronta Windows.
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.IO

Public Module Processi

    ''' <summary>
    ''' Come Process.GetProcessesByName(nome[, macchina]) su Windows: i processi di questa macchina il
    ''' cui programma si chiama nome (senza .exe), anche tra i programmi gestiti avviati da Mono.
    ''' </summary>
    Public Function ProcessiPerNome(ByVal nome As String, Optional ByVal macchina As String = ".") As Process()
        Dim trovati As New List(Of Process)
        For Each p As Process In Process.GetProcesses()
            If String.Equals(NomeProgramma(p), nome, StringComparison.OrdinalIgnoreCase) Then trovati.Add(p) Else p.Dispose()
        Next
        Return trovati.ToArray()
    End Function

    ''' <summary>Il nome del programma del processo: per Mono il primo .exe della sua riga di comando, altrimenti il nome del processo.</summary>
    Private Function NomeProgramma(ByVal p As Process) As String
        Try
            If Not p.ProcessName.StartsWith("mono", StringComparison.OrdinalIgnoreCase) Then Return p.ProcessName
            For Each argomento As String In File.ReadAllText("/proc/" & p.Id & "/cmdline").Split(ControlChars.NullChar)
                If argomento.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then Return Path.GetFileNameWithoutExtension(argomento.Replace("\"c, "/"c))
            Next
        Catch ex As Exception
        End Try
        Try
            Return p.ProcessName
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Module
