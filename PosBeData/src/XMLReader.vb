' Reads and writes flat name/value settings files. Writexml puts a root element around one name
' element per entry, with the key in a setting attribute and the text in a child value element.
' Readxml walks that same layout back into a NameValueCollection. Both close their reader or
' writer in a Finally block.
Imports System.IO

Public Class XMLReader


    Public Function Readxml(ByVal XMLFileName As String) As System.Collections.Specialized.NameValueCollection
        'readxml reads in name/value xml file, where "setting" is the name; misc just doesn't store "root" in it
        'and where "value" is the value to store/retrieve as the setting

        'for just storing miscellaneous settings | returns a namevaluecollection
        Dim tmpSettings As New System.Collections.Specialized.NameValueCollection

        Dim Writer As New System.Xml.XmlTextReader(XMLFileName)
        Try
        Writer.XmlResolver = Nothing
        Writer.WhitespaceHandling = Xml.WhitespaceHandling.None

        ' With whitespace ignored, these two reads pass the XML declaration and the root start
        ' tag, so the loop's first Read lands on the first name element.
        Writer.Read()
        Writer.Read()
        Do While Not Writer.EOF
            Dim setting As String
            Dim value As String
            Writer.Read()
            ' ReadElementString leaves the reader on the closing name tag, so the next Read
            ' reaches either another entry or the root end tag, which stops the loop.
            If Not Writer.IsStartElement() = True Then
                Exit Do
            End If
            setting = Writer.GetAttribute("setting")
            Writer.Read()
            value = Writer.ReadElementString("value")
            ' If a setting name repeats, NameValueCollection.Add keeps both values under that key
            ' instead of replacing the first.
            tmpSettings.Add(setting, value)
        Loop
        Finally
        Writer.Close()
        End Try

        Return tmpSettings

    End Function

    Public Sub Writexml(ByVal Settings As System.Collections.Specialized.NameValueCollection, ByVal XMLFileName As String, ByVal startElement As String)

        Dim Writer As New System.Xml.XmlTextWriter(XMLFileName, System.Text.Encoding.UTF8)
        Try
        Writer.Formatting = Xml.Formatting.Indented
        Writer.WriteStartDocument()

        Writer.WriteStartElement(startElement)
        For i = 0 To Settings.Count - 1
            Writer.WriteStartElement("name")
            Writer.WriteAttributeString("setting", Settings.Keys(i).ToString)
            Writer.WriteStartElement("value")
            Writer.WriteValue(Settings(i).ToString)
            Writer.WriteEndElement()
            Writer.WriteEndElement()
        Next
        Writer.WriteFullEndElement()
        Finally
        Writer.Close()
        End Try

    End Sub
End Class
