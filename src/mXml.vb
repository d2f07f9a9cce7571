' Helpers that read and write XML elements found by tag name. Each read function copies the given
' node's outer XML into a new document held in the shared xmlDoc field. It takes the first
' descendant that matches "//" plus the tag and returns its content, the node itself, or a
' fallback value on any failure. The write routines change the caller's own document directly. The
' shared fields xmlDoc and nodepoint are overwritten on every call.
Imports System.IO.Directory
Imports System.Xml

Module mXml
    Dim xmlOut As String
    Dim xmlIn As String
    Dim xmlPar As String
    Dim xmlDoc As XmlDocument
    Dim nodepoint As XmlNode
    ''' <summary>
    ''' Returns the InnerXml of the match, so child markup is kept, with "&amp;amp;" turned back
    ''' into "&amp;" and surrounding spaces trimmed. If the load fails or no node matches, reading
    ''' nodepoint throws, and the empty Catch leaves Val as the result.
    ''' </summary>
    Public Function readNode(ByRef myXml As XmlNode, ByRef myTag As String, Optional Val As String = "") As Object
        readNode = Val

        Try
            xmlDoc = New XmlDocument()
            xmlDoc.LoadXml(myXml.OuterXml)
            nodepoint = xmlDoc.SelectSingleNode("//" & myTag)
            readNode = Replace(nodepoint.InnerXml, "&amp;", "&").Trim
        Catch ex As Exception
        End Try
        Return readNode
    End Function

    ''' <summary>
    ''' The returned node belongs to the copied document, so changes to it never reach myXml.
    ''' </summary>
    Public Function readNodeXml(ByRef myXml As XmlNode, ByRef myTag As String) As XmlNode
        readNodeXml = Nothing

        Try
            xmlDoc = New XmlDocument()
            xmlDoc.LoadXml(myXml.OuterXml)
            nodepoint = xmlDoc.SelectSingleNode("//" & myTag)
            Return nodepoint
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    Public Function readNodeItem(ByRef myXml As XmlNode, ByRef myTag As String, Optional Val As Object = "") As Object
        readNodeItem = ""
        Try
            xmlDoc = New XmlDocument()
            xmlDoc.LoadXml(myXml.OuterXml)
            nodepoint = xmlDoc.SelectSingleNode("//" & myTag)
            ' Only the first child's text is read. A missing tag, or an element with no children,
            ' throws here, and the caller then gets Val.
            readNodeItem = Replace(nodepoint.FirstChild.InnerText, "&amp;", "&").Trim
        Catch ex As Exception
            readNodeItem = Val
        End Try
        Return readNodeItem
    End Function
    Public Sub SetSingleNode(ByRef myXml As XmlDocument, ByRef myTag As String, ByRef myValue As String)
        ' This searches the caller's document itself, so the new InnerText changes it in place.
        nodepoint = myXml.SelectSingleNode("//" & myTag)
        If nodepoint Is Nothing Then Exit Sub
        nodepoint.InnerText = myValue
    End Sub
    Public Sub addElement(ByRef thisDoc As XmlDocument, ByRef thisRoot As XmlNode, ByRef ID As String, value As Object, Optional ByRef before As String = "")
        If value Is Nothing Then Exit Sub
        Dim element As XmlNode
        element = thisDoc.CreateElement(ID)
        element.InnerText = CStr(value)
        thisRoot.AppendChild(element)
        ' The element has already been appended; InsertBefore moves it ahead of the node that
        ' "before" selects under thisRoot.
        If before <> "" Then element = thisRoot.InsertBefore(element, thisRoot.SelectSingleNode(before))
    End Sub
    Public Sub addEmptyElement(ByRef thisDoc As XmlDocument, ByRef thisRoot As XmlNode, ByRef ID As String)
        Dim element As XmlNode
        element = thisDoc.CreateElement(ID)
        thisRoot.AppendChild(element)
    End Sub
    Public Sub addNonZeroElement(ByRef thisDoc As XmlDocument, ByRef thisRoot As XmlNode, ByRef ID As String, ByRef value As String)
        ' Only the exact string "0" is skipped, so "0.0" or "" still adds an element.
        If value = "0" Then Exit Sub
        Dim element As XmlNode
        element = thisDoc.CreateElement(ID)
        element.InnerText = value
        thisRoot.AppendChild(element)
    End Sub
End Module
