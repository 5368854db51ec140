Imports ADODB
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports Saraff.Twain
Imports iTextSharp.text.pdf

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Required by the Windows Form Designer

    Public page = "insert"
    Private flag = 0

    Private percentuale = 60
    Public controlloerrore = 0
    Dim conta As Integer = 0
    Public nomeallegato1 As String = ""
    Public nomeallegato2 As String = ""
    Public nomeallegato3 As String = ""
    Public appoggio_categoria As String = ""
    Public falg_versione_trial As Integer = 0
    Public attivaconversioneinpdfperalcunifile As String = "no"
    Public legameconmail = ""
    Public ultimo_id_documento As Integer = 0
    Dim report = "no"
    Public titoloallegato As String = ""
    Public flagdiresetcategoriapermultifile As String = "si"
    Public flag_nondisabilitareQRCODE As String = ""
    Public avvia_drag_aperturaform As Integer = 0
    Public listafilesalvati As New Dictionary(Of Integer, String)()
    Public listafilesalvatiicona As New Dictionary(Of Integer, String)()
    Dim contatoreflagdrag As String = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Mono: a dialog disposed while its modal loop runs leaves the loop waiting forever, so it is
        ' only hidden then; the next Dispose of the default instance releases it.
        If disposing AndAlso Me.Modal Then
            Me.Hide()
            Exit Sub
        End If
        Try
            ' Components are released only on an explicit Dispose; when called from the finalizer,
            ' disposing is False and they may already be finalized. The field stays Nothing when
            ' the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed even when disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
