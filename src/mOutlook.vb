''' <summary>
''' Outlook is reached by late binding through Object, so it must be installed at run time.
''' </summary>
Module mOutlook
    Dim olApp As Object
    Dim olMail As Object
    ''' <summary>
    ''' This is the Outlook BodyFormat value for HTML.
    ''' </summary>
    Const olFormatHTML = 2

    ''' Description: Sends an email using Outlook
    ''' Assumptions: Outlook is installed on the users machine. 
#If _MyType <> "Empty" Then

    Public Sub sendEmail(ByVal SendTo As String, ByVal CC As String, _
                          ByVal mAttach As String, ByVal mSubject As String, _
                          ByVal mBody As String, ByVal send As Boolean)

        Try
            'create an instance of Outlook
            olApp = CreateObject("Outlook.Application")
            'create a new mail item
            olMail = olApp.CreateItem(0)
            ' The item is displayed before it is filled, so the window stays open as a draft when
            ' send is False.
            olMail.Display()
            olMail.BodyFormat = olFormatHTML
            'set the email address
            olMail.To = SendTo
            'set the CC email address if not null 
            olMail.CC = CC
            'set the email subject
            olMail.Subject = mSubject
            ' The body is HTML, so plain line breaks would collapse without this.
            mBody = mBody.Replace(ControlChars.NewLine, "<br>")
            'set the email body
            olMail.htmlBody = mBody & getSignature()
            'now attach any files


            If mAttach <> "" Then
                ' Paths are split on ";;" and each is trimmed. A single path is passed untrimmed.
                If InStr(mAttach, ";;") > 0 Then
                    Dim s() As String = Split(mAttach, ";;")
                    For i As Int16 = 0 To UBound(s)
                        AddAttachment(olMail, s(i).Trim)
                    Next

                Else
                    AddAttachment(olMail, mAttach)
                End If
            End If

            If send = True Then

                ' A failed Send is ignored and the displayed item is left for the user.
                Try
                    olMail.Send()

                Catch ex As Exception
                End Try
            End If
            releaseObject(olApp)
            releaseObject(olMail)

        Catch e1 As Exception

            MsgBox(e1.Message, MsgBoxStyle.Critical, "Outlook Communication Error")

            If Not olMail Is Nothing Then
                ' Passing 1 closes the item and discards it without saving.
                olMail.close(1)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Attaches the given file to the given OLMail Item
    ''' </summary>
    ''' <param name="olMail">OLMail Item to attach the file to</param>
    ''' <param name="item">file to attach</param>
    ''' <remarks></remarks>
    Public Sub AddAttachment(ByRef olMail As Object, ByVal item As String)

        Dim oAttachments As Object = Nothing

        ' An empty path, such as one left by a trailing ";;", adds nothing.
        If item <> "" Then

            oAttachments = olMail.Attachments

            oAttachments.Add(item)

            releaseObject(oAttachments)

        End If
    End Sub

    ''' <summary>
    ''' This text is appended to every body that sendEmail builds.
    ''' </summary>
    Public Function getSignature() As String
        'returns the HTML string signature for Outlook
        Return "Thank you, <br>" & MyUser(3)
    End Function
    ''' Description: Releases the object from memory
    ''' Assumptions: Outlook is installed on the users machine. 
    Public Sub releaseObject(ByVal obj As Object)
        ' ReleaseComObject throws for objects that are not COM objects, and that error is ignored.
        ' Clearing obj only affects the local copy. GC.Collect runs on every call.
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
#End If
End Module
