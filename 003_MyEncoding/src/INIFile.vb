Imports System.Runtime.InteropServices
Imports System.Text
Imports System.IO


Public Class INIFile


    ' 定义INI文件的名称
    ' 这个是导出API函数的调用定义
    Private INIFileName As String

    '读取字符串变量的值(windows API)
    <DllImport("kernel32.dll", EntryPoint:="GetPrivateProfileString", SetLastError:=True)>
    Private Shared Function GetPrivateProfileString(ByVal lpAppName As String, ByVal _
            lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As _
            StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    End Function

    'iFileName : 指定从哪个.ini文件中取数据
    'lpApplicationName: 检索段落名，大小设置为nSize
    'lpKeyName: 从指定的段落中去检索相关的value，存储到lpReturnedString中，最大不超过nSize
    'lpDefault: 如果指定的key不存在，那么就用此默认值来替代
    'Return： 如果获取成功，则为获取到的字符串长度；否则返回0，则需要去调用 GetLastError 来查看错误码

    '改变字符串变量的值(windows API)
    <DllImport("kernel32.dll", EntryPoint:="WritePrivateProfileString", SetLastError:=True)>
    Private Shared Function WritePrivateProfileString(ByVal lpAppName As String, ByVal _
            lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Boolean
    End Function

    'lpAppName: 要被写入的段落名，如果该段落不存在，则被创建；如果段落已存在，则之前的内容被该字符串取代，也就是段落内容会被覆盖:)
    'lpKeyName： 要被写入的的键名，如果该键不存在，则被创建；如果该键已存在，则覆盖之前的内容
    'lpString: 要被写入的的值，不管是段落，还是key，长度都必须要小于65535；该值系统【不会】进行NULL检测
    'return: 如果操作成功，则为true，否则为false. 如果需要获取错误码，则可调用GetLastError函数
    'WritePrivateProfileString --- 你可以把之前的值直接覆盖，因为这个不会自动去判断是否覆盖，具有幂等性

    '用来删除某字符串
    <DllImport("kernel32.dll", EntryPoint:="WritePrivateProfileSection", SetLastError:=True)>
    Private Shared Function WritePrivateProfileSection(ByVal lpAppName As String, _
    ByVal lpString As IntPtr, ByVal lpFileName As String) As Boolean
    End Function

    'lpAppName: 指定要被删除的段落名。如果该段落不存在，则函数执行失败
    'lpString: 通常，设置为NULL构造如果该段落不存在，则函数执行失败
    'return: 如果函数调用成功，则为true
    'If a preexisting profile is opened with write access, and WritePrivateProfileString call is the first write call, the content of the system file will be flushed to the disk. This occurs when your program opens and writes to a profile for the first time.
    'WritePrivateProfileSection  --> can erase the section(like the form text,just a conception for your can well understand IniAppName,Key,Value)
    'GetPrivateProfileString --> get section 、key and value(your can write in the code, and after you run the will create the text).
    'WritePrivateProfileString --> You can add section,key and value to your [ini] file.

    Private Declare Function FlushPrivateProfileString Lib "kernel32.dll" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As Integer, _
        ByVal lpKeyName As Integer, ByVal lpString As Integer, ByVal lpFileName As String) As Integer

    ' 初始化构造函数
    Public Sub New(ByVal FileName As String)
        INIFileName = FileName
    End Sub

    '返回节点的字符串表
    Public Function GetSections() As List(Of String)
        Dim sections As New List(Of String)
        ' A missing file yields an empty list rather than an error.
        If Not File.Exists(INIFileName) Then
            Return sections
        End If

        '打开文件，进行读取,不断地从Ini文件中读取行
        Using reader As New StreamReader(INIFileName)
            Do While reader.Peek() >= 0
                '得到行，修整它，检测区域
                Dim line As String = reader.ReadLine().Trim()
                ' Any trimmed line starting with a bracket counts as a section. Its name runs up to
                ' the closing bracket, so "[Main] ;note" gives "Main".
                If line.StartsWith("[") Then
                    '截断中括号[]的部分
                    sections.Add(line.Substring(1).Split("]"c)(0))
                End If
            Loop
        End Using

        Return sections
    End Function

    '写字符串
    Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
        '写 inifile 字符串
        'section  要写入的段落名
        'key  要写入的key
        'value  要写入的值
        WritePrivateProfileString(Section, Key, Value, INIFileName)
        ' Flushing after every write puts the new value on disk before the method returns.
        Flush()
    End Sub

    '删除段落
    Public Sub DeleteSection(ByVal Section As String)
        ' A null value pointer removes the named section together with all of its keys.
        WritePrivateProfileSection(Section, IntPtr.Zero, INIFileName)
    End Sub

    '读字符串
    Private Function GetString(ByVal Section As String, ByVal Key As String) As String
        Dim RtnSize As Integer
        Dim TmpStr As New StringBuilder(256)

        ' The empty default means an absent key and an empty value both return 0 and come back as
        ' Nothing. Values longer than 255 characters are cut to fit the 256 buffer.
        RtnSize = GetPrivateProfileString(Section, Key, "", TmpStr, TmpStr.Capacity, INIFileName)
        If RtnSize > 0 Then
            ' This keeps only the returned count of characters.
            Return Left(TmpStr.ToString, RtnSize)
        Else
            Return Nothing
        End If
    End Function

    Private Sub Flush()
        ' Passing zero for section, key and value makes the ANSI call flush its cached copy of the
        ' file to disk without changing any entry.
        FlushPrivateProfileString(0, 0, 0, INIFileName)
    End Sub

End Class
