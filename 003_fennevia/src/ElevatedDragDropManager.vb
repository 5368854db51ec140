''' <summary>
''' Trascinamento dei file dall'esterno su una finestra del programma. Su Linux basta il Drag And
''' Drop di WinForms sul controllo registrato: al rilascio scatta l'evento ElevatedDragDrop con
''' l'elenco dei file.
''' </summary>
Namespace Utilities

    Public Class ElevatedDragDropArgs
        Inherits EventArgs

        ''' <summary>Percorsi completi dei file rilasciati, nell'ordine ricevuto.</summary>
        Public ReadOnly Property Files As New List(Of String)
    End Class

    Public Class ElevatedDragDropManager

        Private Shared ReadOnly istanza As New ElevatedDragDropManager()

        Public Shared ReadOnly Property Instance As ElevatedDragDropManager
            Get
                Return istanza
            End Get
        End Property

        Public Event ElevatedDragDrop(sender As Object, e As ElevatedDragDropArgs)

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Abilita il rilascio dei file sulla finestra indicata. Richiamarla più volte sulla stessa
        ''' finestra non duplica gli eventi.
        ''' </summary>
        Public Sub EnableDragDrop(ByVal hWnd As IntPtr)
            Dim controllo As Control = Control.FromHandle(hWnd)
            If controllo Is Nothing Then Exit Sub
            controllo.AllowDrop = True
            RemoveHandler controllo.DragEnter, AddressOf controllo_DragEnter
            RemoveHandler controllo.DragDrop, AddressOf controllo_DragDrop
            AddHandler controllo.DragEnter, AddressOf controllo_DragEnter
            AddHandler controllo.DragDrop, AddressOf controllo_DragDrop
        End Sub

        Private Sub controllo_DragEnter(sender As Object, e As DragEventArgs)
            If e.Data IsNot Nothing AndAlso e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End Sub

        Private Sub controllo_DragDrop(sender As Object, e As DragEventArgs)
            If e.Data Is Nothing OrElse Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Exit Sub
            Dim elenco As String() = TryCast(e.Data.GetData(DataFormats.FileDrop), String())
            If elenco Is Nothing OrElse elenco.Length = 0 Then Exit Sub
            Dim argomenti As New ElevatedDragDropArgs()
            argomenti.Files.AddRange(elenco)
            RaiseEvent ElevatedDragDrop(sender, argomenti)
        End Sub
    End Class

End Namespace
