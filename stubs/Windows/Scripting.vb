' Sostituto dell'oggetto COM Scripting.FileSystemObject (scrrun.dll): solo GetFolder(...).Size,
' la dimensione in byte di tutti i file della cartella e delle sue sottocartelle.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Scripting

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function GetFolder(ByVal FolderPath As String) As Folder
            Dim percorso As String = Percorsi.PercorsoReale(FolderPath)
            If Not Directory.Exists(percorso) Then Throw New DirectoryNotFoundException("Path not found")
            Return New Folder(percorso)
        End Function
    End Class

    Public Class Folder
        Private ReadOnly _percorso As String

        Friend Sub New(ByVal percorso As String)
            _percorso = percorso
        End Sub

        Public ReadOnly Property Size As Long
            Get
                Dim totale As Long = 0
                For Each f As String In Directory.GetFiles(_percorso, "*", SearchOption.AllDirectories)
                    totale += New FileInfo(f).Length
                Next
                Return totale
            End Get
        End Property
    End Class

End Namespace
