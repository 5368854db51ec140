' Sostituto di kernel32.dll: GetPrivateProfileStringW e WritePrivateProfileStringW, che sotto Mono
' non esistono. Legge e scrive i file .ini come Windows: sezioni e chiavi senza distinzione di
' maiuscole, valore predefinito se la chiave manca, file/sezione/chiave creati in scrittura,
' codifica del file come la legge Windows (UTF-16 con BOM, altrimenti ANSI 1252).
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Public Module kernel32

    ''' <summary>
    ''' Come GetPrivateProfileStringW: il valore torna nella stringa passata dal chiamante (al più
    ''' nSize - 1 caratteri) e il risultato è il numero di caratteri copiati.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
        Dim valore As String = Nothing
        Try
            Dim righe As List(Of String) = LeggiRighe(lpFileName, Nothing)
            Dim inizio, fine As Integer
            If TrovaSezione(righe, lpApplicationName, inizio, fine) Then
                Dim riga As Integer = TrovaChiave(righe, inizio, fine, lpKeyName)
                If riga >= 0 Then valore = ValoreDi(righe(riga))
            End If
        Catch ex As IOException
        Catch ex As UnauthorizedAccessException
        End Try
        If valore Is Nothing Then valore = If(lpDefault, "").TrimEnd(" "c)
        If nSize <= 0 Then
            lpReturnedString = ""
            Return 0
        End If
        If valore.Length > nSize - 1 Then valore = valore.Substring(0, nSize - 1)
        lpReturnedString = valore
        Return valore.Length
    End Function

    ''' <summary>
    ''' Come WritePrivateProfileStringW: lpKeyName Nothing cancella la sezione, lpString Nothing
    ''' cancella la chiave. Restituisce 1 se il file è stato scritto, 0 altrimenti.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long
        If lpApplicationName Is Nothing Then Return 1
        Try
            Dim codifica As Encoding = Nothing
            Dim righe As List(Of String) = LeggiRighe(lpFileName, codifica)
            Dim inizio, fine As Integer
            Dim trovata As Boolean = TrovaSezione(righe, lpApplicationName, inizio, fine)
            If lpKeyName Is Nothing Then
                If trovata Then righe.RemoveRange(inizio - 1, fine - inizio + 1)
            ElseIf trovata Then
                Dim riga As Integer = TrovaChiave(righe, inizio, fine, lpKeyName)
                If lpString Is Nothing Then
                    If riga >= 0 Then righe.RemoveAt(riga)
                ElseIf riga >= 0 Then
                    righe(riga) = righe(riga).Split("="c)(0).Trim() & "=" & lpString
                Else
                    ' La nuova chiave va dopo l'ultima riga non vuota della sezione.
                    Dim dopo As Integer = fine
                    Do While dopo > inizio AndAlso righe(dopo - 1).Trim() = ""
                        dopo -= 1
                    Loop
                    righe.Insert(dopo, lpKeyName & "=" & lpString)
                End If
            ElseIf lpString IsNot Nothing Then
                righe.Add("[" & lpApplicationName & "]")
                righe.Add(lpKeyName & "=" & lpString)
            End If
            Dim testo As String = String.Join(vbCrLf, righe)
            If righe.Count > 0 Then testo &= vbCrLf
            Dim bytes As New List(Of Byte)(codifica.GetPreamble())
            bytes.AddRange(codifica.GetBytes(testo))
            File.WriteAllBytes(Percorsi.PercorsoReale(lpFileName), bytes.ToArray())
            Return 1
        Catch ex As IOException
            Return 0
        Catch ex As UnauthorizedAccessException
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Le righe del file, lette con la codifica che Windows riconosce: UTF-16 se il file inizia con
    ''' il BOM, altrimenti la tabella ANSI (1252). Un file che non c'è dà zero righe.
    ''' </summary>
    Private Function LeggiRighe(ByVal percorso As String, ByRef codifica As Encoding) As List(Of String)
        Dim righe As New List(Of String)
        codifica = Encoding.GetEncoding(1252)
        Dim nome As String = Percorsi.PercorsoReale(percorso)
        If String.IsNullOrEmpty(nome) OrElse Not File.Exists(nome) Then Return righe
        Dim bytes() As Byte
        Using fs As New FileStream(nome, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
            ReDim bytes(CInt(fs.Length) - 1)
            Dim letti As Integer = 0
            Do While letti < bytes.Length
                Dim n As Integer = fs.Read(bytes, letti, bytes.Length - letti)
                If n <= 0 Then Exit Do
                letti += n
            Loop
        End Using
        Dim salta As Integer = 0
        If bytes.Length >= 2 AndAlso bytes(0) = &HFF AndAlso bytes(1) = &HFE Then
            codifica = New UnicodeEncoding(False, True) : salta = 2
        ElseIf bytes.Length >= 2 AndAlso bytes(0) = &HFE AndAlso bytes(1) = &HFF Then
            codifica = New UnicodeEncoding(True, True) : salta = 2
        End If
        Dim testo As String = codifica.GetString(bytes, salta, bytes.Length - salta)
        righe.AddRange(testo.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(ControlChars.Lf))
        If righe.Count > 0 AndAlso righe(righe.Count - 1) = "" Then righe.RemoveAt(righe.Count - 1)
        Return righe
    End Function

    ''' <summary>
    ''' La prima sezione con quel nome: inizio è la riga dopo l'intestazione, fine la riga dopo
    ''' l'ultima della sezione.
    ''' </summary>
    Private Function TrovaSezione(ByVal righe As List(Of String), ByVal sezione As String, ByRef inizio As Integer, ByRef fine As Integer) As Boolean
        If sezione Is Nothing Then Return False
        For i As Integer = 0 To righe.Count - 1
            Dim nome As String = NomeSezione(righe(i))
            If nome IsNot Nothing AndAlso String.Equals(nome, sezione.Trim(), StringComparison.OrdinalIgnoreCase) Then
                inizio = i + 1
                fine = inizio
                Do While fine < righe.Count AndAlso NomeSezione(righe(fine)) Is Nothing
                    fine += 1
                Loop
                Return True
            End If
        Next
        Return False
    End Function

    Private Function NomeSezione(ByVal riga As String) As String
        Dim t As String = riga.Trim()
        If Not t.StartsWith("[") Then Return Nothing
        Dim chiusa As Integer = t.IndexOf("]"c)
        If chiusa < 0 Then chiusa = t.Length
        Return t.Substring(1, chiusa - 1).Trim()
    End Function

    Private Function TrovaChiave(ByVal righe As List(Of String), ByVal inizio As Integer, ByVal fine As Integer, ByVal chiave As String) As Integer
        If chiave Is Nothing Then Return -1
        For i As Integer = inizio To fine - 1
            Dim riga As String = righe(i)
            Dim uguale As Integer = riga.IndexOf("="c)
            Dim nome As String = If(uguale >= 0, riga.Substring(0, uguale), riga).Trim()
            If nome <> "" AndAlso String.Equals(nome, chiave.Trim(), StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>Il valore senza spazi ai lati e senza le virgolette che lo racchiudono.</summary>
    Private Function ValoreDi(ByVal riga As String) As String
        Dim uguale As Integer = riga.IndexOf("="c)
        If uguale < 0 Then Return ""
        Dim v As String = riga.Substring(uguale + 1).Trim()
        If v.Length >= 2 AndAlso (v(0) = """"c OrElse v(0) = "'"c) AndAlso v(v.Length - 1) = v(0) Then v = v.Substring(1, v.Length - 2)
        Return v
    End Function

End Module
