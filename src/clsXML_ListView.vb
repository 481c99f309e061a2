Imports System.Xml
Imports System.IO

''' <summary>
''' Reads and writes the rows of a ListView as a list file: the .fsl lists, programs.fsp and
''' directories.fsd. Each Item holds its text and subitems as SubItem elements, in column order.
''' </summary>
Public Class clsXML_ListView
    Private strFilename As String = ""
    Private lstvList As ListView

    Public Property Filename() As String
        Get
            Return strFilename
        End Get
        Set(ByVal Value As String)
            strFilename = Value
        End Set
    End Property

    Public Property List() As ListView
        Get
            Return lstvList
        End Get
        Set(ByVal Value As ListView)
            lstvList = Value
        End Set
    End Property

    Public Sub Write()
        Dim oXMLDoc As New XmlDocument
        Dim oXMLItem As XmlElement
        Dim oXMLSubItem As XmlElement

        oXMLDoc.AppendChild(oXMLDoc.CreateXmlDeclaration("1.0", "utf-8", Nothing))
        oXMLDoc.AppendChild(oXMLDoc.CreateElement("List"))

        For Each oItem As ListViewItem In lstvList.Items
            oXMLItem = oXMLDoc.CreateElement("Item")
            For Each oSubItem As ListViewItem.ListViewSubItem In oItem.SubItems
                oXMLSubItem = oXMLDoc.CreateElement("SubItem")
                oXMLSubItem.SetAttribute("Value", oSubItem.Text)
                oXMLItem.AppendChild(oXMLSubItem)
            Next
            oXMLDoc.DocumentElement.AppendChild(oXMLItem)
        Next

        oXMLDoc.Save(strFilename)
    End Sub

    ''' <summary>
    ''' Adds the rows of the file after those already in the list. nKind is the kind of list and
    ''' the image index of its rows: 0 secure files, 1 directories, 2 programs. With bAppend False
    ''' the list is emptied first.
    ''' </summary>
    Public Sub Read(ByVal nKind As Integer, ByVal bAppend As Boolean)
        Dim oXMLDoc As New XmlDocument
        Dim oItem As ListViewItem

        oXMLDoc.Load(strFilename)
        If Not bAppend Then lstvList.Items.Clear()

        For Each oXMLItem As XmlNode In oXMLDoc.DocumentElement.SelectNodes("Item")
            oItem = Nothing
            For Each oXMLSubItem As XmlNode In oXMLItem.SelectNodes("SubItem")
                If oItem Is Nothing Then
                    oItem = lstvList.Items.Add(oXMLSubItem.Attributes("Value").Value, nKind)
                Else
                    oItem.SubItems.Add(oXMLSubItem.Attributes("Value").Value)
                End If
            Next
        Next
    End Sub

End Class
