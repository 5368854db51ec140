' Holds the main ribbon form's shared state: flags, counters, numeric limits, install identifiers,
' image lists, a group dictionary and a processor-time counter, all set when the form instance is
' built. The constructor then builds the designer controls, and Dispose releases the designer
' component container before base cleanup.
Imports System.Data.OleDb

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' Fields with no As clause, like this one, are typed Object, so later assignments are not
    ''' checked against the initial type.
    ''' </summary>
    Public cod_db = 0
    Public memorizzacategoria As String = ""
    Public flag = 0
    Public appoggiocategoria As String = ""
    Public verificaattivazione = "no"
    Public controllocarpettabloccata = 0
    Public nomeallegatomail As String = ""
    Public serialid As String = ""
    Public testoattivazione As String = ""
    Private PercentualeCpu As New System.Diagnostics.PerformanceCounter("Processor", "% Processor Time", "_Total")
    Public id_installazione As String = ""
    Public id_installazione_vecchio As String = ""
    Public id_installazione_penultimo As String = ""
    Private nometabellaeventi = "Eventi da ricordare"
    Public flag_aggiungicarpetta_idassociato = 0
    Public flag_aggiungifascicolo_idassociato = 0
    Public flag_aggiungisottofascicolo_idassociato = 0
    Public maxinserimentigratis As Integer = 100
    Public maxinserimenticarpettegratis As Integer = 8
    Public maxinserifascicoligratis As Integer = 5
    Public maxinserisottofascicoligratis As Integer = 4
    Public maxinserimentisottocarpettegratis As Integer = 6
    Public maxinserimentiemail As Integer = 40
    Public controlloerrore = 0
    ''' <summary>
    ''' Evaluated once at construction, so the year stays fixed for the form's lifetime.
    ''' </summary>
    Public annoarchivioemail = Year(Now())
    Public urldonazione = ""
    Public controllopassword = ""
    Public controllochiusura = ""
    Public appoggio_idcarpetta = 0
    Private LargeImageList As New ImageList
    Private SmallImageList As New ImageList
    Public listagruppi As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Assigning False to a String stores the text "False".
    ''' </summary>
    Public flagdocumentoeliminato As String = False
    Public appoggionomegruppo As String = ""
    ''' <summary>
    ''' Resolved once against the application's startup folder.
    ''' </summary>
    Public filechiusura As String = IO.Path.Combine(Application.StartupPath, "chiusura_programma.exe")
    Public partner As String = "no"

    Public Sub New()
        InitializeComponent()
    End Sub

    ' Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
