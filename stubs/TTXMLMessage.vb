' Stand-in for the outside framework's screen message parser (THEMEPROCBSFRW.FRW.TTXMLMessage).
' A message is <MESSAGE><ENTVAR>...</ENTVAR><DATA>...</DATA></MESSAGE>: each child of ENTVAR is an
' entity variable (<evMnuId>M1</evMnuId>), each child of DATA a row of the table it is named after.
Imports System.IO
Imports System.Xml

Namespace THEMEPROCBSFRW.FRW.TTXMLMessage

    Public Class clsXMLMessage
        ''' <summary>
        ''' Fills colnEntVar with one Collection per entity variable (items "Name" and "Value") and
        ''' ds with the message's data tables. A message that is not well-formed XML leaves both empty and
        ''' sets strerrmsg.
        ''' </summary>
        Public Sub FuncGetXMLString(ByVal strXML As String, ByRef colnEntVar() As Collection, ByRef ds As DataSet, ByRef strerrmsg As String)
            Dim entVars As New List(Of Collection)
            ds = New DataSet
            Try
                Dim doc As New XmlDocument
                doc.XmlResolver = Nothing
                doc.LoadXml(strXML)
                For Each node As XmlNode In doc.SelectNodes("/MESSAGE/ENTVAR/*")
                    Dim entVar As New Collection
                    entVar.Add(node.Name, "Name")
                    entVar.Add(node.InnerText, "Value")
                    entVars.Add(entVar)
                Next
                Dim data As XmlNode = doc.SelectSingleNode("/MESSAGE/DATA")
                If data IsNot Nothing Then
                    ds.ReadXml(New StringReader(data.OuterXml))
                End If
            Catch ex As XmlException
                strerrmsg = ex.Message
            End Try
            colnEntVar = entVars.ToArray()
        End Sub
    End Class

End Namespace
