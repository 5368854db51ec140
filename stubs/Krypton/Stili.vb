' Sostituto di ComponentFactory.Krypton.Toolkit (stili e valori): le enumerazioni di stile
' e gli oggetti annidati (StateCommon.Back.Color1, Values.Text, ...) usati dai programmi.
' Gli stili sono proprietà semplici: conservano ciò che si imposta e non cambiano altro.
' Values.Text / Heading / Image invece sono il contenuto e vanno sul controllo che lo mostra.

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum PaletteMode
        [Global]
        ProfessionalSystem
        ProfessionalOffice2003
        Office2007Silver
        Office2007Black
        Office2010Blue
        Office2010Silver
    End Enum

    Public Enum PaletteBackStyle
        ControlClient
        GridBackgrid
        PanelAlternate
        PanelClient
        PanelSeparator
    End Enum

    Public Enum PaletteBorderStyle
        HeaderPrimary
    End Enum

    <Flags>
    Public Enum PaletteDrawBorders
        None = 0
        Top = 1
        Bottom = 2
        Left = 4
        Right = 8
    End Enum

    Public Enum LabelStyle
        NormalControl
        AlternateControl
    End Enum

    Public Enum HeaderStyle
        Secondary
        Form
    End Enum

    Public Enum InputControlStyle
        Ribbon
    End Enum

    Public Enum ButtonStyle
        ButtonSpec
        Gallery
    End Enum

    ' Testo: colori e carattere (StateCommon.ShortText)
    Public Class StileTesto
        Public Property Color1 As Color
        Public Property Color2 As Color
        Public Property Font As Font
    End Class

    ' Sfondo: due colori (StateCommon.Back, StateCommon.Color1 del pannello)
    Public Class StileSfondo
        Public Property Color1 As Color
        Public Property Color2 As Color
    End Class

    ' Bordo: colori e lati disegnati
    Public Class StileBordo
        Public Property Color1 As Color
        Public Property Color2 As Color
        Public Property DrawBorders As PaletteDrawBorders = PaletteDrawBorders.Top Or PaletteDrawBorders.Bottom Or PaletteDrawBorders.Left Or PaletteDrawBorders.Right
    End Class

    ' Contenuto: colore e carattere, più il testo breve
    Public Class StileContenuto
        Public Property Color1 As Color
        Public Property Font As Font
        Public ReadOnly Property ShortText As New StileTesto
    End Class

    ' Sfondo, bordo e contenuto insieme
    Public Class StileTriplo
        Public ReadOnly Property Back As New StileSfondo
        Public ReadOnly Property Border As New StileBordo
        Public ReadOnly Property Content As New StileContenuto
    End Class

    ' Stati della casella combinata: la casella, la tendina e le voci
    Public Class StiliComboBox
        Public ReadOnly Property ComboBox As New StileTriplo
        Public ReadOnly Property DropBack As New StileSfondo
        Public ReadOnly Property Item As New StileTriplo
    End Class

    ' Valori mostrati (Values, ValuesPrimary...): testo e immagine vanno sul controllo che li mostra
    Public Class ValoriContenuto
        Private ReadOnly _controllo As Control
        Private _immagine As Image

        Public Sub New(controllo As Control)
            _controllo = controllo
        End Sub

        Public Property Text As String
            Get
                Return _controllo.Text
            End Get
            Set(value As String)
                _controllo.Text = value
            End Set
        End Property

        ' Titolo del gruppo: è il testo del controllo che lo mostra
        Public Property Heading As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Property Image As Image
            Get
                If TypeOf _controllo Is ButtonBase Then Return DirectCast(_controllo, ButtonBase).Image
                If TypeOf _controllo Is Label Then Return DirectCast(_controllo, Label).Image
                Return _immagine
            End Get
            Set(value As Image)
                _immagine = value
                If TypeOf _controllo Is ButtonBase Then DirectCast(_controllo, ButtonBase).Image = value
                If TypeOf _controllo Is Label Then DirectCast(_controllo, Label).Image = value
            End Set
        End Property

        Public Property ImageTransparentColor As Color
    End Class

End Namespace
