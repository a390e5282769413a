' Loads an XML file into memory, reads the text of a child element found under the first node with
' a given name anywhere in the document, and writes that text back, saving the whole file on each
' write. The outer class only keeps a string.
Imports System.Xml
Public Class XML
    Private mValue As String
    Public Sub New(ByVal value As String)
        mValue = value
    End Sub
    ''' <summary>
    ''' aQE†ÌB8dT\Xë
    ''' </summary>
    Public Class CSysXML
        Private mXmlDoc As New XmlDocument
        Public XmlFile As String
        Public Sub New(ByVal File As String)
            XmlFile = File
            mXmlDoc.Load(XmlFile)
        End Sub
        Public Function GetElement(ByVal node As String, ByVal element As String) As String
            On Error GoTo L0
            ' A missing node or element raises an error that jumps to L0, so "$" is returned.
            Return mXmlDoc.SelectSingleNode("//" & node).SelectSingleNode(element).InnerText.ToString
L0:
            Return "$"
        End Function
        Public Function SaveElement(ByVal node As String, ByVal element As String, ByVal val As String) As Boolean
            On Error GoTo L0
            mXmlDoc.SelectSingleNode("//" & node).SelectSingleNode(element).InnerText = val
            mXmlDoc.Save(XmlFile)
            Return True
L0:
            Return False
        End Function
    End Class
End Class
