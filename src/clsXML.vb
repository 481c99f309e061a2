Imports System.Xml
Imports System.IO

Public Class clsXML
    ''' <summary>
    ''' Path of the settings file; each method uses it as set, so it must be assigned before any of
    ''' them.
    ''' </summary>
    Private strFilename As String = ""

    Public Sub Delete()
        If File.Exists(Filename) = True Then
            File.Delete(strFilename)
        End If
    End Sub

    Public Sub Create()
        Dim oStreamWriter As System.IO.StreamWriter

        Try
            If File.Exists(Filename) = False Then
                ' The skeleton is written only when the file is missing, so an existing file is
                ' never reset; any error here is swallowed.
                oStreamWriter = New StreamWriter(File.Open(Filename, FileMode.Create))
                oStreamWriter.WriteLine("<?xml version=""1.0"" encoding=""utf-8""?>")
                oStreamWriter.WriteLine("<Configuration>")
                oStreamWriter.WriteLine("</Configuration>")
                oStreamWriter.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Property Filename() As String
        Get
            Return strFilename
        End Get
        Set(ByVal Value As String)
            strFilename = Value
        End Set
    End Property

    Public Function Read(ByVal strSection As String, ByVal strSetting As String, ByVal strDefault As String) As String
        Dim oXMLDoc As New XmlDocument
        Dim oXMLReadNode As XmlNode
        Dim strValue As String

        Try
            ' Create runs first so a missing file becomes an empty Configuration and the lookup
            ' simply falls back to strDefault.
            Create()
            oXMLDoc.Load(Filename)
            ' For section Main and setting Path the query is
            ' /Configuration/Main/Setting[@Name="Path"]; the first match wins.
            oXMLReadNode = oXMLDoc.DocumentElement.SelectSingleNode("/Configuration/" & strSection & "/Setting[@Name=""" & strSetting & """]")

            If Not oXMLReadNode Is Nothing Then
                strValue = oXMLReadNode.Attributes.GetNamedItem("Value").Value
                Return strValue
            Else
                Return strDefault
            End If

        Catch ex As Exception
            Return strDefault
        End Try

    End Function

    Public Sub Write(ByVal strSection As String, ByVal strSetting As String, ByVal strValue As String)
        Dim oXMLDoc As New XmlDocument
        Dim oXMLElement As XmlElement
        Dim oSectionNode As XmlNode

        Try
            Create()
            oXMLDoc.Load(Filename)
            oXMLElement = oXMLDoc.DocumentElement.SelectSingleNode("/Configuration/" & strSection & "/Setting[@Name=""" & strSetting & """]")

            If Not oXMLElement Is Nothing Then
                oXMLElement.Attributes.GetNamedItem("Value").Value = strValue
            Else
                oXMLElement = oXMLDoc.CreateElement("Setting")
                oXMLElement.SetAttribute("Name", strSetting)
                oXMLElement.SetAttribute("Value", strValue)

                ' A missing section element is created under Configuration and looked up again
                ' before the new Setting is appended, so writing Path into Main on an empty file
                ' yields Configuration/Main/Setting with Name and Value attributes.
                oSectionNode = oXMLDoc.DocumentElement.SelectSingleNode("/Configuration/" & strSection)
                If Not oSectionNode Is Nothing Then
                    oSectionNode.AppendChild(oXMLElement)
                Else
                    Try
                        oSectionNode = oXMLDoc.DocumentElement.SelectSingleNode("/Configuration")
                        oSectionNode.AppendChild(oXMLDoc.CreateElement(strSection))
                        oSectionNode = oXMLDoc.DocumentElement.SelectSingleNode("/Configuration/" & strSection)
                        oSectionNode.AppendChild(oXMLElement)
                    Catch ex As Exception
                        ' If building the section fails, the method leaves before Save, so the
                        ' file stays unchanged.
                        Exit Sub
                    End Try
                End If

            End If

            ' Nothing reaches disk until this Save, and errors anywhere, including here, are
            ' swallowed without notice.
            oXMLDoc.Save(Filename)

        Catch ex As Exception

        End Try

    End Sub

End Class
