' Reads and writes settings kept in small XML files, addressed by XPath, with separate groups for
' element text, attributes and comments. Each call loads the file into a fresh XmlDocument, works
' on it in memory and saves it back only after a change. The write and get-or-create routines
' first make sure the file exists, creating the parent folder and a one-branch document from a
' relative path through CreateXmlFile, then add missing elements under the existing root through
' EnsureXmlNodePath. When lowerCase is set, the path is lowercased before use, and in most
' routines the default or value too, so element names in the file must be lowercase to match.
' Errors raised while loading and editing are caught and turned into defaults or False.
Imports System.Xml

Module XmlHelper

#Region "XMLSettings"

    ''' <summary>
    ''' Copies each match into nodes, resized to fit, and returns True; with no match, or when
    ''' loading or the query fails, it returns False and leaves nodes as passed in.
    ''' </summary>
    Public Function SelectXmlNodes(ByVal xpath As String, ByVal fileName As String, ByRef nodes() As XmlNode, ByVal lowerCase As Boolean) As Boolean
        If lowerCase Then xpath = xpath.ToLower

        Try
            ' With no resolver set, loading fetches no external DTDs or entities.
            Dim doc As New XmlDocument With {.XmlResolver = Nothing}

            doc.Load(fileName)
            Dim found As XmlNodeList = doc.SelectNodes(xpath)

            If found.Count > 0 Then
                ReDim nodes(found.Count - 1)

                For i = 0 To found.Count - 1
                    nodes(i) = found.Item(i)
                Next

                Return True
            End If

            Return False
        Catch ex As Exception    ' exception occurred, return false
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Returns the text of the first match, or of the last when lastMatch is set. A missing file, a
    ''' malformed document or no match each raise inside the Try and yield defaultValue, lowercased
    ''' when lowerCase is set.
    ''' </summary>
    Public Function ReadXmlText(ByVal xpath As String, ByVal fileName As String, ByVal defaultValue As String, ByVal lastMatch As Boolean, ByVal lowerCase As Boolean) As String
        If lowerCase Then
            xpath = xpath.ToLower
            defaultValue = defaultValue.ToLower
        End If

        Dim doc As New XmlDocument With {.XmlResolver = Nothing}

        Try
            doc.Load(fileName)
            If lastMatch Then
                Dim found As XmlNodeList = doc.SelectNodes(xpath)

                ' With no matches, Item(-1) returns Nothing and reading InnerText throws, which
                ' lands in the Catch.
                Return found.Item(found.Count - 1).InnerText
            Else
                Return doc.SelectSingleNode(xpath).InnerText
            End If
        Catch
            Return defaultValue
        End Try
    End Function

    ''' <summary>
    ''' Get-or-create: an existing first match returns its text unchanged, while a missing file or
    ''' node is created holding defaultValue, which is then returned.
    ''' </summary>
    Public Function ReadOrCreateXmlText(ByVal xpath As String, ByVal fileName As String, ByVal defaultValue As String, ByVal lowerCase As Boolean) As String

        If lowerCase Then
            xpath = xpath.ToLower
            defaultValue = defaultValue.ToLower
        End If

        If Not My.Computer.FileSystem.FileExists(fileName) Then
            Dim parentPath As String = My.Computer.FileSystem.GetParentPath(fileName)

            If Not My.Computer.FileSystem.DirectoryExists(parentPath) Then My.Computer.FileSystem.CreateDirectory(parentPath)
            ' The default is returned here even when CreateXmlFile refuses the path and writes
            ' nothing.
            CreateXmlFile(xpath, fileName, defaultValue, lowerCase)
            Return defaultValue
        End If

        Try
            Dim doc As New XmlDocument With {.XmlResolver = Nothing}
            doc.Load(fileName)

            Dim node As XmlNode = doc.SelectSingleNode(xpath)

            If node IsNot Nothing Then Return node.InnerText

            ' The file exists but the node does not, so the missing elements are added under the
            ' existing root; if the root element has another name, nothing is written and the
            ' default still comes back.
            Dim lastNode As XmlNode = EnsureXmlNodePath(xpath, doc, lowerCase)

            If lastNode IsNot Nothing Then
                lastNode.InnerText = defaultValue
                doc.Save(fileName)
            End If

            Return defaultValue
        Catch
            Return defaultValue
        End Try
    End Function


    ''' <summary>
    ''' Writes a new ASCII-encoded file with one nested element per path step and the value in the
    ''' innermost, so "config/window/width" with "800" becomes
    ''' &lt;config&gt;&lt;window&gt;&lt;width&gt;800&lt;/width&gt;&lt;/window&gt;&lt;/config&gt;.
    ''' Returns False when writing fails.
    ''' </summary>
    Private Function CreateXmlFile(ByVal xpath As String, ByVal fileName As String, ByVal value As String, ByVal lowerCase As Boolean) As Boolean

        If lowerCase Then
            xpath = xpath.ToLower
            value = value.ToLower
        End If


        ' An absolute path is refused, and no file is written.
        If xpath.Substring(0, 1) = "/" Then Return False

        Dim parts() As String = Split(xpath, "/")
        Dim writer As XmlTextWriter = Nothing

        Try
            writer = New XmlTextWriter(fileName, Text.Encoding.ASCII)
            writer.WriteStartDocument()

            For i = 0 To parts.Length - 1
                writer.WriteStartElement(parts(i))

                If i = parts.Length - 1 Then
                    writer.WriteString(value)
                Else
                    writer.WriteString("")
                End If
            Next

            ' Closes the elements innermost first, one for each one opened above.
            For j = 0 To parts.Length - 1
                writer.WriteEndElement()
            Next

            writer.WriteEndDocument()
            writer.Close()

            Return True
        Catch
            ' A failed write closes and removes the file.
            If writer IsNot Nothing Then
                writer.Close()
                IO.File.Delete(fileName)
            End If
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Walks the path one step at a time from the root element, which the first segment must
    ''' already name; each missing step is appended as a new element under the current node. For
    ''' &lt;a&gt;&lt;b/&gt;&lt;/a&gt; and "a/b/c", "a" and "a/b" are found, and c is created under b
    ''' and returned. Returns Nothing if the root does not match or an error occurs.
    ''' </summary>
    Private Function EnsureXmlNodePath(ByVal xpath As String, ByVal doc As XmlDocument, ByVal lowerCase As Boolean) As XmlNode
        If lowerCase Then xpath = xpath.ToLower

        Dim parts() As String = Split(xpath, "/")

        Try
            Dim node As XmlNode = doc.SelectSingleNode(parts(0))
            If node Is Nothing Then Return Nothing

            Dim sPath As String = parts(0)


            For i = 1 To parts.Length - 1
                sPath &= "/" & parts(i)

                Dim child As XmlNode = doc.SelectSingleNode(sPath)

                If child Is Nothing Then
                    child = doc.CreateElement(parts(i))

                    node.AppendChild(child)
                    ' Reselecting after the append makes node the new element, the only match for
                    ' a path that had none a moment before.
                    node = doc.SelectSingleNode(sPath)
                Else
                    node = child
                End If
            Next

            Return node
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' For relative paths, ReadOrCreateXmlText first creates a missing node holding value. Then,
    ''' and always for paths starting with "/", only an existing first match is overwritten.
    ''' </summary>
    Public Function TrySetXmlText(ByVal xpath As String, ByVal fileName As String, ByVal value As String, ByVal lowerCase As Boolean) As Boolean

        If lowerCase Then
            xpath = xpath.ToLower
            value = value.ToLower
        End If

        ' The value goes in as the default, so a newly created node already holds it; an existing
        ' node keeps its old text here and is overwritten below.
        If xpath.Substring(0, 1) <> "/" Then ReadOrCreateXmlText(xpath, fileName, value, lowerCase)

        Try
            Dim doc As New XmlDocument With {.XmlResolver = Nothing}
            doc.Load(fileName)

            Dim node As XmlNode = doc.SelectSingleNode(xpath)

            If node IsNot Nothing Then
                node.InnerText = value
                doc.Save(fileName)

                Return True
            End If

            ' Absolute paths that match nothing end here, or in the Catch when the file is
            ' missing, because nothing is created for them.
            Return False
        Catch
            Return False
        End Try
    End Function


#End Region

#Region "XMLSettingsAttributes"

    ''' <summary>
    ''' Reads the attribute from the first match, or from the last when lastMatch is set; a missing
    ''' file, no match or a match without the attribute yields defaultValue.
    ''' </summary>
    Public Function ReadXmlAttribute(ByVal attributeName As String, ByVal xpath As String, ByVal fileName As String, ByVal defaultValue As String, ByVal lastMatch As Boolean, ByVal lowerCase As Boolean) As String
        If lowerCase Then
            attributeName = attributeName.ToLower
            xpath = xpath.ToLower
            defaultValue = defaultValue.ToLower
        End If

        Try
            Dim doc As New XmlDocument With {.XmlResolver = Nothing}
            doc.Load(fileName)

            Dim node As XmlNode

            If lastMatch Then
                Dim found As XmlNodeList = doc.SelectNodes(xpath)
                ' An empty list gives Item(-1), which returns Nothing, so the check below falls
                ' through to the default.
                node = found.Item(found.Count - 1)
            Else
                node = doc.SelectSingleNode(xpath)
            End If

            If node IsNot Nothing AndAlso node.Attributes(attributeName) IsNot Nothing Then Return node.Attributes(attributeName).Value

            Return defaultValue
        Catch
            Return defaultValue
        End Try
    End Function

    ''' <summary>
    ''' Fills values with one entry per match in document order, using defaultValue where a match
    ''' lacks the attribute. No match leaves an empty array and still returns True; a load or query
    ''' error leaves a one-element array holding the default and returns False.
    ''' </summary>
    Public Function ReadXmlAttributes(ByVal attributeName As String, ByVal xpath As String, ByVal fileName As String, ByRef values() As String, ByVal defaultValue As String, ByVal lowerCase As Boolean) As Boolean
        If lowerCase Then
            attributeName = attributeName.ToLower
            xpath = xpath.ToLower
            defaultValue = defaultValue.ToLower
        End If

        Try
            Dim doc As New XmlDocument With {.XmlResolver = Nothing}
            doc.Load(fileName)

            Dim found As XmlNodeList = doc.SelectNodes(xpath)

            ReDim values(found.Count - 1)
            Dim index As Integer = 0

            For Each node As XmlNode In found
                If node IsNot Nothing AndAlso node.Attributes(attributeName) IsNot Nothing Then
                    values(index) = node.Attributes(attributeName).Value
                Else
                    values(index) = defaultValue
                End If
                index += 1
            Next

            Return True
        Catch
            ReDim values(0)
            values(0) = defaultValue
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Get-or-create for an attribute: when the first match already has it, its current value is
    ''' returned and the file is left untouched. Otherwise the attribute is added with value, after
    ''' the file or missing elements are created as needed, and value is returned, even if creating
    ''' them failed.
    ''' </summary>
    Public Function SetXmlAttribute(ByVal attributeName As String, ByVal xpath As String, ByVal fileName As String, ByVal value As String, ByVal lowerCase As Boolean) As String
        If lowerCase Then
            attributeName = attributeName.ToLower
            xpath = xpath.ToLower
            value = value.ToLower
        End If

        If Not My.Computer.FileSystem.FileExists(fileName) Then
            Dim parentPath As String = My.Computer.FileSystem.GetParentPath(fileName)

            If Not My.Computer.FileSystem.DirectoryExists(parentPath) Then My.Computer.FileSystem.CreateDirectory(parentPath)
            CreateXmlFile(xpath, fileName, String.Empty, lowerCase)
        End If

        Try
            Dim doc As New XmlDocument With {.XmlResolver = Nothing}
            doc.Load(fileName)


            Dim node As XmlNode = doc.SelectSingleNode(xpath)

            If node IsNot Nothing Then
                If node.Attributes(attributeName) IsNot Nothing Then Return node.Attributes(attributeName).Value

                ' The new attribute is looked up again by exact name after the append, so the
                ' value lands on the attribute just created.
                node.Attributes.Append(doc.CreateAttribute(attributeName))
                node.Attributes(attributeName).Value = value

                doc.Save(fileName)

                Return value
            End If

            Dim lastNode As XmlNode = EnsureXmlNodePath(xpath, doc, lowerCase)

            If lastNode IsNot Nothing Then
                lastNode.Attributes.Append(doc.CreateAttribute(attributeName))
                lastNode.Attributes(attributeName).Value = value
                doc.Save(fileName)
            End If

            Return value
        Catch
            Return value
        End Try
    End Function

    ''' <summary>
    ''' Only attributes that already exist are changed here; for relative paths, SetXmlAttribute has
    ''' first made sure the first match carries the attribute. True comes back only after a save.
    ''' </summary>
    Public Function TrySetXmlAttribute(ByVal attributeName As String, ByVal xpath As String, ByVal fileName As String, ByVal value As String, ByVal allMatches As Boolean, ByVal lowerCase As Boolean) As Boolean    ' edit one attribute of one entry/node (all matching nodes if allMatches is set)
        If lowerCase Then
            attributeName = attributeName.ToLower
            xpath = xpath.ToLower
            value = value.ToLower
        End If

        ' SetXmlAttribute creates a missing attribute; its result does not prove that anything was
        ' stored, so the attribute is set below in every case.
        If xpath.Substring(0, 1) <> "/" Then SetXmlAttribute(attributeName, xpath, fileName, value, lowerCase)

        Try
            Dim doc As New XmlDocument With {.XmlResolver = Nothing}
            doc.Load(fileName)

            Dim node As XmlNode

            If allMatches Then
                Dim found As XmlNodeList = doc.SelectNodes(xpath)

                If found.Count > 0 Then
                    For Each node In found
                        ' A matched node without this attribute throws here, so the Catch returns
                        ' False and this loop saves nothing.
                        node.Attributes(attributeName).Value = value
                    Next

                    doc.Save(fileName)

                    Return True
                End If

                Return False
            Else
                ' Only the first match is written; if it lacks the attribute, as an absolute
                ' path's match may, the access throws and False comes back with nothing saved.
                node = doc.SelectSingleNode(xpath)

                If node IsNot Nothing Then
                    node.Attributes(attributeName).Value = value
                    doc.Save(fileName)

                    Return True
                End If

                Return False
            End If
        Catch
            Return False
        End Try
    End Function

#End Region

#Region "XMLComments"
    ''' <summary>
    ''' A missing file is first created from the path, as SetXmlAttribute does. commentText is used
    ''' as given even when lowerCase is set.
    ''' </summary>
    Public Function InsertXmlComment(ByVal xpath As String, ByVal fileName As String, ByVal commentText As String, ByVal lowerCase As Boolean) As Boolean    ' add a new xml comment before the first occurrence of specified node
        If lowerCase Then xpath = xpath.ToLower

        If Not My.Computer.FileSystem.FileExists(fileName) Then
            Dim parentPath As String = My.Computer.FileSystem.GetParentPath(fileName)

            If Not My.Computer.FileSystem.DirectoryExists(parentPath) Then My.Computer.FileSystem.CreateDirectory(parentPath)
            CreateXmlFile(xpath, fileName, String.Empty, lowerCase)
        End If

        Try
            Dim doc As New XmlDocument With {.XmlResolver = Nothing}
            doc.Load(fileName)

            Dim node As XmlNode = doc.SelectSingleNode(xpath)
            If node IsNot Nothing Then
                Dim comment As XmlComment = doc.CreateComment(commentText)

                ' When the match is the root element, its parent is the document, so the comment
                ' lands before the root element.
                node.ParentNode.InsertBefore(comment, node)
                doc.Save(fileName)

                Return True
            Else
                Return False
            End If
        Catch
            Return False
        End Try
    End Function


#End Region

End Module
