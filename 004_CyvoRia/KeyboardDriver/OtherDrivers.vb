''' <summary>
''' The encodings the TACE16 and TAM drivers type in, from the tables Maatri (005) converts with.
''' A sign still waiting for its consonant is typed without its place holder.
''' </summary>
Friend Module Encodings

    Private Maatri As frmMaatri

    ''' <summary>TACE16: one private-use code point per letter.</summary>
    Friend Function ToTACE16(ByVal Word As String) As String
        Word = Word.Replace(Pending, "")
        If Word = "" Then Return ""
        If Maatri Is Nothing Then Maatri = New frmMaatri
        Return Maatri.TACE16(Word)
    End Function

    ''' <summary>TAM font codes; a prefix sign's code comes before its consonant's.</summary>
    Friend Function ToTAM(ByVal Word As String) As String
        Return Tam.TamConversion.UnicodetoTam(Word.Replace(Pending, ""))
    End Function

End Module

''' <summary>Phonetic layout, typing TACE16.</summary>
Public Class TAC_Phonetic
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New PhoneticLayout, AddressOf ToTACE16)
    End Sub
End Class

''' <summary>Typewriter layout, typing TACE16.</summary>
Public Class TAC_Typewriter
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New TypewriterLayout(False), AddressOf ToTACE16)
    End Sub
End Class

''' <summary>Typewriter layout with the pulli after the consonant, typing TACE16.</summary>
Public Class TAC_TWAfterPulli
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New TypewriterLayout(True), AddressOf ToTACE16)
    End Sub
End Class

''' <summary>Tamil99 layout, typing TACE16.</summary>
Public Class TAC_Tamil99
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New Tamil99Layout, AddressOf ToTACE16)
    End Sub
End Class

''' <summary>Phonetic layout, typing TAM.</summary>
Public Class TAM_Phonetic
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New PhoneticLayout, AddressOf ToTAM)
    End Sub
End Class

''' <summary>Typewriter layout, typing TAM.</summary>
Public Class TAM_Typewriter
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New TypewriterLayout(False), AddressOf ToTAM)
    End Sub
End Class

''' <summary>Typewriter layout with the pulli after the consonant, typing TAM.</summary>
Public Class TAM_TWAfterPulli
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New TypewriterLayout(True), AddressOf ToTAM)
    End Sub
End Class

''' <summary>Tamil99 layout, typing TAM.</summary>
Public Class TAM_Tamil99
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New Tamil99Layout, AddressOf ToTAM)
    End Sub
End Class
