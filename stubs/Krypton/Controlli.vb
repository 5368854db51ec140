' Sostituto di ComponentFactory.Krypton.Toolkit (controlli): pulsante, casella di controllo,
' pulsante di opzione, etichetta, casella di testo, casella combinata e selettore di data.
' Ognuno deriva dal controllo WinForms più vicino e ne tiene il comportamento;
' PaletteMode, StateXxx e gli altri stili sono proprietà semplici.
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonButton
        Inherits Button

        Public Sub New()
            Values = New ValoriContenuto(Me)
        End Sub

        ''' <summary>
        ''' PaletteMode and the StateCommon styles are only stored in this stub: the button keeps
        ''' standard WinForms painting, whereas Krypton renders its controls from the palette and
        ''' these state values.
        ''' </summary>
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public ReadOnly Property StateCommon As New StileTriplo
        Public ReadOnly Property Values As ValoriContenuto
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox

        Public Sub New()
            Values = New ValoriContenuto(Me)
        End Sub

        Public Property LabelStyle As LabelStyle = LabelStyle.NormalControl
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public ReadOnly Property StateCommon As New StileContenuto
        Public ReadOnly Property Values As ValoriContenuto
    End Class

    Public Class KryptonRadioButton
        Inherits RadioButton

        Public Sub New()
            Values = New ValoriContenuto(Me)
        End Sub

        Public ReadOnly Property StateCommon As New StileContenuto
        Public ReadOnly Property Values As ValoriContenuto
    End Class

    Public Class KryptonLabel
        Inherits Label

        Public Sub New()
            Values = New ValoriContenuto(Me)
        End Sub

        Public ReadOnly Property StateCommon As New StileContenuto
        Public ReadOnly Property Values As ValoriContenuto
    End Class

    Public Class KryptonTextBox
        Inherits TextBox

        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Ribbon
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public ReadOnly Property StateCommon As New StileTriplo
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Property InputControlStyle As InputControlStyle = InputControlStyle.Ribbon
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public ReadOnly Property StateCommon As New StiliComboBox
        Public ReadOnly Property StateActive As New StiliComboBox
        Public ReadOnly Property StateDisabled As New StiliComboBox

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonDateTimePicker
        Inherits DateTimePicker

        ' Alla chiusura del calendario a discesa
        Public Event CloseUpMonthCalendarChanged As EventHandler

        Public Property CalendarCloseOnTodayClick As Boolean
        Public Property CalendarTodayDate As Date = Date.Today
        Public Property CalendarTodayText As String = ""
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property UpDownButtonStyle As ButtonStyle = ButtonStyle.ButtonSpec
        Public ReadOnly Property StateCommon As New StileTriplo
        Public ReadOnly Property StateActive As New StileTriplo

        ' Come in Windows il testo assegnato si legge con le regole della cultura corrente (Mono vuole il formato esatto).
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then MyBase.Text = value Else Me.Value = Date.Parse(value)
            End Set
        End Property

        Protected Overrides Sub OnCloseUp(e As EventArgs)
            MyBase.OnCloseUp(e)
            RaiseEvent CloseUpMonthCalendarChanged(Me, e)
        End Sub
    End Class

End Namespace
