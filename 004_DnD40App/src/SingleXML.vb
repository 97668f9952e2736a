' Saves and loads one character's hit point and healing surge values between the main form's text
' boxes and an XML file. Export writes a Characters root holding a single Character element with a
' Name attribute, HP and HealingSurges elements carrying their values as attributes, and a History
' element with the history text. Import walks the elements in document order and fills an
' eight-slot list for each Character, then hands the first list to the form's CharacterSet. Import
' places each value by the order in which Export writes the elements.
Imports System.Xml


Public Class SingleXML
    Public Shared Sub Export(ByVal filename As String)

        ' Passing Nothing for the encoding gives UTF-8 output.
        Dim writer As New XmlTextWriter(filename, Nothing)

        writer.Formatting = Formatting.Indented
        writer.Namespaces = True
        writer.Indentation = 4

        ' False writes the declaration with standalone="no".
        writer.WriteStartDocument(False)


        writer.WriteStartElement("Characters")

        writer.WriteStartElement("Character")
        writer.WriteAttributeString("Name", frmMain.tbxName.Text)

        '*** HP STUFF
        writer.WriteStartElement("HP")
        writer.WriteAttributeString("Total", frmMain.tbxHPTotal.Text)
        writer.WriteAttributeString("Current", frmMain.tbxHPCurr.Text)
        writer.WriteAttributeString("Temp", frmMain.tbxHPTemp.Text)
        writer.WriteEndElement() '<--HP

        writer.WriteStartElement("HealingSurges")
        writer.WriteAttributeString("Total", frmMain.tbxSurgesTotal.Text)
        writer.WriteAttributeString("HealVal", frmMain.tbxHPSurgesVal.Text)
        writer.WriteAttributeString("Remaining", frmMain.tbxSurgesLeft.Text)
        writer.WriteEndElement() '<--Surges


        writer.WriteStartElement("History")
        ' WriteString escapes characters such as < and & in the history text.
        writer.WriteString(frmMain.tbxHPHistory.Text)
        writer.WriteEndElement() '<--History

        writer.WriteEndElement() '<--character

        writer.WriteEndElement() '<--characters

        writer.WriteEndDocument()
        writer.Flush()
        writer.Close()


    End Sub

    Public Shared Sub Import(ByVal filename As String)

        Dim XMLReader As New XmlTextReader(filename)
        Dim listArray As ArrayList
        Dim idxChar, idxList As Integer

        ' With no resolver, the reader does not fetch external DTDs or entities.
        XMLReader.XmlResolver = Nothing

        listArray = New ArrayList
        idxChar = 0 : idxList = 0

        Try
            While XMLReader.Read()

                If XMLReader.NodeType = Xml.XmlNodeType.Element Then
                    Select Case XMLReader.Name

                        Case Is = "Character"
                            ' Slots are filled in order: 0 name, 1 to 3 HP Total, Current and
                            ' Temp, 4 to 6 surge Total, HealVal and Remaining, 7 history.
                            listArray.Add(New ArrayList(New Object(7) {}))
                            ' GetAttribute returns Nothing for a missing attribute, so that slot
                            ' stays Nothing.
                            listArray(idxChar)(idxList) = XMLReader.GetAttribute("Name")
                            idxList += 1

                        Case Is = "HP"
                            ' An HP element before any Character indexes a list that does not
                            ' exist yet and throws, which the Catch reports.
                            listArray(idxChar)(idxList) = XMLReader.GetAttribute("Total")
                            idxList += 1
                            listArray(idxChar)(idxList) = XMLReader.GetAttribute("Current")
                            idxList += 1
                            listArray(idxChar)(idxList) = XMLReader.GetAttribute("Temp")
                            idxList += 1

                        Case Is = "HealingSurges"
                            listArray(idxChar)(idxList) = XMLReader.GetAttribute("Total")
                            idxList += 1
                            listArray(idxChar)(idxList) = XMLReader.GetAttribute("HealVal")
                            idxList += 1
                            listArray(idxChar)(idxList) = XMLReader.GetAttribute("Remaining")
                            idxList += 1

                        Case Is = "History"
                            ' ReadString returns the element's text content.
                            listArray(idxChar)(idxList) = XMLReader.ReadString
                            ' History ends a Character; the next one starts a new list.
                            idxChar += 1
                            idxList = 0

                    End Select

                End If

            End While

            ' The form shows the first Character read.
            frmMain.CharacterSet(listArray(0))

        Catch ex As Exception
            ' A file with no Character element also ends up here, because listArray(0) throws.
            MsgBox("XML Import Failed:" & vbNewLine & ex.Message, MsgBoxStyle.Information, "XML Error")
        End Try
        ' Close releases the file, after a failure too.
        XMLReader.Close()

    End Sub
End Class
