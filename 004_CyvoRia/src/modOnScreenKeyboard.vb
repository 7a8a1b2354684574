''' <summary>
''' The on-screen keyboard that is open, shared by frmStartScreen, frmKeyboard and frmeeZeeTamil:
''' 0 none, 1 Phonetic, 2 Typewriter and 3 Tamil99 (the layouts of frmKeyboard), 10 eeZee Tamil.
''' </summary>
Public Module modOnScreenKeyboard

    Public OnScreenKeyboard As Byte = 0

    Public Enum KeyboardType As Byte
        eeZeeTamil = 10
    End Enum

End Module
