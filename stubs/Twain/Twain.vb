' Sostituto di Saraff.Twain (TWAIN di Windows): il gestore delle sorgenti elenca lo scanner dei
' sostituti (Scanner.vb).
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Saraff.Twain

    Public Enum TwCountry As UShort
        ITALY = 39
    End Enum

    Public Enum TwLanguage As UShort
        ITALIAN = 24
    End Enum

    Public Class Twain32
        Inherits Component

        Private _aperto As Boolean

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property AppProductName As String
        Public Property Country As TwCountry
        Public Property Language As TwLanguage
        Public Property IsTwain2Enable As Boolean
        Public Property Parent As IWin32Window
        Public Property ShowUI As Boolean

        ''' <summary>
        ''' Only sets a flag in this stub; Saraff.Twain loads the TWAIN data source manager at this
        ''' point.
        ''' </summary>
        Public Sub OpenDSM()
            _aperto = True
        End Sub

        Public ReadOnly Property SourcesCount As Integer
            Get
                Return If(_aperto, 1, 0)
            End Get
        End Property

        Public Property SourceIndex As Integer

        Public Function GetSourceProductName(ByVal index As Integer) As String
            If Not _aperto OrElse index <> 0 Then Throw New ArgumentOutOfRangeException(NameOf(index))
            Return Scanner.Nome
        End Function
    End Class

End Namespace
