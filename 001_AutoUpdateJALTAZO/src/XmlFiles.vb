Imports System.Xml

' Reads the values of a small XML settings file (ServerUrl.xml) by XPath.
Public Class XmlFiles
    Private ReadOnly xmlDoc As New XmlDocument

    Public Sub New(ByVal strFileName As String)
        xmlDoc.Load(strFileName)
    End Sub

    Public Function GetNodeValue(ByVal strXPath As String) As String
        Dim node As XmlNode = xmlDoc.SelectSingleNode(strXPath)
        If node Is Nothing Then Return ""
        Return node.InnerText
    End Function
End Class
