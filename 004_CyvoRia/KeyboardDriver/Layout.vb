''' <summary>
''' A keyboard layout: what each key gives, and the Unicode text of a word typed as a run of keys.
''' The text is worked out again from all of the word's keys on every key, so a key may change what
''' the keys before it gave (phonetic "k" then "a", Tamil99's automatic pulli).
''' </summary>
Friend MustInherit Class Layout

    ''' <summary>
    ''' What the key that types Ch on an English keyboard gives here, or Nothing for a key this
    ''' layout leaves to English.
    ''' </summary>
    Friend MustOverride Function KeyText(ByVal Ch As Char) As String

    Friend MustOverride Function Render(ByVal Keys As List(Of String), ByVal AutoCorrect As Boolean) As String

    ''' <summary>Reads a layout table written as pairs of key and text, separated by spaces.</summary>
    Protected Shared Function Table(ByVal Pairs As String) As Dictionary(Of Char, String)
        Dim Map As New Dictionary(Of Char, String)
        Dim Items() As String = Pairs.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        For i As Integer = 0 To Items.Length - 2 Step 2
            Map(Items(i)(0)) = Items(i + 1)
        Next
        Return Map
    End Function

End Class

''' <summary>
''' Phonetic: Tamil typed as its Latin transliteration. A consonant comes with the pulli, and a
''' vowel typed after it takes the pulli's place as its sign ("k" க், "ka" க, "kaa" கா; "ammaa"
''' அம்மா). Long vowels are doubled or capital; ai, au; ng ங, nj ஞ, th த, N ண, n ன (ந at the start
''' of a word), w ந, nth ந்த, L ள, R ற, z/zh ழ, S ஸ, sh ஷ, j ஜ, h ஹ, x க்ஷ, q ஃ. A capital letter
''' with no meaning of its own types as its small letter.
''' </summary>
Friend Class PhoneticLayout
    Inherits Layout

    Private Shared ReadOnly Letters As New Dictionary(Of String, String) From {
        {"a", "அ"}, {"aa", "ஆ"}, {"A", "ஆ"}, {"i", "இ"}, {"ii", "ஈ"}, {"I", "ஈ"}, {"u", "உ"}, {"uu", "ஊ"},
        {"U", "ஊ"}, {"e", "எ"}, {"ee", "ஏ"}, {"E", "ஏ"}, {"ai", "ஐ"}, {"o", "ஒ"}, {"oo", "ஓ"}, {"O", "ஓ"},
        {"au", "ஔ"},
        {"k", "க"}, {"g", "க"}, {"ng", "ங"}, {"c", "ச"}, {"ch", "ச"}, {"s", "ச"}, {"nj", "ஞ"}, {"t", "ட"},
        {"d", "ட"}, {"N", "ண"}, {"th", "த"}, {"dh", "த"}, {"w", "ந"}, {"n", "ன"}, {"nth", "ந்த"},
        {"p", "ப"}, {"b", "ப"}, {"f", "ப"}, {"m", "ம"}, {"y", "ய"}, {"r", "ர"}, {"l", "ல"}, {"v", "வ"},
        {"z", "ழ"}, {"zh", "ழ"}, {"L", "ள"}, {"R", "ற"}, {"j", "ஜ"}, {"S", "ஸ"}, {"sh", "ஷ"}, {"h", "ஹ"},
        {"x", "க்ஷ"}, {"q", "ஃ"}}

    Friend Overrides Function KeyText(ByVal Ch As Char) As String
        If (Ch >= "a"c AndAlso Ch <= "z"c) OrElse (Ch >= "A"c AndAlso Ch <= "Z"c) Then Return Ch.ToString
        Return Nothing
    End Function

    Friend Overrides Function Render(ByVal Keys As List(Of String), ByVal AutoCorrect As Boolean) As String
        Dim Latin As String = String.Join("", Keys)
        Dim Word As New System.Text.StringBuilder
        Dim AfterConsonant As Boolean = False
        Dim i As Integer = 0
        While i < Latin.Length
            ' The longest run of keys that spells one letter.
            Dim Len As Integer = Math.Min(3, Latin.Length - i)
            Dim Tamil As String = Nothing
            While Len > 0
                If Letters.TryGetValue(Latin.Substring(i, Len), Tamil) Then Exit While
                If Len = 1 AndAlso Letters.TryGetValue(Latin.Substring(i, 1).ToLower, Tamil) Then Exit While
                Len -= 1
            End While
            If Tamil = "ன" AndAlso i = 0 Then Tamil = "ந"
            If IsVowel(Tamil) Then
                If AfterConsonant Then
                    Word.Length -= 1
                    Word.Append(SignOf(Tamil))
                Else
                    Word.Append(Tamil)
                End If
                AfterConsonant = False
            ElseIf IsConsonant(Tamil(0)) Then
                Word.Append(Tamil).Append(Pulli)
                AfterConsonant = True
            Else
                Word.Append(Tamil)
                AfterConsonant = False
            End If
            i += Len
        End While
        Return Word.ToString
    End Function

End Class

''' <summary>
''' The Tamil typewriter layout, as frmKeyboard's SetTypewriterButtonText* label its keys. The signs
''' ெ ே ை are typed before their consonant, as on the typewriter, and so is the pulli unless
''' PulliAfter; ா after கெ/கே makes கொ/கோ, and ள after கெ makes கௌ (after ஒ, ஔ).
''' </summary>
Friend Class TypewriterLayout
    Inherits Layout

    Private Shared ReadOnly Keys As Dictionary(Of Char, String) = Table(
        "` ஃ - / q ணு w ற e ந r ச t வ y ல u ர i ை o டி p ி [ । ] ஹ " &
        "a ய s ள d ன f க g ப h ா j த k ம l ட ; ் ' ங z ண x ஒ c உ v எ b ெ n ே m அ , இ . , / . " &
        "~ * ! ஸ # % $ ஜ % ு ^ ூ & ஷ * • _ ஸ்ரீ W று E நு R சு T கூ Y லு U ரு I ஐ O டீ P ீ { ூ } ா " &
        "S ளு D னு F கு G ழு H ழ J து K மு L டு : ஂ "" ஞ Z ஷ X ஓ C ஊ V ஏ B க்ஷ N சூ M ஆ < ஈ > ? ? -")

    Private ReadOnly PulliAfter As Boolean

    Friend Sub New(ByVal PulliAfter As Boolean)
        Me.PulliAfter = PulliAfter
    End Sub

    Friend Overrides Function KeyText(ByVal Ch As Char) As String
        Dim Text As String = Nothing
        Keys.TryGetValue(Ch, Text)
        Return Text
    End Function

    Friend Overrides Function Render(ByVal Keys As List(Of String), ByVal AutoCorrect As Boolean) As String
        Dim Word As New System.Text.StringBuilder
        For Each Text As String In Keys
            Dim n As Integer = Word.Length
            Dim Last As Char = If(n > 0, Word(n - 1), Nothing)
            Dim Signed As Boolean = n > 1 AndAlso IsConsonant(Word(n - 2))
            If Text = "ெ" OrElse Text = "ே" OrElse Text = "ை" OrElse (Text = Pulli AndAlso Not PulliAfter) Then
                Word.Append(Pending).Append(Text)
            ElseIf Text = "ா" AndAlso Signed AndAlso (Last = "ெ"c OrElse Last = "ே"c) Then
                Word(n - 1) = If(Last = "ெ"c, "ொ"c, "ோ"c)
            ElseIf Text = "ள" AndAlso Signed AndAlso Last = "ெ"c Then
                Word(n - 1) = "ௌ"c
            ElseIf Text = "ள" AndAlso Last = "ஒ"c Then
                Word(n - 1) = "ஔ"c
            ElseIf IsConsonant(Text(0)) AndAlso IsConsonant(Text(Text.Length - 1)) AndAlso n > 1 AndAlso Word(n - 2) = Pending Then
                ' The consonant the sign (or pulli) typed before it was waiting for.
                Word.Length -= 2
                Word.Append(Text).Append(Last)
            ElseIf Text.Length = 1 AndAlso IsSign(Text(0)) Then
                AddSign(Word, Text(0), AutoCorrect)
            Else
                Word.Append(Text)
            End If
        Next
        Return Word.ToString
    End Function

End Class

''' <summary>
''' Tamil99, the Tamil Nadu standard layout. A consonant key gives the consonant with its own
''' அ sound; a vowel key after it gives its sign instead (அ after a consonant adds nothing, and keeps
''' the next consonant from taking the automatic pulli); f adds the pulli. The automatic pulli: a
''' consonant typed twice (க்க), and a soft consonant before its hard one (ங்க ஞ்ச ண்ட ந்த ம்ப ன்ற),
''' put the pulli on the first.
''' </summary>
Friend Class Tamil99Layout
    Inherits Layout

    Private Shared ReadOnly Keys As Dictionary(Of Char, String) = Table(
        "q ஆ w ஈ e ஊ r ஐ t ஏ y ள u ற i ன o ட p ண [ ச ] ஞ " &
        "a அ s இ d உ f ் g எ h க j ப k ம l த ; ந ' ய z ஔ x ஓ c ஒ v வ b ங n ல m ர / ழ " &
        "Q ஸ W ஷ E ஜ R ஹ T க்ஷ Y ஸ்ரீ F ஃ")

    Private Const SoftHard As String = "ஙக ஞச ணட நத மப னற"

    Friend Overrides Function KeyText(ByVal Ch As Char) As String
        Dim Text As String = Nothing
        Keys.TryGetValue(Ch, Text)
        Return Text
    End Function

    Friend Overrides Function Render(ByVal Keys As List(Of String), ByVal AutoCorrect As Boolean) As String
        Dim Word As New System.Text.StringBuilder
        ' The consonant typed last, while it still has its own அ sound.
        Dim Consonant As String = Nothing
        For Each Text As String In Keys
            If IsVowel(Text) Then
                If Consonant IsNot Nothing Then
                    Word.Append(SignOf(Text))
                Else
                    Word.Append(Text)
                End If
                Consonant = Nothing
            ElseIf Text = Pulli Then
                AddSign(Word, Pulli, AutoCorrect)
                Consonant = Nothing
            ElseIf IsConsonant(Text(Text.Length - 1)) Then
                If Consonant IsNot Nothing AndAlso (Consonant = Text OrElse SoftHard.Contains(Consonant & Text)) Then
                    Word.Append(Pulli)
                End If
                Word.Append(Text)
                Consonant = Text
            Else
                Word.Append(Text)
                Consonant = Nothing
            End If
        Next
        Return Word.ToString
    End Function

End Class
