''' <summary>
''' Reads the default inbox through the Outlook interop library when the form loads and writes each
''' mail item's creation time, sender name, subject and attachment count to the console, followed by
''' a dashed separator. The application object is created by late binding through CreateObject, and
''' its MAPI namespace provides the inbox Items collection. The total printed first counts every
''' item in that collection, including items that are not mail.
''' </summary>
Public Class test
    Private Sub test_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myOlApp As Microsoft.Office.Interop.Outlook.Application
        Dim myNameSpace As Microsoft.Office.Interop.Outlook.NameSpace
        Dim itms As Microsoft.Office.Interop.Outlook.Items
        Dim MsgAll As New System.Text.StringBuilder
        Dim msg As Microsoft.Office.Interop.Outlook.MailItem
        myOlApp = CreateObject("Outlook.Application")
        myNameSpace = myOlApp.GetNamespace("Mapi")
        itms = myNameSpace.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderInbox).Items
        Console.WriteLine("Total : " & itms.Count.ToString)
        ' Only inbox items that are mail items are cast to MailItem.
        For Each itm As Object In itms
            If TypeOf itm Is Microsoft.Office.Interop.Outlook.MailItem Then
                msg = CType(itm, Microsoft.Office.Interop.Outlook.MailItem)
                Console.WriteLine(msg.CreationTime)
                Console.WriteLine(msg.SenderName)
                Console.WriteLine(msg.Subject)
                Console.WriteLine(msg.Attachments.Count)
                Console.WriteLine("--------------------------------------------------")
            End If
        Next
        itms = Nothing
    End Sub

End Class
