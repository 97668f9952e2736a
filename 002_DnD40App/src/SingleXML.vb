' Saves the character shown on frmMain to an indented XML file and loads such files back into a
' shared grid of strings. Export reads the main form's text boxes and writes one Character element
' holding HP, HealingSurges and History children. Import walks the file with a forward-only reader
' and fills one grid row per Character, in the same element order Export writes. CopyArray then
' pushes the whole grid into frmMain.aCharDetails.
Imports System.Xml
Imports System.Windows.Forms

Public Class SingleXML
    ''' <summary>
    ''' Bounds are inclusive, so the grid is 21 rows by 8 columns: column 0 is the name, 1 to 3 are
    ''' HP total, current and temp, 4 to 6 are surge total, heal value and remaining, and 7 is the
    ''' history.
    ''' </summary>
    Public Shared CharacterDetails(20, 7) As String
    Public Shared Sub Export(ByVal filename As String)
        Dim writer As New XmlTextWriter(filename, Nothing)
        writer.Formatting = Formatting.Indented
        writer.Namespaces = True
        writer.Indentation = 4
        writer.WriteStartDocument(False)
        writer.WriteStartElement("Characters")
        writer.WriteStartElement("Character")
        writer.WriteAttributeString("Name", frmMain.tbxName.Text)
        writer.WriteStartElement("HP")
        writer.WriteAttributeString("Total", frmMain.tbxHPTotal.Text)
        writer.WriteAttributeString("Current", frmMain.tbxHPCurr.Text)
        writer.WriteAttributeString("Temp", frmMain.tbxHPTemp.Text)
        writer.WriteEndElement()
        writer.WriteStartElement("HealingSurges")
        writer.WriteAttributeString("Total", frmMain.tbxSurgesTotal.Text)
        writer.WriteAttributeString("HealVal", frmMain.tbxHPSurgesVal.Text)
        writer.WriteAttributeString("Remaining", frmMain.tbxSurgesLeft.Text)
        writer.WriteEndElement()
        writer.WriteStartElement("History")
        ' Each export puts a line with the current date and time in front of the history text, so
        ' the stored history gains one stamp per save.
        writer.WriteString("DATE: " & (Date.Now).ToString & vbNewLine & frmMain.tbxHPHistory.Text)
        writer.WriteEndElement()
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Flush()
        writer.Close()
    End Sub
    Public Shared Sub Import(ByVal filename As String)
        Dim reader As New XmlTextReader(filename)
        ' With no resolver set, external resources referenced by the file are not fetched.
        reader.XmlResolver = Nothing
        Dim i As Integer = 0, j As Integer = 0
        'i = row
        'j = col
        Try
            ' Cleared first, so no rows are left over from an earlier import.
            ReDim CharacterDetails(20, 7)
            While reader.Read
                ' Only element start nodes are handled here. Text and end nodes are skipped,
                ' except the History text, which ReadString consumes directly.
                Select Case reader.NodeType
                    Case XmlNodeType.Element
                        Select Case reader.Name
                            Case Is = "Character"
                                CharacterDetails(i, j) = reader.GetAttribute("Name").ToString
                                j += 1
                            Case Is = "HP"
                                CharacterDetails(i, j) = reader.GetAttribute("Total").ToString
                                j += 1
                                CharacterDetails(i, j) = reader.GetAttribute("Current").ToString
                                j += 1
                                CharacterDetails(i, j) = reader.GetAttribute("Temp").ToString
                                j += 1
                            Case Is = "HealingSurges"
                                CharacterDetails(i, j) = reader.GetAttribute("Total").ToString
                                j += 1
                                CharacterDetails(i, j) = reader.GetAttribute("HealVal").ToString
                                j += 1
                                CharacterDetails(i, j) = reader.GetAttribute("Remaining").ToString
                                j += 1
                            Case Is = "History"
                                ' History closes the row: i moves to the next character and j
                                ' resets to 0. Import therefore depends on History coming after HP
                                ' and HealingSurges, which is the order Export writes them in.
                                CharacterDetails(i, j) = reader.ReadString
                                i += 1
                                j = 0
                        End Select

                End Select
            End While
            ' This is reached only when the whole file parsed. On any exception, a message is
            ' shown instead and the form's array keeps its previous contents.
            CopyArray()
        Catch ex As Exception
            MsgBox("XML Import Failed:" & vbNewLine & ex.Message, MsgBoxStyle.Information, "XML Error")
        End Try
        reader.Close()
    End Sub 'Imports XML FILES
    Private Shared Sub CopyArray()
        'Bad implementation, must be done this way due to vbMERGE
        'does not seem to work on arrays.
        'copies ARRAY into Form Global array (prime)
        For i As Integer = 0 To 20
            For Z As Integer = 0 To 7
                frmMain.aCharDetails(i, Z) = CharacterDetails(i, Z)
            Next
        Next
    End Sub
End Class
