Imports System.Net
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports DevComponents.DotNetBar
Imports System.Threading
Imports System.Data.Odbc
Imports ADODB
Imports System.Management
Imports System.Web.Security
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports zxing.Datamatrix
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class loading
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base form release its handle even if disposing a component throws.
        Try
            ' components stays Nothing when the designer adds no container components, hence the
            ' check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents testo_sopra As System.Windows.Forms.Label
    Friend WithEvents prima_installazione As System.Windows.Forms.Timer
    Friend WithEvents GunaDragControl1 As Guna.UI.WinForms.GunaDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents bt_chiudi As Label
    Friend WithEvents mImageList_icone_categorie As ImageList
    Friend WithEvents appoggio As TextBox
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager

    ''' <summary>
    ''' Fields declared without As are Object under late binding. Values stored in them keep their
    ''' runtime type, such as the String "0" in avviologin or the Integer 0 in dimensionfile.
    ''' </summary>
    Public cod_macchina
    Dim codicelicenza
    ''' <summary>
    ''' Until it is assigned, this holds Date.MinValue, so any comparison against the current date
    ''' treats it as already past.
    ''' </summary>
    Dim datascadenza As Date
    Dim nuovoidgenerato = ""
    Dim m_AlertOnLoad As Balloon
    Public linkdownload
    Public controlloagglink
    ''' <summary>
    ''' Field initializers run in declaration order before the constructor body. stringa must stay
    ''' above offset, and offset above username_estratto, or they read Nothing and 0.
    ''' </summary>
    Dim stringa As String = Environment.UserName
    ''' <summary>
    ''' Environment.UserName normally has no domain part, so LastIndexOf returns -1 and offset + 1
    ''' is 0, which keeps the whole name. For "DOM\mario" it gives 3, and the substring is "mario".
    ''' </summary>
    Dim offset As Integer = stringa.LastIndexOf("\")
    Public username_estratto As String = stringa.Substring(offset + 1)
    ''' <summary>
    ''' A WebClient runs one request at a time. Starting a second one while the first is still
    ''' running throws NotSupportedException.
    ''' </summary>
    Private N As New WebClient
    ''' <summary>
    ''' WithEvents is what lets Handles clauses bind to this client's download events. Declaring it
    ''' without WithEvents breaks those handlers at compile time.
    ''' </summary>
    Public WithEvents Scarica As New WebClient
    Public id_installazione
    Public avviologin = "0" 'questa variabile serve per sapere se è partita la pagina del login di fennevia
    Public cryptkey = "CRYPT_KEY_PLACEHOLDER"
    ''' <summary>
    ''' This stays Nothing until it is assigned, so anything that opens a connection before then
    ''' gets no connection string.
    ''' </summary>
    Public stringa_connect_db As String
    Dim licenzaforzata As String
    Dim codicelicenzaperiodica As String
    Dim bloccarelicenza As String
    Public coloreuno
    Public coloredue
    Public coloretre
    Public NotAllowed1 As String = "~%^{[}]:,;><?.#*&$%£'" 'questo carattere non dovrebbe essere usato nei nomi cartelle  'vedi su carpette_t al caricatore 
    ''' <summary>
    ''' All three characters here also appear in NotAllowed1, so a name that passes NotAllowed1 also
    ''' passes this list.
    ''' </summary>
    Public NotAllowed As String = "~^£" 'questo carattere non dovrebbe essere usato nei nomi cartelle   
    Public nomedelfiledaimportare As String = ""
    Public argomentostring As String = ""
    Public idargomentostringpromemoria As Integer = 0
    Dim tot_doc As Integer = 0
    Dim tot_memo As Integer = 0
    Dim prom_attivi As Integer = 0
    Dim tot_prom As Integer = 0
    Dim total_doc As Integer = 0
    Dim total_sottocarpette As Integer = 0
    Dim total_fascicoli As Integer = 0
    Dim total_email_entrata As Integer = 0
    Dim total_total_email_uscita As Integer = 0
    Dim total_sottofascicoli As Integer = 0
    Public dimensionfile = 0
    Public tot_password As Integer = 0
    Public tot_rubrica As Integer = 0
    Public tot_allegati As Integer = 0
    Public codiceidentificativo As String = ""
    Public tot_import_email As Integer = 0
    Public tot_gruppi_contenitori As Integer = 0
    Public tot_qrcode As Integer = 0

    'lista delle tipologie di licenze!
    Public listaestensioni As Dictionary(Of String, Integer) = New Dictionary(Of String, Integer)
    ''' <summary>
    ''' Dictionary.Add throws ArgumentException on a duplicate key. Loading the same licence type or
    ''' extension twice needs ContainsKey or the indexer instead.
    ''' </summary>
    Public listalicenze As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
    Public versioneprecedenteprimadellaggiornamento As String = "" 'questa variabile serve nella stampa del report perchè a me serve tenere in memoria la versione prima di cominiciare l'aggiornamento
    Public visulizzatitolodeidocumenti As String = "" 'questa variabile serve per leggere come devono essere visualizzati i titoli dei documenti che vengono proposti nella lista dopo una nuova ricerca! 
    Public giornipromemoriacompattazione As String = "" 'questa variabile serve per tenere in memoria il numero di giorni che devono intercorrere per il promemoria relativo alla ompattazione del db
    Public sqlnomeistanza As String = "" 'questa variabile serve a capire SE il pathe è sql installato come versione completa o express
    Public sqluserid As String = "" 'questa variabile serve a capire se il sistema usa l'autenticazione windows
    Public sqlpsw As String = "" 'questa variabile serve a tenere in memoria la password di sql
    Public sqlnomedb As String = ""
    Public database_sql As String = "" 'questa variabile dice se il database in uso è sql oppure è odbc
    Public partner_codice As String = ""
    Public partner_intestazione As String = "" 'queste variabili servono per il caricamento dell'etichetta del cliente finale in funzione del partner di riferimento
    Public partner_emailpartner As String = ""
    Public partner_emailassistenza As String = ""
    Public partner_numtel As String = ""
    Public partner_numcel As String = ""
    Public partner_piva As String = ""
    Public partner_cap As String = ""
    Public partner_data As String = ""
    Public partner_via As String = ""
    Public partner_citta As String = ""
    Public partner_prov As String = ""
    Public partner_pivacliente As String = ""
    ''' <summary>
    ''' CStr(False) yields the text "False", so this flag must be compared as a string, not as a
    ''' Boolean.
    ''' </summary>
    Public attivapartner As String = CStr(False)
    Public partner_sitoweb As String = ""
    Public emailperricevereassistenza As String = "supporto@helpdesk.example"

    Public m_SortingColumn As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The W alias with Declare Unicode passes strings as UTF-16. lpReturnedString must already
    ''' hold at least nSize characters. The return value is the number of characters copied, without
    ''' the terminating null.
    ''' </summary>
    Private trascinamento As Boolean
    Private X As Integer
    Private Y As Integer

    ''' <summary>
    ''' The controls declared above exist only after InitializeComponent returns. Field
    ''' initializers, including the WebClient instances, have already run by then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
