' Holds the state shared by every part of the partial visualizza class, and a constructor that
' builds its designer controls.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System

Partial Public Class visualizza
    ''' <summary>
    ''' Fields declared without As, like this and the other untyped flags, are Object fields holding
    ''' a boxed 0.
    ''' </summary>
    Public controlloerrore = 0
    Public url As String = ""
    Public flag_aggiungifascicolo_idassociato = 0
    Public flag_aggiungisottofascicolo_idassociato = 0
    Public flag_aggiungicarpetta_idassociato = 0
    Public appoggio_categoria As String = ""
    Public controlloeliminato As String = ""
    Public flagridimensionamento = 0
    'questo flag deve essere zero
    Public errorerilevatosuldocumento As Integer = 0
    Private flagbarraaggiuntivapicture As Integer = 0
    Private zoompicture As Integer = 0

    'variabile tesxt placeholder
    Private placeholderText As String = "Inserisci del testo qui..."
    Public titoloallegato As String = ""

    ''' <summary>
    ''' InitializeComponent runs first, so the controls exist before other code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
