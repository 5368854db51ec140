''' <summary>
''' On load, lists the items in the default Outlook inbox on the console.
''' </summary>
Public Class test
    Private Sub test_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim myOlApp As Microsoft.Office.Interop.Outlook.Application
        Dim myNameSpace As Microsoft.Office.Interop.Outlook.NameSpace
        Dim itms As Microsoft.Office.Interop.Outlook.Items
        Dim MsgAll As New System.Text.StringBuilder
        Dim msg As Microsoft.Office.Interop.Outlook.MailItem
        ' Late-bound CreateObject needs Outlook installed for its COM class to exist.
        myOlApp = CreateObject("Outlook.Application")
        myNameSpace = myOlApp.GetNamespace("Mapi")
        ' The inbox is the default one of the current MAPI profile.
        itms = myNameSpace.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderInbox).Items
        Console.WriteLine("Total : " & itms.ToString)
        ' Every inbox item is cast to MailItem.
        For Each msg In itms
            Console.WriteLine(msg.CreationTime)
            Console.WriteLine(msg.SenderName)
            Console.WriteLine(msg.Subject)
            Console.WriteLine(msg.Attachments.Count)
            Console.WriteLine("--------------------------------------------------")
        Next
        itms = Nothing
    End Sub

End Class
