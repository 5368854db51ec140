' Sostituto di IWshRuntimeLibrary (Windows Script Host Object Model): i collegamenti .lnk. Il file
' è scritto come voce .desktop (testo) con destinazione, argomenti, cartella di lavoro, stile
' finestra e icona, e CreateShortcut su un file esistente li rilegge.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Property Arguments As String
        Property WorkingDirectory As String
        Property WindowStyle As Integer
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShell
        ''' <summary>Come WSH restituisce Object: un collegamento nuovo o, se il file c'è, quello letto.</summary>
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            ' Real WSH raises an error unless the path ends in .lnk or .url, and returns a URL
            ' shortcut for .url. This stub accepts any path and always returns a WshShortcut,
            ' reading values back only when the file already exists.
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Public Class WshShellClass
        Inherits WshShell
    End Class

    Public Class WshShortcut
        Implements IWshShortcut

        Private ReadOnly _file As String

        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath
        Public Property Arguments As String = "" Implements IWshShortcut.Arguments
        Public Property WorkingDirectory As String = "" Implements IWshShortcut.WorkingDirectory
        Public Property WindowStyle As Integer = 1 Implements IWshShortcut.WindowStyle
        Public Property IconLocation As String = "" Implements IWshShortcut.IconLocation

        Friend Sub New(ByVal percorso As String)
            _file = Percorsi.PercorsoReale(percorso)
            If Not File.Exists(_file) Then Return
            For Each riga As String In File.ReadAllLines(_file, Encoding.UTF8)
                Dim uguale As Integer = riga.IndexOf("="c)
                If uguale < 0 Then Continue For
                Dim valore As String = Decodifica(riga.Substring(uguale + 1))
                Select Case riga.Substring(0, uguale)
                    Case "X-TargetPath" : TargetPath = valore
                    Case "X-Arguments" : Arguments = valore
                    Case "X-WorkingDirectory" : WorkingDirectory = valore
                    Case "X-WindowStyle" : Integer.TryParse(valore, WindowStyle)
                    Case "X-IconLocation" : IconLocation = valore
                End Select
            Next
        End Sub

        ''' <summary>
        ''' Scrive il collegamento. Exec avvia la destinazione con i suoi argomenti (un .exe .NET con
        ''' mono), così un ambiente desktop che apre il file fa ciò che farebbe Windows.
        ''' </summary>
        Public Sub Save() Implements IWshShortcut.Save
            ' WindowStyle is stored only in X-WindowStyle and has no effect on Exec, whereas a
            ' real shortcut opens the target's window in that style. Icon keeps only the part of
            ' IconLocation before the first comma, so the icon index is dropped.
            Dim destinazione As String = Percorsi.PercorsoReale(TargetPath)
            Dim comando As New StringBuilder
            If destinazione.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then comando.Append("mono ")
            comando.Append(Virgolette(destinazione))
            For Each argomento As String In Divisi(Arguments)
                comando.Append(" ").Append(Virgolette(argomento))
            Next
            Dim righe As New List(Of String) From {
                "[Desktop Entry]",
                "Type=Application",
                "Name=" & Codifica(Path.GetFileNameWithoutExtension(_file)),
                "Exec=" & Codifica(comando.ToString()),
                "Path=" & Codifica(Percorsi.PercorsoReale(WorkingDirectory)),
                "Icon=" & Codifica(Percorsi.PercorsoReale(IconLocation.Split(","c)(0))),
                "X-TargetPath=" & Codifica(TargetPath),
                "X-Arguments=" & Codifica(Arguments),
                "X-WorkingDirectory=" & Codifica(WorkingDirectory),
                "X-WindowStyle=" & WindowStyle.ToString(),
                "X-IconLocation=" & Codifica(IconLocation)}
            Dim cartella As String = Path.GetDirectoryName(_file)
            If cartella <> "" Then Directory.CreateDirectory(cartella)
            File.WriteAllLines(_file, righe.ToArray(), New UTF8Encoding(False))
        End Sub

        ''' <summary>Gli argomenti divisi come li divide Windows (spazi fuori dalle virgolette).</summary>
        Private Shared Function Divisi(ByVal testo As String) As List(Of String)
            Dim lista As New List(Of String)
            Dim attuale As New StringBuilder
            Dim dentro As Boolean = False
            Dim presente As Boolean = False
            For Each c As Char In If(testo, "")
                If c = """"c Then
                    dentro = Not dentro : presente = True
                ElseIf Char.IsWhiteSpace(c) AndAlso Not dentro Then
                    If presente Then lista.Add(attuale.ToString())
                    attuale.Clear() : presente = False
                Else
                    attuale.Append(c) : presente = True
                End If
            Next
            If presente Then lista.Add(attuale.ToString())
            Return lista
        End Function

        ''' <summary>Un argomento di Exec tra virgolette (specifica Desktop Entry).</summary>
        Private Shared Function Virgolette(ByVal argomento As String) As String
            Return """" & argomento.Replace("\", "\\").Replace("""", "\""").Replace("`", "\`").Replace("$", "\$") & """"
        End Function

        Private Shared Function Codifica(ByVal valore As String) As String
            Return If(valore, "").Replace("\", "\\").Replace(vbLf, "\n").Replace(vbCr, "\r").Replace(vbTab, "\t")
        End Function

        Private Shared Function Decodifica(ByVal valore As String) As String
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            Do While i < valore.Length
                If valore(i) = "\"c AndAlso i + 1 < valore.Length Then
                    i += 1
                    Select Case valore(i)
                        Case "n"c : sb.Append(vbLf)
                        Case "r"c : sb.Append(vbCr)
                        Case "t"c : sb.Append(vbTab)
                        Case "s"c : sb.Append(" "c)
                        Case Else : sb.Append(valore(i))
                    End Select
                Else
                    sb.Append(valore(i))
                End If
                i += 1
            Loop
            Return sb.ToString()
        End Function
    End Class

End Namespace
