' Stand-in for Microsoft Word's interop assembly (Microsoft.Office.Interop.Word): Word is a host
' program that can't be had here. Only the members the suite calls, doing the plain work: Open
' reads the document's text (a .docx's paragraphs from word/document.xml, any other file as text),
' Document.Select selects it and Selection.Copy puts it on the clipboard as text.
Imports System.IO
Imports System.IO.Compression
Imports System.Xml

Public Class Application
    Public Property Visible As Boolean
    Public ReadOnly Property Documents As New Documents(Me)
    Public ReadOnly Property Selection As New Selection

    Public Sub Quit()
    End Sub
End Class

Public Class Documents
    Private ReadOnly App As Application

    Friend Sub New(ByVal App As Application)
        Me.App = App
    End Sub

    Public Function Open(ByVal FileName As Object) As Document
        Dim path As String = CStr(FileName)
        Dim doc As New Document
        doc.App = App
        If path.EndsWith(".docx", StringComparison.OrdinalIgnoreCase) Then
            doc.Text = ReadDocx(path)
        Else
            doc.Text = File.ReadAllText(path)
        End If
        Return doc
    End Function

    ' The text of each w:p of word/document.xml, one line per paragraph.
    Private Shared Function ReadDocx(ByVal path As String) As String
        Const w As String = "http://schemas.openxmlformats.org/wordprocessingml/2006/main"
        Dim xml As New XmlDocument
        Using zip As ZipArchive = ZipFile.OpenRead(path)
            Using s As Stream = zip.GetEntry("word/document.xml").Open()
                xml.Load(s)
            End Using
        End Using
        Dim lines As New List(Of String)
        For Each p As XmlElement In xml.GetElementsByTagName("p", w)
            Dim line As New System.Text.StringBuilder
            For Each n As XmlElement In p.GetElementsByTagName("*")
                If n.NamespaceURI <> w Then Continue For
                Select Case n.LocalName
                    Case "t" : line.Append(n.InnerText)
                    Case "tab" : line.Append(vbTab)
                    Case "br", "cr" : line.Append(vbLf)
                End Select
            Next
            lines.Add(line.ToString())
        Next
        Return String.Join(vbLf, lines)
    End Function
End Class

Public Class Document
    Friend App As Application
    Friend Text As String = ""

    Public Sub [Select]()
        App.Selection.Text = Text
    End Sub

    Public Sub Close()
    End Sub
End Class

Public Class Selection
    Friend Text As String = ""

    Public Sub Copy()
        System.Windows.Forms.Clipboard.SetText(Text)
    End Sub
End Class
