' Sostituto di shell32.dll SHGetFileInfo (solo l'icona del file): l'icona associata al file se
' esiste, altrimenti un'icona generica, nella misura piccola (16) o grande (32).
Imports System.Collections.Generic
Imports System.Drawing
Imports System.IO

Public Module shell32

    Private ReadOnly _icone As New List(Of Icon)

    ''' <summary>
    ''' Come SHGetFileInfo con SHGFI_ICON: mette l'handle dell'icona nel campo hIcon della
    ''' struttura del chiamante. uFlags con SHGFI_SMALLICON (1) chiede l'icona piccola.
    ''' </summary>
    Public Function SHGetFileInfo(Of T As Structure)(ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As T, ByVal cbFileInfo As UInteger, ByVal uFlags As Integer) As Integer
        Dim lato As Integer = If((uFlags And 1) <> 0, 16, 32)
        Dim origine As Icon = Nothing
        Try
            Dim percorso As String = Percorsi.PercorsoReale(pszPath)
            If File.Exists(percorso) Then origine = Icon.ExtractAssociatedIcon(percorso)
        Catch ex As Exception
        End Try
        If origine Is Nothing Then origine = SystemIcons.WinLogo
        Dim icona As Icon
        Using bmp As New Bitmap(origine.ToBitmap(), lato, lato)
            icona = Icon.FromHandle(bmp.GetHicon())
        End Using
        ' L'icona resta viva finché il programma usa il suo handle.
        SyncLock _icone
            _icone.Add(icona)
        End SyncLock
        Dim struttura As ValueType = psfi
        struttura.GetType().GetField("hIcon").SetValue(struttura, icona.Handle)
        psfi = DirectCast(struttura, T)
        Return 1
    End Function

End Module
