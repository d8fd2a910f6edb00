' Stand-in for the mail program (Outlook), which these machines lack. FPrincipal.TSMI_EnvoieMail_Click
' reaches it by CreateObject("Outlook.Application"), which finds this class by its ProgId. Only the
' members that handler calls are here. Display writes the message to the standard output, where the
' mail program would open its window for the user to review and send it.
Imports System.Runtime.InteropServices

<ProgId("Outlook.Application")>
Public Class OutlookApplication
    ''' <summary>
    ''' Makes a new, empty mail item; 0 is the mail item type, the only one the program asks for.
    ''' </summary>
    Public Function CreateItem(ByVal ItemType As Integer) As Object
        Return New OutlookMailItem
    End Function
End Class

Public Class OutlookMailItem
    Public Property [To] As String = ""
    Public Property CC As String = ""
    Public Property Subject As String = ""
    Public Property Body As String = ""
    Public ReadOnly Property Attachments As New OutlookAttachments

    Public Sub Display(ByVal Modal As Boolean)
        Console.WriteLine("A: " & [To])
        Console.WriteLine("Cc: " & CC)
        Console.WriteLine("Objet: " & Subject)
        Console.WriteLine("Pieces jointes: " & String.Join("; ", Attachments.Chemins))
        Console.WriteLine(Body)
    End Sub
End Class

Public Class OutlookAttachments
    Friend ReadOnly Chemins As New List(Of String)

    ''' <summary>
    ''' Attaches a file; as in the mail program, a file that does not exist is refused.
    ''' </summary>
    Public Sub Add(ByVal Source As String)
        If Not System.IO.File.Exists(Source) Then
            Throw New System.IO.FileNotFoundException("Impossible de joindre le fichier, il n'existe pas: " & Source, Source)
        End If
        Chemins.Add(Source)
    End Sub
End Class
