''' <summary>Phonetic layout, typing Unicode.</summary>
Public Class U_Phonetic
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New PhoneticLayout, Function(Word) Word)
    End Sub
End Class

''' <summary>Typewriter layout (pulli typed before the consonant), typing Unicode.</summary>
Public Class U_Typewriter
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New TypewriterLayout(False), Function(Word) Word)
    End Sub
End Class

''' <summary>Typewriter layout with the pulli typed after the consonant, typing Unicode.</summary>
Public Class U_Typewriter_AfterPulli
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New TypewriterLayout(True), Function(Word) Word)
    End Sub
End Class

''' <summary>Tamil99 layout, typing Unicode.</summary>
Public Class U_Tamil99
    Inherits TamilDriver
    Public Sub New()
        MyBase.New(New Tamil99Layout, Function(Word) Word)
    End Sub
End Class
