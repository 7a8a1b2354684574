Imports System.Runtime.InteropServices
Imports System.IO

Public Class INIFile

    ''' <summary>
    ''' Path of the INI file, given to every kernel32 call below and opened directly by GetSections.
    ''' </summary>
    Private INIFileName As String

    Sub New(ByVal FileName As String)
        INIFileName = FileName
    End Sub

    ''' <summary>
    ''' Reads the file as plain text instead of asking the API, and returns an empty list when the
    ''' file is missing. Each trimmed line that starts with "[" gives the text up to its first "]",
    ''' so "  [Main] ; note" yields "Main" and "[Open" yields "Open". Duplicate headers are kept in
    ''' file order.
    ''' </summary>
    Public Function GetSections() As List(Of String)

        Dim glist As New List(Of String)()

        If Not File.Exists(INIFileName) Then Return glist

        Dim objReader As New StreamReader(INIFileName)

        Dim sline = ""

        While objReader.Peek >= 0

            sline = objReader.ReadLine()

            sline = sline.Trim

            If sline.StartsWith("[") Then
                glist.Add(sline.Substring(1).Split("]"c)(0))
            End If

        End While

        objReader.Close()

        Return glist

    End Function

    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        ' The key is written first, and then Flush pushes the cached file out to disk.
        WritePrivateProfileString(Section, Key, Value, INIFileName)
        Flush()
    End Sub

    Public Sub DeleteSection(ByVal Section As String)

        ' A null pointer as the section contents makes the API remove the whole section. No Flush
        ' follows here, unlike WriteString.
        WritePrivateProfileSection(Section, IntPtr.Zero, INIFileName)

    End Sub

    ''' <summary>
    ''' Uses a 256-character buffer, so longer values come back cut short. The empty default means a
    ''' missing key and an empty value both return a length of 0, and so both give Nothing;
    ''' otherwise Left keeps exactly the returned length.
    ''' </summary>
    Private Function GetString(ByVal Section As String, ByVal Key As String) As String
        Dim RetChars As New System.Text.StringBuilder(256)
        Dim RetLen As Integer
        RetLen = GetPrivateProfileString(Section, Key, "", RetChars, RetChars.Capacity, INIFileName)
        If RetLen > 0 Then
            Return Microsoft.VisualBasic.Left(RetChars.ToString, RetLen)
        Else
            Return Nothing
        End If
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetPrivateProfileString", SetLastError:=True)> _
    Private Shared Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    End Function

    <DllImport("kernel32.dll", EntryPoint:="WritePrivateProfileString", SetLastError:=True)> _
    Private Shared Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Boolean
    End Function
    <DllImport("kernel32.dll", EntryPoint:="WritePrivateProfileSection", SetLastError:=True)> _
        Private Shared Function WritePrivateProfileSection(ByVal lpAppName As String, ByVal lpString As IntPtr, ByVal lpFileName As String) As Boolean
    End Function
    Private Sub Flush()
        ' Zero for the section, key and value reaches the API as null pointers, which asks it to
        ' flush its cache for this file.
        FlushPrivateProfileString(0, 0, 0, INIFileName)
    End Sub
    ''' <summary>
    ''' Declared separately with Integer parameters against the ANSI entry point, so that literal
    ''' zeros can be passed where strings are expected.
    ''' </summary>
    Private Declare Function FlushPrivateProfileString _
        Lib "kernel32.dll" _
        Alias "WritePrivateProfileStringA" _
        (ByVal lpApplicationName As Integer, ByVal lpKeyName As Integer, ByVal lpString As Integer, ByVal lpFileName As String) _
        As Integer

End Class
