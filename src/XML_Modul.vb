' Stores and reads one text value at the path /header/key in a small XML file. XML_Save creates
' the file through XML_New when Dir finds no such file, then loads it and overwrites every node on
' that path; when none exists, it makes the header the root element and appends the key under it.
' XML_Read returns the inner text of the first node on the path, or an empty string when the file
' or the node is absent. Header and key go into the XPath as given, so both must be valid element
' names.
Option Explicit On
Imports System.Xml


Module XML_Modul

    Private Function XML_New(ByVal FicheroToSave As String, ByVal Cabecera As String, ByVal CLave As String, ByVal Valor As String) As Boolean

        ' A blank name trims to an empty string, which sorts below a space, so no file is written
        ' and False is returned.
        If Trim(FicheroToSave) < " " Then
            XML_New = False
        Else
            Dim Escribe As System.Xml.XmlTextWriter = New System.Xml.XmlTextWriter(FicheroToSave, System.Text.Encoding.UTF8)

            Escribe.Formatting = Formatting.Indented

            Escribe.WriteStartElement(Cabecera)
            Escribe.WriteStartElement(CLave)
            Escribe.WriteString(Valor)
            Escribe.WriteEndElement()
            Escribe.WriteEndElement()
            Escribe.Flush()
            Escribe.Close()
            Escribe = Nothing

            XML_New = True
        End If

    End Function

    Public Function XML_Read(ByVal FicheroToRead As String, ByVal Cabecera As String, ByVal CLave As String) As String
        Dim XML_doc As New XmlDocument()
        Dim XML_NodeList As XmlNodeList
        Dim XML_MyNode As XmlNode

        If Dir(FicheroToRead, vbArchive) = "" Then
            Return ""
        Else
            XML_doc.Load(FicheroToRead)
            XML_NodeList = XML_doc.SelectNodes("/" & Cabecera & "/" & CLave)

            ' Returns on the first match, so with duplicate keys only the first one's text is
            ' read.
            For Each XML_MyNode In XML_NodeList
                Return XML_MyNode.InnerText
            Next
            Return ""
        End If

    End Function

    Public Function XML_Save(ByVal FicheroToSave As String, ByVal Cabecera As String, ByVal CLave As String, ByVal Valor As String) As Boolean
        Dim XML_doc As New XmlDocument()
        Dim XML_NodeList As XmlNodeList
        Dim XML_MyNode As XmlNode
        Dim Creado As Boolean = False

        If Dir(FicheroToSave, vbArchive) = "" Then
            XML_New(FicheroToSave, Cabecera, CLave, Valor)
        End If

        XML_doc.Load(FicheroToSave)
        XML_NodeList = XML_doc.SelectNodes("/" & Cabecera & "/" & CLave)

        ' Every node on the path gets the value, so duplicate keys stay equal.
        For Each XML_MyNode In XML_NodeList

            XML_MyNode.InnerText = Valor
            Creado = True
        Next

        If Creado Then
        Else
            XML_NodeList = XML_doc.SelectNodes("/" & Cabecera)
            For Each XML_MyNode In XML_NodeList
                Creado = True

            Next
            ' A file under another root takes this header as its root, so the key can be read back.
            If Creado = False Then
                XML_MyNode = XML_doc.CreateElement(Cabecera)
                ' The old root and everything under it are discarded here.
                XML_doc.ReplaceChild(XML_MyNode, XML_doc.DocumentElement)
            End If
            Creado = False
            XML_NodeList = XML_doc.SelectNodes("/" & Cabecera & "/" & CLave)
            For Each XML_MyNode In XML_NodeList
                Creado = True
            Next
            If Creado = False Then
                XML_MyNode = XML_doc.CreateElement(CLave)
                XML_MyNode.InnerText = Trim(Valor)
                ' The key is appended to the root, which is now the header.
                XML_doc.DocumentElement.AppendChild(XML_MyNode)
            End If
        End If
        XML_doc.Save(FicheroToSave)
        XML_Save = True

    End Function

End Module
