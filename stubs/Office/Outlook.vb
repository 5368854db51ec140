' Sostituto di Microsoft.Office.Interop.Outlook (Outlook non c'è): un profilo "Outlook" con un
' archivio che ha la cartella "Posta in arrivo" = la cartella indicata dalla variabile d'ambiente
' FENNEVIA_OUTLOOK_EML, le sue sottocartelle come sottocartelle e i file .eml come messaggi (letti
' con MimeKit). Senza la variabile è come se Outlook non fosse installato.
Imports System.Collections
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Runtime.InteropServices
Imports MimeKit

Namespace Microsoft.Office.Interop.Outlook

    ''' <summary>
    ''' Stands in for the Outlook object model over files on disk. Application reads
    ''' FENNEVIA_OUTLOOK_EML once and builds a single NameSpace holding a single Store, whose root
    ''' folder has one fixed child that maps to that directory. Folder, Items and Attachments
    ''' collections are rebuilt from the directory each time they are read, with subdirectories as
    ''' subfolders and .eml files parsed by MimeKit as MailItem objects. Indexes start at 1, as in
    ''' Outlook.
    ''' </summary>
    Public Enum OlDefaultFolders
        olFolderInbox = 6
    End Enum

    Public Enum OlSaveAsType
        olTXT = 0
        olRTF = 1
        olTemplate = 2
        olMSG = 3
        olDoc = 4
        olHTML = 5
        olVCard = 6
        olVCal = 7
        olICal = 8
        olMSGUnicode = 9
    End Enum

    Public Enum OlAttachmentType
        olByValue = 1
        olByReference = 4
        olEmbeddeditem = 5
        olOLE = 6
    End Enum

    <ProgId("Outlook.Application")>
    Public Class Application
        Private ReadOnly _sessione As [NameSpace]

        Public Sub New()
            Dim cartella As String = Environment.GetEnvironmentVariable("FENNEVIA_OUTLOOK_EML")
            ' Unlike Outlook, creation depends only on this environment variable: an unset value,
            ' or a path that is not an existing directory, throws COMException.
            If String.IsNullOrEmpty(cartella) OrElse Not Directory.Exists(Percorsi.PercorsoReale(cartella)) Then
                Throw New COMException("Outlook non disponibile: FENNEVIA_OUTLOOK_EML non indica una cartella.")
            End If
            _sessione = New [NameSpace](Percorsi.PercorsoReale(cartella))
        End Sub

        ''' <summary>
        ''' Type is ignored and every call returns the same session, whereas Outlook supports only
        ''' "MAPI".
        ''' </summary>
        Public Function GetNamespace(ByVal Type As String) As [NameSpace]
            Return _sessione
        End Function

        Public ReadOnly Property Session As [NameSpace]
            Get
                Return _sessione
            End Get
        End Property
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class [NameSpace]
        Private ReadOnly _archivio As Store

        Friend Sub New(ByVal cartella As String)
            _archivio = New Store(cartella)
        End Sub

        Public ReadOnly Property CurrentProfileName As String
            Get
                Return "Outlook"
            End Get
        End Property

        Public ReadOnly Property Session As [NameSpace]
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Logon ignores its arguments and opens no profile, and Logoff likewise does nothing.
        ''' </summary>
        Public Sub Logon(Optional ByVal Profile As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal ShowDialog As Object = Nothing, Optional ByVal NewSession As Object = Nothing)
        End Sub

        Public Sub Logoff()
        End Sub

        Public ReadOnly Property Accounts As New Accounts()

        Public ReadOnly Property Stores As Stores
            Get
                Return New Stores(_archivio)
            End Get
        End Property

        ''' <summary>Le cartelle principali degli archivi (una per archivio).</summary>
        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders(New List(Of MAPIFolder) From {_archivio.GetRootFolder()})
            End Get
        End Property

        ''' <summary>
        ''' FolderType is ignored. Every folder type gives the fixed first child of the root, unlike
        ''' Outlook, which returns the folder of the requested type.
        ''' </summary>
        Public Function GetDefaultFolder(ByVal FolderType As OlDefaultFolders) As MAPIFolder
            Return _archivio.GetRootFolder().Folders(1)
        End Function
    End Class

    Public Class Account
        Public ReadOnly Property DisplayName As String = "Outlook"
    End Class

    ''' <summary>
    ''' There is always exactly one account, named "Outlook".
    ''' </summary>
    Public Class Accounts
        Implements IEnumerable

        Public ReadOnly Property Count As Integer = 1

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return New Account() {New Account()}.GetEnumerator()
        End Function
    End Class

    Public Class Store
        Private ReadOnly _radice As Folder

        Friend Sub New(ByVal cartella As String)
            DisplayName = Path.GetFileName(cartella.TrimEnd("/"c))
            _radice = New Folder(DisplayName, Nothing)
            _radice.Aggiungi(New Folder("Posta in arrivo", cartella))
        End Sub

        Public ReadOnly Property DisplayName As String

        Public Function GetRootFolder() As MAPIFolder
            Return _radice
        End Function
    End Class

    Public Class Stores
        Implements IEnumerable

        Private ReadOnly _archivi As New List(Of Store)

        Friend Sub New(ByVal archivio As Store)
            _archivi.Add(archivio)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _archivi.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Store
            Get
                Return _archivi(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _archivi.GetEnumerator()
        End Function
    End Class

    Public Class MAPIFolder
        Private ReadOnly _cartella As String
        Private ReadOnly _aggiunte As New List(Of MAPIFolder)

        Friend Sub New(ByVal nome As String, ByVal cartella As String)
            Name = nome
            _cartella = cartella
        End Sub

        Public ReadOnly Property Name As String

        Friend Sub Aggiungi(ByVal figlia As MAPIFolder)
            _aggiunte.Add(figlia)
        End Sub

        ''' <summary>Le sottocartelle: quelle su disco, in ordine di nome.</summary>
        Public ReadOnly Property Folders As Folders
            Get
                Dim lista As New List(Of MAPIFolder)(_aggiunte)
                If _cartella IsNot Nothing Then
                    For Each d As String In Directory.GetDirectories(_cartella).OrderBy(Function(x) x, StringComparer.OrdinalIgnoreCase)
                        lista.Add(New Folder(Path.GetFileName(d), d))
                    Next
                End If
                Return New Folders(lista)
            End Get
        End Property

        ''' <summary>I messaggi .eml della cartella, dal meno recente.</summary>
        Public ReadOnly Property Items As Items
            Get
                Dim lista As New List(Of MailItem)
                If _cartella IsNot Nothing Then
                    For Each f As String In Directory.GetFiles(_cartella).Where(Function(x) x.EndsWith(".eml", StringComparison.OrdinalIgnoreCase))
                        lista.Add(New MailItem(f))
                    Next
                End If
                Return New ElencoElementi(lista.OrderBy(Function(m) m.ReceivedTime).Cast(Of Object)().ToList())
            End Get
        End Property
    End Class

    Public Class Folder
        Inherits MAPIFolder

        Friend Sub New(ByVal nome As String, ByVal cartella As String)
            MyBase.New(nome, cartella)
        End Sub
    End Class

    Public Class Folders
        Implements IEnumerable

        Private ReadOnly _cartelle As List(Of MAPIFolder)
        Private _posizione As Integer

        Friend Sub New(ByVal cartelle As List(Of MAPIFolder))
            _cartelle = cartelle
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _cartelle.Count
            End Get
        End Property

        ''' <summary>Per posizione (da 1) o per nome.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As MAPIFolder
            Get
                If TypeOf Index Is String Then
                    Dim trovata = _cartelle.FirstOrDefault(Function(c) String.Equals(c.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If trovata Is Nothing Then Throw New COMException("Impossibile trovare la cartella " & CStr(Index) & ".")
                    Return trovata
                End If
                If CInt(Index) < 1 OrElse CInt(Index) > _cartelle.Count Then Throw New COMException("Indice non valido.")
                Return _cartelle(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetFirst() As MAPIFolder
            _posizione = 0
            Return GetNext()
        End Function

        Public Function GetNext() As MAPIFolder
            _posizione += 1
            Return If(_posizione <= _cartelle.Count, _cartelle(_posizione - 1), Nothing)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _cartelle.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' Come nell'interop è un'interfaccia: una cartella convertita in Items compila e, come con
    ''' Outlook, fallisce solo all'esecuzione.
    ''' </summary>
    Public Interface Items
        Inherits IEnumerable
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(ByVal Index As Object) As Object
    End Interface

    Friend Class ElencoElementi
        Implements Items

        Private ReadOnly _elementi As List(Of Object)

        Friend Sub New(ByVal elementi As List(Of Object))
            _elementi = elementi
        End Sub

        Public ReadOnly Property Count As Integer Implements Items.Count
            Get
                Return _elementi.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Object Implements Items.Item
            Get
                Return _elementi(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _elementi.GetEnumerator()
        End Function
    End Class

    ''' <summary>Un messaggio letto da un file .eml.</summary>
    Public Class MailItem
        Private ReadOnly _file As String
        Private ReadOnly _messaggio As MimeMessage

        Friend Sub New(ByVal file As String)
            _file = file
            _messaggio = MimeMessage.Load(file)
        End Sub

        ''' <summary>
        ''' MessageClass is fixed, so every item looks like an ordinary mail message.
        ''' </summary>
        Public ReadOnly Property MessageClass As String = "IPM.Note"

        Public ReadOnly Property Subject As String
            Get
                Return If(_messaggio.Subject, "")
            End Get
        End Property

        Public ReadOnly Property SenderName As String
            Get
                Dim m = _messaggio.From.Mailboxes.FirstOrDefault()
                Return If(m Is Nothing, "", If(String.IsNullOrEmpty(m.Name), m.Address, m.Name))
            End Get
        End Property

        Public ReadOnly Property SenderEmailAddress As String
            Get
                Dim m = _messaggio.From.Mailboxes.FirstOrDefault()
                Return If(m Is Nothing, "", m.Address)
            End Get
        End Property

        ''' <summary>I destinatari come li mostra Outlook: nomi (o indirizzi) separati da "; ".</summary>
        Public ReadOnly Property [To] As String
            Get
                Return String.Join("; ", _messaggio.To.Mailboxes.Select(Function(m) If(String.IsNullOrEmpty(m.Name), m.Address, m.Name)))
            End Get
        End Property

        Public ReadOnly Property ReceivedTime As Date
            Get
                Return _messaggio.Date.LocalDateTime
            End Get
        End Property

        ''' <summary>
        ''' CreationTime repeats the Date header, like ReceivedTime, rather than giving a separate
        ''' creation time.
        ''' </summary>
        Public ReadOnly Property CreationTime As Date
            Get
                Return _messaggio.Date.LocalDateTime
            End Get
        End Property

        ''' <summary>Il corpo HTML o, se il messaggio è solo testo, il testo in una pagina HTML.</summary>
        Public ReadOnly Property HTMLBody As String
            Get
                If _messaggio.HtmlBody IsNot Nothing Then Return _messaggio.HtmlBody
                Return "<html><body><pre>" & System.Net.WebUtility.HtmlEncode(If(_messaggio.TextBody, "")) & "</pre></body></html>"
            End Get
        End Property

        Public ReadOnly Property Size As Integer
            Get
                Return CInt(New FileInfo(_file).Length)
            End Get
        End Property

        Public ReadOnly Property Attachments As Attachments
            Get
                Return New Attachments(_messaggio.Attachments.Select(Function(a) New Attachment(a)).ToList())
            End Get
        End Property

        ''' <summary>Salva il messaggio: il file sorgente così com'è (formato MIME, anche per olMSG).</summary>
        Public Sub SaveAs(ByVal Path As String, Optional ByVal Type As Object = Nothing)
            File.Copy(_file, Percorsi.PercorsoReale(Path), True)
        End Sub
    End Class

    Public Class Attachments
        Implements IEnumerable

        Private ReadOnly _allegati As List(Of Attachment)

        Friend Sub New(ByVal allegati As List(Of Attachment))
            _allegati = allegati
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _allegati.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Attachment
            Get
                Return _allegati(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _allegati.GetEnumerator()
        End Function
    End Class

    Public Class Attachment
        Private ReadOnly _parte As MimeEntity

        Friend Sub New(ByVal parte As MimeEntity)
            _parte = parte
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Dim nome As String = Nothing
                If TypeOf _parte Is MimePart Then nome = DirectCast(_parte, MimePart).FileName
                If String.IsNullOrEmpty(nome) AndAlso TypeOf _parte Is MessagePart Then nome = If(DirectCast(_parte, MessagePart).Message?.Subject, "messaggio") & ".eml"
                Return If(String.IsNullOrEmpty(nome), "allegato", nome)
            End Get
        End Property

        Public ReadOnly Property DisplayName As String
            Get
                Return FileName
            End Get
        End Property

        Public ReadOnly Property Type As OlAttachmentType
            Get
                ' Only two kinds are reported: embedded messages as olEmbeddeditem, and every
                ' other part as olByValue.
                Return If(TypeOf _parte Is MessagePart, OlAttachmentType.olEmbeddeditem, OlAttachmentType.olByValue)
            End Get
        End Property

        Public Sub SaveAsFile(ByVal Path As String)
            Using uscita As New FileStream(Percorsi.PercorsoReale(Path), FileMode.Create)
                If TypeOf _parte Is MimePart Then
                    DirectCast(_parte, MimePart).Content.DecodeTo(uscita)
                Else
                    ' An embedded message is written as MIME text, whereas Outlook saves such an
                    ' attachment as a .msg file.
                    DirectCast(_parte, MessagePart).Message.WriteTo(uscita)
                End If
            End Using
        End Sub
    End Class

End Namespace
