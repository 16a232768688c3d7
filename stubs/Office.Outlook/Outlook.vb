' Stand-in for Microsoft.Office.Interop.Outlook: Outlook is a Windows host program that can't be
' had here. A mail item's Send writes the message, with its attachments, as an .eml file into the
' outbox folder: the OUTBOX_DIR environment variable, or "Outbox" beside the program. Only the
' members the program calls are here.
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

<ProgId("Outlook.Application")>
Public Class Application
    Public Function CreateItem(ByVal ItemType As OlItemType) As Object
        Return New MailItem()
    End Function
End Class

Public Enum OlItemType
    olMailItem
End Enum

Public Class MailItem
    Private strBody As String
    Private ReadOnly objRecipients As New Recipients
    Private ReadOnly objAttachments As New Attachments

    Public Property Subject As String
    Public Property HTMLBody As String

    ''' <summary>The plain text; unless set, the text of HTMLBody without its markup.</summary>
    Public Property Body As String
        Get
            If strBody IsNot Nothing Then Return strBody
            Return Net.WebUtility.HtmlDecode(Regex.Replace(If(HTMLBody, ""), "<[^>]*>", ""))
        End Get
        Set(ByVal value As String)
            strBody = value
        End Set
    End Property

    Public ReadOnly Property Recipients As Recipients
        Get
            Return objRecipients
        End Get
    End Property

    Public ReadOnly Property Attachments As Attachments
        Get
            Return objAttachments
        End Get
    End Property

    Public Sub Send()
        If objRecipients.lstItems.Count = 0 Then Throw New InvalidOperationException("There must be at least one name or distribution list in the To, Cc, or Bcc box.")
        Dim strOutbox As String = Environment.GetEnvironmentVariable("OUTBOX_DIR")
        If String.IsNullOrEmpty(strOutbox) Then strOutbox = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Outbox")
        Directory.CreateDirectory(strOutbox)
        Using msg As New MailMessage()
            msg.From = New MailAddress(Environment.UserName & "@" & Environment.MachineName)
            For Each objRecipient In objRecipients.lstItems
                If Not objRecipient.Resolve() Then Throw New InvalidOperationException("Outlook does not recognize one or more names: " & objRecipient.Name)
                msg.To.Add(objRecipient.Name)
            Next
            msg.Subject = If(Subject, "")
            msg.IsBodyHtml = HTMLBody IsNot Nothing
            msg.Body = If(HTMLBody, Body)
            For Each objAttachment In objAttachments.lstItems
                msg.Attachments.Add(New Net.Mail.Attachment(objAttachment.strSource))
            Next
            Using smtp As New SmtpClient()
                smtp.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                smtp.PickupDirectoryLocation = Path.GetFullPath(strOutbox)
                smtp.Send(msg)
            End Using
        End Using
    End Sub
End Class

Public Class Recipients
    Friend ReadOnly lstItems As New List(Of Recipient)

    Public Function Add(ByVal Name As String) As Recipient
        Dim objRecipient As New Recipient(Name)
        lstItems.Add(objRecipient)
        Return objRecipient
    End Function
End Class

Public Class Recipient
    Public ReadOnly Property Name As String

    Friend Sub New(ByVal strName As String)
        Name = strName
    End Sub

    ''' <summary>True when the name is a mail address; there is no address book here.</summary>
    Public Function Resolve() As Boolean
        Try
            Dim objAddress As New MailAddress(Name)
            Return True
        Catch ex As FormatException
            Return False
        End Try
    End Function
End Class

Public Class Attachments
    Friend ReadOnly lstItems As New List(Of Attachment)

    ''' <summary>Source must be an existing file; its contents go with the message.</summary>
    Public Function Add(ByVal Source As Object, Optional ByVal Type As Object = Nothing, Optional ByVal Position As Object = Nothing, Optional ByVal DisplayName As Object = Nothing) As Attachment
        Dim strSource As String = CStr(Source)
        If Not File.Exists(strSource) Then Throw New FileNotFoundException("Cannot find this file. Verify the path and file name are correct.", strSource)
        Dim objAttachment As New Attachment(strSource)
        lstItems.Add(objAttachment)
        Return objAttachment
    End Function
End Class

Public Class Attachment
    Friend ReadOnly strSource As String

    Friend Sub New(ByVal source As String)
        strSource = source
    End Sub
End Class
