Imports KeyboardDriver
Imports Xunit

Public Class UnicodeDriverTests

    Public Sub New()
        NewText()
    End Sub

    <Fact>
    Public Sub PhoneticBackspaceTakesBackTheLastKey()
        ' The file is not cleared between the two sessions, so the second assert expects கா
        ' followed by what kai and a backspace leave behind: க.
        Assert.Equal("கா", TypeWith(New U_Phonetic, "kaa"))
        Dim Driver As New U_Phonetic
        Driver.InstallHook()
        TypeKeys("kai")
        Press(Keys.Back)
        Driver.RemoveHook()
        Assert.Equal("காக", Typed())
    End Sub

    <Fact>
    Public Sub TypewriterTakesSignsAndPulliBeforeTheConsonant()
        Assert.Equal("கொம்பு", TypeWith(New U_Typewriter, "bfh;kg%"))
    End Sub

    <Fact>
    Public Sub TypewriterAfterPulliTakesThePulliAfter()
        Assert.Equal("கொம்பு", TypeWith(New U_Typewriter_AfterPulli, "bfhk;g%"))
    End Sub

    <Fact>
    Public Sub Tamil99PutsThePulliOnADoubledConsonant()
        Assert.Equal("அம்மா நந்தி", TypeWith(New U_Tamil99, "akkq ;a;ls"))
    End Sub

    <Fact>
    Public Sub AutoCorrectTurnsALoneSignIntoItsVowel()
        Assert.Equal("ஆ", TypeWith(New U_Typewriter, "mh"))
        ' The text is cleared so the second assert reads only the run with AutoCorrect off.
        NewText()
        Assert.Equal("அா", TypeWith(New U_Typewriter With {.AutoCorrect = False}, "mh"))
    End Sub

    <Fact>
    Public Sub TamNUMTypesTamilNumeralsFromTheNumberPad()
        Dim Driver As New U_Phonetic With {.TamNUM = True}
        Driver.InstallHook()
        Press(Keys.NumPad1)
        Press(Keys.NumPad0)
        Driver.RemoveHook()
        Assert.Equal("௧௦", Typed())
    End Sub

    <Fact>
    Public Sub HotKeySwitchesToEnglishAndBack()
        Dim Driver As New U_Phonetic With {.EnableHotKey = True, .Ctrl = True, .Shift = True, .vKey = Keys.F12, .ShowOption = 0}
        Driver.InstallHook()
        Try
            ' Each pass types a and then presses Ctrl+Shift+F12, which toggles the language. That
            ' gives Tamil, English, Tamil: அ a அ.
            For i As Integer = 1 To 3
                TypeKeys("a")
                KeyDown(&H11, True)
                Press(Keys.F12, True)
                KeyDown(&H11, False)
            Next
        Finally
            Driver.RemoveHook()
        End Try
        Assert.Equal("அaஅ", Typed())
    End Sub

    <Fact>
    Public Sub RemoveHookLeavesKeysAlone()
        Assert.Equal("அ", TypeWith(New U_Tamil99, "a"))
        ' Once the hook is removed, the a is typed unchanged and added after the அ already in the
        ' file.
        TypeKeys("a")
        Assert.Equal("அa", Typed())
    End Sub

End Class
