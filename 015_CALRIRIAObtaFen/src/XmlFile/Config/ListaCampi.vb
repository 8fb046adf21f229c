' Reads and rewrites an XML list of Campo entries, each with Nome, Colonna and Mostra child
' elements. GetListCampi loads the file, first opening a download dialog if it is missing, and
' returns one string array per entry. The SetListCampi overloads replace each entry's Mostra text,
' matched either by position in a list or by Nome in a hashtable, and save the file over itself.
' Option Compare Text makes the string comparisons case-insensitive.
Option Compare Text

Imports EvteRio.Windows.iGridLib
Imports System.Xml

Namespace XmlFile.Config
    Public Class ListaCampi

        Public Shared Function GetListCampi(ByVal XmlDoc As String) As List(Of Array)

            ' The dialog gets the last folder and the file name joined by a slash, so
            ' C:\cfg\Campi.xml gives cfg/Campi.xml. The Load below still throws if no file exists
            ' afterwards.
            If System.IO.File.Exists(XmlDoc) = False Then
                Dim dirPath As String = ""
                Dim nNumParts As Integer = XmlDoc.Split("\"c).Length
                dirPath = XmlDoc.Split("\"c)(nNumParts - 2) & "/" & XmlDoc.Split("\"c).Last

                Dim frm As New FrmDownLoadXmlFile(XmlDoc, dirPath)
                frm.ShowDialog()
                frm.Dispose()

            End If

            Dim doc As XDocument = XDocument.Load(XmlDoc)

            ' Descendants finds Campo elements at any depth. A missing child element yields
            ' Nothing, which the loop below handles.
            Dim query = doc.Descendants("Campo").[Select](Function(campi) New With {Key .NomeCampo = campi.Element("Nome"), Key .MostraCampo = campi.Element("Mostra"), Key .ColonnaCampo = campi.Element("Colonna")})

            Dim arrLista As New List(Of Array)

            For Each lista In query
                ' Four slots are allocated but only slots 0 (Nome), 1 (Colonna) and 2 (Mostra) are
                ' filled, all upper-cased.
                Dim arrNomePropieta(3) As String
                ' A Campo lacking Nome, Colonna or Mostra gets an empty string in that slot, so
                ' the entry keeps its place against the file order.
                Try
                    arrNomePropieta(0) = If(lista.NomeCampo Is Nothing, "", lista.NomeCampo.Value.ToUpper)
                    arrNomePropieta(1) = If(lista.ColonnaCampo Is Nothing, "", lista.ColonnaCampo.Value.ToUpper)
                    arrNomePropieta(2) = If(lista.MostraCampo Is Nothing, "", lista.MostraCampo.Value.ToUpper)
                    arrLista.Add(arrNomePropieta)
                Catch ex As Exception
                End Try
            Next lista

            Return arrLista

        End Function

        Public Shared Sub SetListCampi(ByVal XmlDoc As String, ByVal ListaCampi As List(Of Array))
            Dim xmlDocument As XmlDocument = New XmlDocument()
            xmlDocument.Load(XmlDoc)
            Dim xmlNode As XmlNode = xmlDocument.DocumentElement
            Dim XmlMal As XmlNode
            Dim NomeCampo As String = String.Empty
            Dim Mostra As String = String.Empty
            Dim Colonna As String = String.Empty
            Dim mycnt As Integer = 0
            ' Pairs each direct child of the root, in document order, with ListaCampi(mycnt), and
            ' writes that entry's trimmed slot-1 value into Mostra. The list therefore needs at
            ' least as many entries as the root has children. mycnt advances for every child, even
            ' one without Mostra.
            For Each xmlNode In xmlNode.ChildNodes
                For Each XmlMal In xmlNode.ChildNodes
                    If XmlMal.Name.ToUpper = "NOME" Then
                        NomeCampo = XmlMal.InnerText.ToUpper
                    End If
                    If XmlMal.Name.ToUpper = "MOSTRA" Then
                        Mostra = ListaCampi(mycnt)(1).ToString.Trim
                        XmlMal.InnerText = Mostra
                        NomeCampo = ""
                        Mostra = ""
                        Colonna = ""
                    End If
                Next XmlMal
                mycnt += 1
            Next xmlNode
            xmlDocument.Save(XmlDoc)
        End Sub
        Public Shared Sub SetListCampi(ByVal XmlDoc As String, ByVal ListaCampi As Hashtable)
            Dim xmlDocument As XmlDocument = New XmlDocument()
            xmlDocument.Load(XmlDoc)
            Dim xmlNode As XmlNode = xmlDocument.DocumentElement
            Dim XmlMal As XmlNode
            Dim NomeCampo As String = String.Empty
            Dim Mostra As String = String.Empty
            For Each xmlNode In xmlNode.ChildNodes
                For Each XmlMal In xmlNode.ChildNodes
                    If XmlMal.Name.ToUpper = "NOME" Then
                        NomeCampo = XmlMal.InnerText.ToUpper
                    End If
                    If XmlMal.Name.ToUpper = "MOSTRA" Then
                        ' The key is the upper-cased Nome read earlier in the same node, so Nome
                        ' must come before Mostra. A missing key returns Nothing, and ToString
                        ' then throws.
                        Mostra = ListaCampi(NomeCampo).ToString.Trim
                        XmlMal.InnerText = Mostra
                        NomeCampo = ""
                        Mostra = ""
                    End If
                Next XmlMal
            Next xmlNode
            xmlDocument.Save(XmlDoc)
        End Sub

    End Class
End Namespace
