' Keeps a cache of named RTF templates as child elements of a CISOtherTemplates XML element held
' in MyData, which the owning CaseManager reads and sets through DataNode. Lookups, reads and
' deletes query MyData by element name. Saving builds a one-element document per template, with
' the text compressed under a fixed key, then copies MyData into a new document and appends or
' replaces the child there. When MyData is still Nothing, the first save creates an empty
' CISOtherTemplates root first. Saves and actual deletions set the manager's dirty flag.
Option Explicit On 

Imports System.Xml
Imports System.IO
Imports ElbeZa.CIS.Common

Public Class OtherTemplates

    Private Manager_ As CaseManager
    ''' <summary>
    ''' Expected to be the CISOtherTemplates element itself, because AppendOrReplaceNode looks that
    ''' name up from the root of a copy of it; Nothing means no templates are held yet.
    ''' </summary>
    Private MyData As Xml.XmlNode = Nothing

    Friend Sub New(ByVal Parent As CaseManager)
        Manager_ = Parent
    End Sub

    Friend Property DataNode() As Xml.XmlNode
        Get
            Return MyData
        End Get
        Set(ByVal Value As XmlNode)
            MyData = Value

        End Set
    End Property

    Public Function IsTemplateExist(ByVal TemplateName As String) As Boolean
        Dim bIsExists As Boolean = False
        If (MyData Is Nothing = False) Then
            ' SelectSingleNode treats TemplateName as an XPath relative to MyData, so a plain name
            ' matches a direct child element with that tag.
            Dim node As Xml.XmlNode = MyData.SelectSingleNode(TemplateName)
            If Not node Is Nothing Then
                bIsExists = True
            End If
        End If
        Return bIsExists
    End Function

    Public Function GetTemplateData(ByVal TemplateName As String) As String
        Dim sRet As String = ""
        If (MyData Is Nothing = False) Then
            Dim node As Xml.XmlNode = MyData.SelectSingleNode(TemplateName)
            If Not node Is Nothing Then
                ' Templates saved through this class carry only CompressedTemplateRTF; the
                ' TemplateRTF branch reads nodes that arrived through DataNode with uncompressed
                ' text and expects that attribute to be present.
                Dim xNode As Xml.XmlNode = node.Attributes.GetNamedItem("CompressedTemplateRTF")
                If xNode Is Nothing Then
                    sRet = node.Attributes.GetNamedItem("TemplateRTF").Value
                Else
                    ' Decompresses with the same fixed key that GetTemplateNode passes to
                    ' compression, so the two calls must stay in step.
                    sRet = Utils.GetDecompressdString("COMPRESSION_KEY_PLACEHOLDER", node.Attributes.GetNamedItem("CompressedTemplateRTF").Value.ToString)


                End If

            End If
        End If
        ' Empty string when there is no data or no template of that name.
        Return sRet
    End Function


    Public Sub SaveTemplateDataToCache(ByVal TemplateName As String, ByVal TemplateData As String)

        ' Set before anything is written, so re-saving identical text still flags the case as
        ' changed.
        Manager_.MarkDirty = True
        If (MyData Is Nothing = True) Then
            Dim strings As TextWriter = New StringWriter()
            Dim writer As New XmlTextWriter(strings)

            With writer
                .WriteStartDocument()
                .WriteStartElement("CISOtherTemplates")
                .WriteEndElement()
                .WriteEndDocument()
                .Close()
            End With
            writer = Nothing

            Dim document As New XmlDocument
            ' Reparsing the writer output yields a document whose root is the empty
            ' CISOtherTemplates element, which AppendOrReplaceNode later finds by that name.
            document.LoadXml(strings.ToString)
            MyData = document.SelectSingleNode("CISOtherTemplates")

        End If
        AppendOrReplaceNode(GetTemplateNode(TemplateName, TemplateData), TemplateName)


    End Sub

    Public Sub DeleteTemplateData(ByVal TemplateName As String)
        If (MyData Is Nothing = False) Then
            Dim node As Xml.XmlNode = MyData.SelectSingleNode(TemplateName)
            If Not node Is Nothing Then
                ' Dirty only when a node is actually removed; an unknown name leaves the flag
                ' alone.
                Manager_.MarkDirty = True
                ' RemoveChild succeeds because a bare name in SelectSingleNode returns a direct
                ' child of MyData.
                MyData.RemoveChild(node)
            End If
        End If
    End Sub


    '------------------------------------------------------
    'Name: GetTemplateNode
    'Purpose: Populate data inside the node
    'Inputs: Name of the tag, data
    'Outputs: populated node
    '-------------------------------------------------------
    Private Function GetTemplateNode(ByVal TemplateName As String, ByVal TemplateData As String) As XmlNode


        Dim xmlDoc As XmlDocument = Nothing
        Dim xNodeRet As XmlNode = Nothing
        Dim CompressedTemplate As String = "'"


        Dim output As TextWriter = New StringWriter()
        Dim writer As New XmlTextWriter(output)

        With writer
            .WriteStartDocument()
            .WriteStartElement(TemplateName)
            ' TemplateName must be a valid XML element name, since it becomes the tag and the
            ' output is reparsed by LoadXml below; XmlTextWriter escapes the compressed text as an
            ' attribute value.
            CompressedTemplate = Utils.GetCompressdString("COMPRESSION_KEY_PLACEHOLDER", TemplateData)
            .WriteAttributeString("CompressedTemplateRTF", CompressedTemplate)

            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With
        writer = Nothing

        xmlDoc = New XmlDocument
        xmlDoc.LoadXml(output.ToString)
        ' The returned node belongs to this throwaway document, which is why AppendOrReplaceNode
        ' imports it before inserting.
        xNodeRet = xmlDoc.SelectSingleNode(TemplateName)

        Return xNodeRet
    End Function

    '------------------------------------------------------
    'Name: AppendOrReplaceNode
    'Purpose: Append the node to the templates or replace the existing one
    'Inputs: populated node, name of the tag
    'Outputs: updated template data
    '-------------------------------------------------------
    Private Sub AppendOrReplaceNode(ByVal TemplateNode As Xml.XmlNode, ByVal TemplateName As String)
        Dim xmlDoc As XmlDocument = Nothing
        Dim xNodeRet As XmlNode = Nothing
        Dim CISOtherTemplateNode As XmlNode = Nothing

        If TemplateNode Is Nothing Then
            Exit Sub
        End If

        xmlDoc = New XmlDocument
        ' Works on a fresh copy of MyData so the imported node and the root share one owner
        ' document; any outside reference to the previous MyData node keeps pointing at the old
        ' tree.
        xmlDoc.LoadXml(MyData.OuterXml)
        With xmlDoc
            xNodeRet = .ImportNode(TemplateNode, True)
            CISOtherTemplateNode = .SelectSingleNode("CISOtherTemplates")
            ' GetElementsByTagName searches all descendants and only the first match is replaced;
            ' with no match the new node is appended as the last child.
            Dim OldCustNode As XmlNode = .GetElementsByTagName(TemplateName).Item(0)
            If OldCustNode Is Nothing Then
                CISOtherTemplateNode.AppendChild(xNodeRet)
            Else
                CISOtherTemplateNode.ReplaceChild(xNodeRet, OldCustNode)
            End If

        End With

        ' MyData now points into the new document.
        MyData = CISOtherTemplateNode
    End Sub


End Class
