' Stand-in for Microsoft Outlook's automation object ("Outlook.Application"), which QE Creator
' reaches by late binding (CreateObject). Nothing is mailed: each message that it is asked to
' display or send is written, with copies of its attachments, to its own folder under the outbox
' (appSettings "Outlook.Outbox", else %TEMP%/QE_Outbox), and the folder's path is written to the
' console. Only the members that QE Creator uses.
Imports System.Configuration
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Outlook

    <ProgId("Outlook.Application")>
    Public Class Application

        ''' <summary>Creates an item; only 0 (olMailItem) is known.</summary>
        Public Function CreateItem(ItemType As Integer) As MailItem
            If ItemType <> 0 Then Throw New ArgumentException("Only mail items (0) can be created.", NameOf(ItemType))
            Return New MailItem()
        End Function

        Public Shared ReadOnly Property OutboxFolder As String
            Get
                Dim f As String = ConfigurationManager.AppSettings("Outlook.Outbox")
                If String.IsNullOrEmpty(f) Then f = Path.Combine(Path.GetTempPath(), "QE_Outbox")
                Return f
            End Get
        End Property

    End Class

    Public Class MailItem

        Private mTo As String = ""
        Private mCC As String = ""
        Private mSubject As String = ""
        Private mHTMLBody As String = ""
        Private mBodyFormat As Integer = 1
        Private mSent As Boolean
        Private mShown As Boolean
        Private mFolder As String
        Private mStamp As String

        Public ReadOnly Property Attachments As New Attachments(Me)

        Public Property [To] As String
            Get
                Return mTo
            End Get
            Set(v As String)
                mTo = If(v, "") : Changed()
            End Set
        End Property

        Public Property CC As String
            Get
                Return mCC
            End Get
            Set(v As String)
                mCC = If(v, "") : Changed()
            End Set
        End Property

        Public Property Subject As String
            Get
                Return mSubject
            End Get
            Set(v As String)
                mSubject = If(v, "") : Changed()
            End Set
        End Property

        Public Property HTMLBody As String
            Get
                Return mHTMLBody
            End Get
            Set(v As String)
                mHTMLBody = If(v, "") : Changed()
            End Set
        End Property

        ''' <summary>1 plain text, 2 HTML, 3 rich text.</summary>
        Public Property BodyFormat As Integer
            Get
                Return mBodyFormat
            End Get
            Set(v As Integer)
                mBodyFormat = v : Changed()
            End Set
        End Property

        ''' <summary>Opens the message as a draft: it is written now and again at each change.</summary>
        Public Sub Display()
            mShown = True
            Write()
        End Sub

        Public Sub Send()
            If mSent Then Throw New InvalidOperationException("The item has been moved or deleted.")
            If mTo.Trim() = "" Then Throw New InvalidOperationException("There must be at least one name or contact group in the To, Cc, or Bcc box.")
            mSent = True
            Write()
        End Sub

        ''' <summary>0 saves, 1 discards (a draft that was not sent is removed), 2 prompts (taken as save).</summary>
        Public Sub Close(SaveMode As Integer)
            If SaveMode = 1 AndAlso Not mSent AndAlso mFolder IsNot Nothing AndAlso Directory.Exists(mFolder) Then
                Directory.Delete(mFolder, True)
                Console.WriteLine("Outlook stand-in: draft discarded " & mFolder)
                mFolder = Nothing
            End If
            mShown = False
        End Sub

        Friend Sub Changed()
            If mShown OrElse mSent Then Write()
        End Sub

        Private Sub Write()
            ' The folder is named by the time the item was first written and its subject, and is
            ' renamed when the subject changes afterwards.
            If mStamp Is Nothing Then mStamp = Date.Now.ToString("yyyyMMdd_HHmmss_fff")
            Dim name As String = mStamp
            Dim s As String = mSubject
            For Each c As Char In Path.GetInvalidFileNameChars()
                s = s.Replace(c, "_"c)
            Next
            If s <> "" Then name &= " " & If(s.Length > 60, s.Substring(0, 60), s).Trim()
            Dim target As String = Path.Combine(Application.OutboxFolder, name)
            If mFolder Is Nothing Then
                Directory.CreateDirectory(target)
            ElseIf mFolder <> target Then
                Directory.Move(mFolder, target)
            End If
            If mFolder <> target AndAlso Not mSent Then Console.WriteLine("Outlook stand-in: draft written to " & target)
            mFolder = target
            For Each a As String In Attachments.Files
                Dim copy As String = Path.Combine(mFolder, Path.GetFileName(a))
                If Not File.Exists(copy) Then File.Copy(a, copy)
            Next

            Dim h As New StringBuilder()
            h.AppendLine("<html><head><meta charset=""utf-8""><title>" & Net.WebUtility.HtmlEncode(mSubject) & "</title></head><body>")
            h.AppendLine("<table>")
            h.AppendLine("<tr><td>Status:</td><td>" & If(mSent, "Sent " & Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), "Draft (displayed, not sent)") & "</td></tr>")
            h.AppendLine("<tr><td>To:</td><td>" & Net.WebUtility.HtmlEncode(mTo) & "</td></tr>")
            h.AppendLine("<tr><td>CC:</td><td>" & Net.WebUtility.HtmlEncode(mCC) & "</td></tr>")
            h.AppendLine("<tr><td>Subject:</td><td>" & Net.WebUtility.HtmlEncode(mSubject) & "</td></tr>")
            For Each a As String In Attachments.Files
                h.AppendLine("<tr><td>Attachment:</td><td><a href=""" & Uri.EscapeDataString(Path.GetFileName(a)) & """>" & Net.WebUtility.HtmlEncode(Path.GetFileName(a)) & "</a></td></tr>")
            Next
            h.AppendLine("</table><hr>")
            h.AppendLine(If(mBodyFormat = 2, mHTMLBody, "<pre>" & Net.WebUtility.HtmlEncode(mHTMLBody) & "</pre>"))
            h.AppendLine("</body></html>")
            File.WriteAllText(Path.Combine(mFolder, "message.html"), h.ToString())
            If mSent Then Console.WriteLine("Outlook stand-in: message sent, written to " & mFolder)
        End Sub

    End Class

    Public Class Attachments

        Private ReadOnly mItem As MailItem
        Friend ReadOnly Files As New List(Of String)

        Friend Sub New(item As MailItem)
            mItem = item
        End Sub

        ''' <summary>Attaches a copy of the file; a file that does not exist is refused.</summary>
        Public Sub Add(Source As String)
            If Not File.Exists(Source) Then Throw New FileNotFoundException("Cannot find this file. Verify the path and file name are correct.", Source)
            Files.Add(Path.GetFullPath(Source))
            mItem.Changed()
        End Sub

    End Class

End Namespace
