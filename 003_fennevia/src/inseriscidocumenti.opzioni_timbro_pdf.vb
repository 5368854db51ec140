' Handles the options side of the document-insertion form: it saves checkbox and combo settings,
' shows context menus on the attachment list and the document button, updates a clock and stamps a
' text field onto the first page of a PDF. Each setting handler calls loading.scrivi_ini with
' impostazioni.ini in the startup folder and section "Inserisci_Documenti", so every key is
' written as soon as its control changes. ck_data_dafile and ck_ultimamodifica are kept mutually
' exclusive from both sides. The elevated drag-and-drop handler is detached on both Closing and
' Closed, and WndProc swallows the system Close command so the user cannot close the window from
' its frame.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports System.Data.OleDb

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


    ''' <summary>
    ''' Sequential layout with CharSet.Auto means the two ByValTStr fields are marshalled as fixed
    ''' 16-character buffers in the platform's string encoding.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)>
    Private Structure SHFILEINFO
        ''' <summary>
        ''' The Boolean argument is never read; a VB structure cannot declare a parameterless Sub
        ''' New, so this gives callers a way to get every field explicitly reset.
        ''' </summary>
        Public Sub New(ByVal b As Boolean)
            Me.hIcon = IntPtr.Zero
            Me.iIcon = 0
            Me.dwAttributes = 0
            Me.szDisplayName = ""
            Me.szTypeName = ""
        End Sub

        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As UInteger
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=16)>
        Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=16)>
        Public szTypeName As String
    End Structure


    ''' <summary>
    ''' Flags members are meant to be combined with Or; LargeIcon is zero, so it is what you get
    ''' when no size flag is set, and testing for it with And always gives zero.
    ''' </summary>
    <Flags>
    Public Enum SHGFI As Integer
        Icon = &H100 ' get icon
        DisplayName = &H200 ' get display name
        TypeName = &H400 ' get type name
        Attributes = &H800 ' get attributes
        IconLocation = &H1000 ' get icon location
        ExeType = &H2000 ' return exe type
        SysIconIndex = &H4000 ' get system icon index
        LinkOverlay = &H8000 ' put a link overlay on icon
        Selected = &H10000 ' show icon in selected state
        Attr_Specified = &H20000 ' get only specified attributes
        LargeIcon = &H0 ' get large icon
        SmallIcon = &H1 ' get small icon
        OpenIcon = &H2 ' get open icon
        ShellIconSize = &H4 ' get shell size icon
        PIDL = &H8 ' pszPath is a pidl
        UseFileAttributes = &H10 ' use passed dwFileAttribute
        AddOverlays = &H20 ' apply the appropriate overlays
        OverlayIndex = &H40 ' Get the index of the overlay
    End Enum




    Private Sub lista_allegati_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lista_allegati.MouseDown
        Try
            ' GetItemAt uses the client coordinates from the event, while the menu is placed with
            ' the screen-based MousePosition.
            Dim Item As ListViewItem = lista_allegati.GetItemAt(e.X, e.Y)
            ' The empty-area menu appears only for a right button while bt_ins_file is enabled and
            ' no item lies under the cursor; any exception here is silently dropped.
            If e.Button = MouseButtons.Right And bt_ins_file.Enabled = True Then
                If Item Is Nothing Then
                    Dim position As Point
                    position.X = MousePosition.X
                    position.Y = MousePosition.Y
                    men_allegati.Show(position.X, position.Y)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub lista_allegati_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lista_allegati.MouseClick
        Dim position As Point
        ' Unlike MouseDown, nothing checks the item under the cursor or whether bt_ins_file is
        ' enabled before showing the edit menu.
        If e.Button = MouseButtons.Right Then
            position.X = MousePosition.X
            position.Y = MousePosition.Y
            Men_allegati_edit.Show(position.X, position.Y)
        End If
    End Sub


    Private Sub ck_ultimamodifica_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_ultimamodifica.CheckedChanged
        ' Checking this box clears ck_data_dafile, so at most one date source stays selected; the
        ' new state is then saved even when it is False.
        If ck_ultimamodifica.Checked = True Then
            ck_data_dafile.Checked = False
        End If
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_ultimamodifica", ck_ultimamodifica.Checked)

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so nothing in this class attaches it to an event; it passes a fixed
    ''' image path to leggi_idqrcode.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        leggi_idqrcode("C:\Users\utente\Desktop\Documenti\(1)hjkkjhkhjkhj.jpg")
    End Sub

    Private Sub ck_memorizza_impostazioni_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_memorizza_impostazioni.CheckedChanged

    End Sub
    Private Sub inseriscidocumenti_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Any exception from the removal is swallowed so closing the form cannot fail here.
            RemoveHandler Utilities.ElevatedDragDropManager.Instance.ElevatedDragDrop, AddressOf drag_and_drop.Form1_ElevatedDragDrop
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ck_reset_cat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_reset_cat.CheckedChanged
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_reset_cat", ck_reset_cat.Checked)
    End Sub

    Private Sub ck_reset_promemoria_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_reset_promemoria.CheckedChanged
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_reset_promemoria", ck_reset_promemoria.Checked)
    End Sub

    Private Sub CancellaDocumentoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaDocumentoToolStripMenuItem.Click
        ' The file name is cleared first and the pause follows before disabilatasti runs, so the
        ' buttons are disabled after the text is already empty.
        FileName.Text = ""
        loading.Pausa(90)
        disabilatasti()

    End Sub

    Private Sub inseriscidocumenti_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        Try
            ' Same detach as in Closing; removing a delegate that is no longer attached has no
            ' effect on a standard event, so running both does not break anything.
            RemoveHandler Utilities.ElevatedDragDropManager.Instance.ElevatedDragDrop, AddressOf drag_and_drop.Form1_ElevatedDragDrop
        Catch ex As Exception
        End Try
    End Sub

    Private Sub data_ora_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles data_ora.Tick
        ' Uses a 24-hour clock with two-digit day, month, hour, minute and second, so the text
        ' keeps a fixed width.
        txt_data_ora.Text = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
    End Sub

    Private Sub bt_delte_doc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_delte_doc.Click
        FileName.Text = ""
        loading.Pausa(90)
        disabilatasti()
    End Sub

    Private Sub ck_uscita_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_uscita.CheckedChanged

        ' Tests ck_entrata rather than the box that changed, so bt_email always follows ck_entrata
        ' whichever of the two boxes fires.
        If ck_entrata.Checked Then
            bt_email.Enabled = True
        Else
            bt_email.Enabled = False
        End If

    End Sub

    Private Sub ck_entrata_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_entrata.CheckedChanged

        If ck_entrata.Checked Then
            bt_email.Enabled = True
        Else
            bt_email.Enabled = False
        End If

    End Sub

    Private Sub ck_data_dafile_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ck_data_dafile.MouseClick
        ' Runs on a mouse click rather than CheckedChanged; the clearing counterpart for
        ' ck_ultimamodifica is in its own handlers.
        If ck_data_dafile.Checked = True Then
            ck_ultimamodifica.Checked = False
        End If

    End Sub

    Private Sub tab_eventi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tab_opzioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub SwitchButtonItem1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ck_ultimamodifica_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ck_ultimamodifica.MouseClick
        ' Repeats the clearing done in CheckedChanged when the box is clicked.
        If ck_ultimamodifica.Checked = True Then
            ck_data_dafile.Checked = False
        End If

    End Sub

    Private Sub ck_promemoria_attiva_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub


    Private Sub ComboBoxItem1_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxItem1.SelectedIndexChanged

        Try
            ' An exact, case-sensitive match writes 0; any other text, including an empty one,
            ' writes 1.
            If ComboBoxItem1.Text = "Visualizza schermata riepilogo dopo il Salvataggio" Then
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "visualizza_riepilogo", 0)
            Else
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "visualizza_riepilogo", 1)
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub bt_opzioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_opzioni.Click
        ' Checked shows the options panel and clears both section toggles; unchecked restores only
        ' ck_documenti and the main panel, leaving ck_promemoria off.
        If bt_opzioni.Checked = True Then
            ck_documenti.Checked = False
            ck_promemoria.Checked = False
            Panel_opzioni.BringToFront()
        Else
            ck_documenti.Checked = True
            Panel_principale.BringToFront()
        End If

    End Sub

    Private Sub bt_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_chiudi.Click

        ' Does the same as unchecking bt_opzioni, and also clears bt_opzioni itself.
        bt_opzioni.Checked = False
        ck_documenti.Checked = True
        Panel_principale.BringToFront()
    End Sub

    Public Sub scrivisupdf(ByVal FileOrigine As String, ByVal FileDestinazione As String, ByVal testo As String)

        ' The source is opened read-only with shared reading; the destination is created or
        ' overwritten with no sharing, so it must be a different path from the source.
        Using inputStream As Stream = New FileStream(FileOrigine, FileMode.Open, FileAccess.Read, FileShare.Read)

            'Qui scriviamo in output lo stream del file di output
            Using outputStream As Stream = New FileStream(FileDestinazione, FileMode.Create, FileAccess.Write, FileShare.None)


                'Creiamo un lettore di PDF
                Dim reader As PdfReader = New PdfReader(inputStream)
                Dim stamper As PdfStamper = New PdfStamper(reader, outputStream)

                'Qui le misure del foglio PDF
                Dim pageSize As Rectangle = reader.GetPageSize(1)
                ' Position is taken from page 1 only, and the field is added to page 1 only,
                ' whatever the page count.
                Dim _top As Single = pageSize.Top
                Dim _height As Single = pageSize.Height

                'Qui il colore del testo preso da file ini
                Dim arr_dati As ArrayList = New ArrayList(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "impostazioniimprimi").ToString.Split(CChar("|")))
                Dim gr_size As Integer = arr_dati.Item(0)
                Dim gr_color As String = arr_dati.Item(1)
                Dim gr_f As String = arr_dati.Item(2)
                ' Italian colour names map to iTextSharp constants; anything unrecognised,
                ' including different capitalisation, falls back to black.
                Dim BaseColor1 As BaseColor
                Dim FONT_NAME As String = "Helvetica"
                'CHECK COLORE GRAFFA
                If gr_color = "nero" Then
                    BaseColor1 = BaseColor.BLACK
                ElseIf gr_color = "rosso" Then
                    BaseColor1 = BaseColor.RED
                ElseIf gr_color = "blu" Then
                    BaseColor1 = BaseColor.BLUE
                ElseIf gr_color = "arancione" Then
                    BaseColor1 = BaseColor.ORANGE
                ElseIf gr_color = "magenta" Then
                    BaseColor1 = BaseColor.MAGENTA
                Else
                    BaseColor1 = BaseColor.BLACK
                End If

                'CHECK FONT GRAFFA
                If gr_f = "HELVETICA" Then
                    FONT_NAME = "Helvetica"
                ElseIf gr_f = "HELVETICA_BOLD" Then
                    FONT_NAME = "Helvetica-Bold"
                ElseIf gr_f = "TIMES_ITALIC" Then
                    FONT_NAME = "Times-Italic"
                ElseIf gr_f = "TIMES_BOLD" Then
                    FONT_NAME = "Times-Bold"
                ElseIf gr_f = "WINANSI" Then
                    FONT_NAME = "Helvetica"
                ElseIf gr_f = "COURIER" Then
                    FONT_NAME = "Courier"
                ElseIf gr_f = "COURIER_BOLD" Then
                    FONT_NAME = "Courier-Bold"
                ElseIf gr_f = "TIMES_ROMAN" Then
                    FONT_NAME = "Times-Roman"
                Else
                    FONT_NAME = "Helvetica"
                End If
                ' The font uses the Cp1252 encoding and is not embedded, so the viewer supplies
                ' the standard font.
                Dim baseFont As BaseFont = BaseFont.CreateFont(FONT_NAME, "Cp1252", BaseFont.NOT_EMBEDDED)

                'CREAZIONE IMPRIMI TESTO COLORATO
                Dim field As TextField = New TextField(stamper.Writer, New Rectangle(10, (_top - 45), testo.Length + 288, (_top - 45) + 30), "Protocollo")
                field.Alignment = Element.ALIGN_LEFT
                field.BorderStyle = PdfBorderDictionary.STYLE_SOLID
                field.Font = baseFont
                field.TextColor = BaseColor1
                field.FontSize = gr_size
                ' One more than the text length, so the stamped text fits in full.
                field.MaxCharacterLength = testo.Length + 1
                field.Options = 2
                field.Rotation = 0
                field.Text = testo
                ' This replaces the value set earlier, before GetTextField is called, so only this
                ' later value reaches the annotation.
                field.Options = 8388609
                ' Only the first Close matters here: stamper.Close writes the stamped PDF into
                ' outputStream, so it must run before the Using blocks dispose the streams.
                stamper.AddAnnotation(field.GetTextField(), 1)

                'CHIUDIAMO IL FILE PDF
                stamper.Close()

                'CHIUDIAMO GLI STREAM DI INPUT E OUTPUT
            End Using
        End Using

    End Sub

    Private Sub ck_memorizza_impostazioni_Click(sender As Object, e As EventArgs) Handles ck_memorizza_impostazioni.Click
        ' Writes the same keys as the individual CheckedChanged handlers, together with the
        ' ricorda_impostazioni flag, then calls principale.operazioneconclusa.
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ricorda_impostazioni", ck_memorizza_impostazioni.Checked)
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_titolo", ck_titolo.Checked)
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_data_dafile", ck_data_dafile.Checked)
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_ultimamodifica", ck_ultimamodifica.Checked)
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_qrcode", ck_qrcode.Checked)
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_inserisci_salvati_auto", ck_inserisci_salvati_auto.Checked)



        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_reset_cat", ck_reset_cat.Checked)
        loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_reset_promemoria", ck_reset_promemoria.Checked)


        principale.operazioneconclusa()

    End Sub

    ''' <summary>
    ''' Holds an integer value with a label; ToString returns the label, so a list control that
    ''' shows items through ToString displays the label while Value stays available.
    ''' </summary>
    Public Class ExtendComboBox
        Private m_value As Integer
        Private m_label As String


        Public ReadOnly Property Value() As Integer
            Get
                Return Me.m_value
            End Get

        End Property
        Public ReadOnly Property Label() As String


            Get
                Return Me.m_label
            End Get

        End Property
        Public Sub New(ByVal Value As Integer, ByVal Label As String)

            Me.m_value = Value
            Me.m_label = Label
        End Sub

        Public Overrides Function ToString() As String
            Return Me.m_label
        End Function

    End Class
    Private Sub bt_documento_MouseClick(sender As Object, e As MouseEventArgs) Handles bt_documento.MouseClick
        ' Right and left buttons are tested separately: right opens the document menu, left opens
        ' the address held in FileName.Text.
        If e.Button = MouseButtons.Right Then
            Dim position As Point
            position.X = MousePosition.X
            position.Y = MousePosition.Y
            men_documento.Show(position.X, position.Y)
        End If
        If e.Button = MouseButtons.Left Then
            Try
                ApriIndirizzo(FileName.Text)
            Catch ex As Exception
                ' A failure to open writes four error-log entries (separator, message, trace with
                ' spaces removed, separator) tagged with the current user label, then shows the
                ' gestione_errore dialog with the same message and trace.
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End Try
        End If

    End Sub

    <System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")>
    Protected Overloads Overrides Sub WndProc(ByRef m As Message)

        ' WM_SYSCOMMAND with SC_CLOSE is what the frame's close button, the system menu and Alt+F4
        ' send; returning without calling the base swallows it and shows an alert instead.
        Const SC_CLOSE As Integer = &HF060
        Const WM_SYSCOMMAND As Integer = &H112

        If m.Msg = WM_SYSCOMMAND AndAlso _
            m.WParam = SC_CLOSE Then
            loading.Alert("Funzione non permessa.", "Funzione disabilitata permessa per questo Form.", frmAlert.alertTypeEnum.Info)
            Exit Sub
        End If

        ' Every other message goes on to the base form; a Close call from code does not send
        ' WM_SYSCOMMAND, so it still closes the form.
        MyBase.WndProc(m)

    End Sub

    Private Sub ComboBoxItem1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ComboBoxItem1.MouseClick
        ' Each click on the combo runs disabilatasti, even when the selection does not change.
        disabilatasti()
    End Sub
End Class
