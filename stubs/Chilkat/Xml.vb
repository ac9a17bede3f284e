' Stand-in for Chilkat.Xml, over System.Xml. An Xml object is a cursor on one element: FirstChild2,
' GetChild2, GetParent2 and GetRoot2 move the object itself; FirstChild, NextSibling, FindChild,
' GetChildWithTag and NewChild return another object on the node they find, or Nothing.
Imports System.Xml

Namespace Chilkat
    Public Class Xml
        Private m_Node As XmlElement

        ''' <summary>A new document whose root has no tag yet.</summary>
        Public Sub New()
            Dim doc As New XmlDocument()
            m_Node = doc.CreateElement("unnamed")
            doc.AppendChild(m_Node)
        End Sub

        Private Sub New(node As XmlElement)
            m_Node = node
        End Sub

        Private Shared Function Wrap(node As XmlNode) As Xml
            Return If(TypeOf node Is XmlElement, New Xml(DirectCast(node, XmlElement)), Nothing)
        End Function

        ''' <summary>The encoding named in the declaration that SaveXml writes.</summary>
        Public Property Encoding As String = "utf-8"

        Public Property Tag As String
            Get
                Return m_Node.Name
            End Get
            Set(value As String)
                Dim renamed As XmlElement = m_Node.OwnerDocument.CreateElement(value)
                For Each attribute As XmlAttribute In m_Node.Attributes.Cast(Of XmlAttribute).ToList()
                    renamed.Attributes.Append(DirectCast(m_Node.Attributes.Remove(attribute), XmlAttribute))
                Next
                While m_Node.HasChildNodes
                    renamed.AppendChild(m_Node.FirstChild)
                End While
                m_Node.ParentNode.ReplaceChild(renamed, m_Node)
                m_Node = renamed
            End Set
        End Property

        Public ReadOnly Property NumChildren As Integer
            Get
                Return Elements(m_Node).Count()
            End Get
        End Property

        Private Shared Function Elements(node As XmlNode) As IEnumerable(Of XmlElement)
            Return node.ChildNodes.OfType(Of XmlElement)()
        End Function

        ''' <summary>Loads the file and moves onto its root element; a DOCTYPE is skipped.</summary>
        Public Function LoadXmlFile(path As String) As Boolean
            Try
                Dim doc As New XmlDocument()
                Using reader As XmlReader = XmlReader.Create(path, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore})
                    doc.Load(reader)
                End Using
                m_Node = doc.DocumentElement
                Return True
            Catch ex As Exception When TypeOf ex Is IO.IOException OrElse TypeOf ex Is XmlException OrElse TypeOf ex Is UnauthorizedAccessException
                Return False
            End Try
        End Function

        ''' <summary>Writes this element and everything under it as a document.</summary>
        Public Function SaveXml(path As String) As Boolean
            Dim doc As New XmlDocument()
            doc.AppendChild(doc.CreateXmlDeclaration("1.0", Encoding, Nothing))
            doc.AppendChild(doc.ImportNode(m_Node, True))
            doc.Save(path)
            Return True
        End Function

        Public Function FirstChild() As Xml
            Return Wrap(Elements(m_Node).FirstOrDefault())
        End Function

        Public Function FirstChild2() As Boolean
            Return MoveTo(Elements(m_Node).FirstOrDefault())
        End Function

        Public Function GetChild2(index As Integer) As Boolean
            Return MoveTo(Elements(m_Node).ElementAtOrDefault(index))
        End Function

        Public Function GetParent2() As Boolean
            Return MoveTo(TryCast(m_Node.ParentNode, XmlElement))
        End Function

        Public Sub GetRoot2()
            m_Node = m_Node.OwnerDocument.DocumentElement
        End Sub

        Private Function MoveTo(node As XmlElement) As Boolean
            If node Is Nothing Then Return False
            m_Node = node
            Return True
        End Function

        Public Function NextSibling() As Xml
            Dim node As XmlNode = m_Node.NextSibling
            While node IsNot Nothing AndAlso Not TypeOf node Is XmlElement
                node = node.NextSibling
            End While
            Return Wrap(node)
        End Function

        Public Function FindChild(tag As String) As Xml
            Return Wrap(Elements(m_Node).FirstOrDefault(Function(e) e.Name = tag))
        End Function

        Public Function GetChildWithTag(tag As String) As Xml
            Return FindChild(tag)
        End Function

        ''' <summary>The text of the first child with the tag, or "" when there is none.</summary>
        Public Function GetChildContent(tag As String) As String
            Dim child As Xml = FindChild(tag)
            Return If(child Is Nothing, "", child.m_Node.InnerText)
        End Function

        ''' <summary>The attribute's value, or "" when the element has no such attribute.</summary>
        Public Function GetAttrValue(name As String) As String
            Return m_Node.GetAttribute(name)
        End Function

        Public Function AddAttribute(name As String, value As Object) As Boolean
            m_Node.SetAttribute(name, If(value Is Nothing OrElse TypeOf value Is DBNull, "", Convert.ToString(value, Globalization.CultureInfo.InvariantCulture)))
            Return True
        End Function

        Public Function NewChild(tag As String, content As String) As Xml
            Dim child As XmlElement = m_Node.OwnerDocument.CreateElement(tag)
            If Not String.IsNullOrEmpty(content) Then child.InnerText = content
            m_Node.AppendChild(child)
            Return New Xml(child)
        End Function
    End Class
End Namespace
