Imports KeyboardDriver
Imports Xunit

Public Class EncodingDriverTests

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test starts with an empty text file.
    ''' </summary>
    Public Sub New()
        NewText()
    End Sub

    <Fact>
    Public Sub TACE16DriverTypesOneCodePerLetter()
        Assert.Equal(ChrW(&HE201) & ChrW(&HE2A0) & ChrW(&HE2A2), TypeWith(New TAC_Tamil99, "akkq"))
    End Sub

    <Fact>
    Public Sub TAMDriverTypesThePrefixSignFirst()
        Assert.Equal(ChrW(170) & ChrW(232) & ChrW(163) & ChrW(8249) & ChrW(185), TypeWith(New TAM_Phonetic, "kompu"))
    End Sub

End Class
