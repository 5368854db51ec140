' Sostituto di NAPS2.exe (programma di scansione): apre la finestra delle impostazioni del profilo
' "fennevia" in ..\data\profiles.xml, dove si sceglie il dispositivo (lo scanner dei sostituti,
' Scanner.vb); OK lo salva nel profilo, la chiusura termina il programma.
Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports System.Xml.Linq

Module Naps2Gui

    Sub Main()
        Application.EnableVisualStyles()
        Dim profili As String = Path.Combine(Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Replace("\"c, "/"c)), "..", "data", "profiles.xml")
        Using finestra As New Form() With {.Text = "NAPS2 - Impostazioni del profilo", .Size = New Size(420, 220), .StartPosition = FormStartPosition.CenterScreen, .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False}
            Dim etichetta As New Label() With {.Text = "Dispositivo:", .Location = New Point(12, 16), .AutoSize = True}
            Dim dispositivi As New ListBox() With {.Location = New Point(12, 40), .Size = New Size(380, 80)}
            ' The list holds only this one device, and DriverName is always written as wia,
            ' whereas NAPS2 lists whatever devices the chosen driver reports.
            dispositivi.Items.Add(Scanner.Nome)
            dispositivi.SelectedIndex = 0
            Dim ok As New Button() With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(236, 136)}
            Dim annulla As New Button() With {.Text = "Annulla", .DialogResult = DialogResult.Cancel, .Location = New Point(317, 136)}
            finestra.Controls.AddRange(New Control() {etichetta, dispositivi, ok, annulla})
            finestra.AcceptButton = ok
            finestra.CancelButton = annulla
            If finestra.ShowDialog() = DialogResult.OK AndAlso File.Exists(profili) Then
                Dim xml As XDocument = XDocument.Load(profili)
                Dim profilo As XElement = xml.Descendants("ScanProfile").FirstOrDefault()
                If profilo IsNot Nothing Then
                    Dim dispositivo As XElement = profilo.Element("Device")
                    If dispositivo Is Nothing Then
                        dispositivo = New XElement("Device")
                        profilo.AddFirst(dispositivo)
                    End If
                    dispositivo.SetElementValue("ID", Scanner.Id)
                    dispositivo.SetElementValue("Name", Scanner.Nome)
                    profilo.SetElementValue("DriverName", "wia")
                    xml.Save(profili)
                End If
            End If
        End Using
    End Sub

End Module
