''' <summary>
''' Reads an XML text by paths of element names separated by "\", starting at the root element;
''' "Name(i)" is the i-th element of that name, counted from 0.
''' </summary>
Public Class clsXML

    Private Function GetElements(xmlText As String, path As String) As List(Of XElement)
        Dim parts() As String = path.Split("\"c)
        Dim found As New List(Of XElement)
        Dim root As XElement = XDocument.Parse(xmlText).Root
        If root.Name.LocalName = parts(0) Then found.Add(root)
        For Each part As String In parts.Skip(1)
            Dim m As Match = Regex.Match(part, "^(.+)\((\d+)\)$")
            If m.Success Then
                found = found.Elements(m.Groups(1).Value).Skip(CInt(m.Groups(2).Value)).Take(1).ToList
            Else
                found = found.Elements(part).ToList
            End If
        Next
        Return found
    End Function

    ''' <summary>
    ''' The text of the element name below path; "" when there is none.
    ''' </summary>
    Public Function XmlGetValue(xmlText As String, path As String, name As String) As String
        Dim el As XElement = GetElements(xmlText, path).Elements(name).FirstOrDefault
        If IsNothing(el) Then Return ""
        Return el.Value
    End Function

    ''' <summary>
    ''' How many elements path names (the last name counted below its parent).
    ''' </summary>
    Public Function XmlGetNumberOfElements(xmlText As String, path As String) As Integer
        Return GetElements(xmlText, path).Count
    End Function

End Class
