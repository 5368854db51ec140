' Partial Windows Forms class that declares the form's designer controls and public dictionaries
' and counters, builds the controls in its constructor, and frees its component container when
' disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class stampalista
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ck_vis_allegati As CheckBox
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ck_rilievo As CheckBox

    ''' <summary>
    ''' Four public integer-to-string dictionaries are created with the form, so they are never
    ''' Nothing right after construction.
    ''' </summary>
    Public listacarpette As New Dictionary(Of Integer, String)
    Public listasottocarpette As New Dictionary(Of Integer, String)
    Public listafascicolo As New Dictionary(Of Integer, String)
    Public listasottofascicolo As New Dictionary(Of Integer, String)
    Public categoriadovecarcare As String = ""
    ''' <summary>
    ''' A String initialised from the number 0, so it starts as the text "0".
    ''' </summary>
    Public categoriamancante As String = 0
    Public stopciclo As Integer = 0
    Dim controlloerrore As Integer = 0
    Dim nomefilestampa As String = ""

    ''' <summary>
    ''' InitializeComponent must run here, because the WithEvents controls above stay Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when no disposable designer components exist, and it is
            ' disposed only on an explicit Dispose call, not from finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally block makes the base form dispose even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
