' Sostituto di ComponentFactory.Krypton.Toolkit (contenitori): pannello, riquadro di gruppo,
' gruppo con intestazioni, form e i componenti del menu contestuale.
' I contenitori tengono i loro controlli in Controls o nel pannello interno Panel.
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property PanelBackStyle As PaletteBackStyle = PaletteBackStyle.PanelClient
        Public ReadOnly Property StateCommon As New StileSfondo
        Public ReadOnly Property StateNormal As New StileSfondo
        Public ReadOnly Property StateDisabled As New StileSfondo

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Riquadro con titolo (Values.Heading) e pannello interno per i controlli
    Public Class KryptonGroupBox
        Inherits GroupBox
        Implements ISupportInitialize

        Public Sub New()
            Panel = New KryptonPanel With {.Dock = DockStyle.Fill}
            Controls.Add(Panel)
            Values = New ValoriContenuto(Me)
        End Sub

        Public ReadOnly Property Panel As KryptonPanel
        Public ReadOnly Property Values As ValoriContenuto
        Public Property GroupBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' Gruppo con intestazione in alto (ValuesPrimary), intestazione in basso (ValuesSecondary)
    ' e pannello interno per i controlli
    Public Class KryptonHeaderGroup
        Inherits Panel
        Implements ISupportInitialize

        Private ReadOnly _intestazione As New Label With {.Dock = DockStyle.Top, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft, .ImageAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly _piede As New Label With {.Dock = DockStyle.Bottom, .Height = 20, .TextAlign = ContentAlignment.MiddleLeft}

        Public Sub New()
            ' il pannello va aggiunto per primo: riempie lo spazio lasciato dalle intestazioni
            Panel = New KryptonPanel With {.Dock = DockStyle.Fill}
            Controls.Add(Panel)
            Controls.Add(_intestazione)
            Controls.Add(_piede)
            ValuesPrimary = New ValoriContenuto(_intestazione)
            ValuesSecondary = New ValoriContenuto(_piede)
        End Sub

        Public ReadOnly Property Panel As KryptonPanel
        Public ReadOnly Property ValuesPrimary As ValoriContenuto
        Public ReadOnly Property ValuesSecondary As ValoriContenuto
        Public Property PaletteMode As PaletteMode = PaletteMode.Global
        Public Property GroupBackStyle As PaletteBackStyle = PaletteBackStyle.ControlClient
        Public Property GroupBorderStyle As PaletteBorderStyle = PaletteBorderStyle.HeaderPrimary
        Public Property HeaderStylePrimary As HeaderStyle = HeaderStyle.Secondary
        Public Property HeaderStyleSecondary As HeaderStyle = HeaderStyle.Secondary
        Public ReadOnly Property StateCommon As New StileTriplo

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonForm
        Inherits Form

        Public Property GroupBorderStyle As PaletteBorderStyle = PaletteBorderStyle.HeaderPrimary
    End Class

    ' Voci e colonne di colori del menu contestuale (dichiarate dai form, senza membri usati)
    Public Class KryptonContextMenuItems
        Inherits Component
    End Class

    Public Class KryptonContextMenuColorColumns
        Inherits Component
    End Class

End Namespace
