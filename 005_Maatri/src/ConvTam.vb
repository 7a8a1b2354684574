Namespace Tam

    ''' <summary>
    ''' Unicode Tamil to Tamil98 (TAM), the inverse of frmMaatri.TamtoUnicode, written from its
    ''' table. A consonant and its vowel sign become the one code the table has for them, or the
    ''' bare consonant followed by the sign's own code. The prefix signs ெ ே ை are written before
    ''' the consonant, and ொ ோ ௌ are split around it as 170 ... 163, 171 ... 163 and 170 ... 247.
    ''' A letter or sign with no code in the table is copied unchanged, as TamtoUnicode copies it
    ''' back. No pad space is added.
    ''' </summary>
    Public Module TamConversion

        ' The consonants in the order of the code lists below. The index after the last one,
        ' Consonants.Length, is the cluster க்ஷ. A 0 means the table has no such code. Lone: the
        ' vowels and ஃ, the signs that follow no consonant of the table, and the symbols; everything
        ' else, including Latin text, digits and ா with no consonant, is copied through.
        Friend ReadOnly Table As New FontTable With {
            .Consonants = "கஙசஞடணதநபமயரலவழளறனஸஷஜஹ",
            .Bare = FontTable.Codes(232, 233, 234, 235, 236, 237, 238, 239, 240, 241, 242, 243, 244, 245, 246, 247, 248, 249, 250, 251, 252, 253, 254),
            .Dead = FontTable.Codes(8218, 402, 8222, 8230, 8224, 8225, 710, 8240, 352, 8249, 338, 732, 8482, 353, 8250, 339, 376, 161, 118, 119, 120, 121, 122),
            .WithI = FontTable.Codes(65, 66, 67, 68, 174, 69, 70, 71, 72, 73, 74, 75, 76, 77, 78, 79, 80, 81, 82, 83, 84, 85, 86),
            .WithII = FontTable.Codes(87, 88, 89, 90, 175, 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111, 112, 113, 114),
            .WithU = FontTable.Codes(176, 177, 178, 179, 180, 181, 182, 184, 185, 186, 187, 188, 189, 190, 191, 192, 193, 194, 0, 0, 0, 0, 0),
            .WithUU = FontTable.Codes(195, 196, 197, 198, 199, 200, 201, 203, 204, 205, 206, 207, 214, 215, 216, 217, 218, 219, 0, 0, 0, 0, 0),
            .SignAA = ChrW(163), .SignI = ChrW(164), .SignII = ChrW(166), .SignU = ChrW(167), .SignUU = ChrW(168),
            .PrefixE = ChrW(170), .PrefixEE = ChrW(171), .PrefixAI = ChrW(172), .AuMark = ChrW(247), .Shree = ChrW(255),
            .Lone = New Dictionary(Of Integer, String) From {
                {2949, ChrW(220)}, {2950, ChrW(221)}, {2951, ChrW(222)}, {2952, ChrW(223)}, {2953, ChrW(224)},
                {2954, ChrW(225)}, {2958, ChrW(226)}, {2959, ChrW(227)}, {2960, ChrW(228)}, {2962, ChrW(229)},
                {2963, ChrW(230)}, {2964, ChrW(229) & ChrW(247)}, {2947, ChrW(231)},
                {3021, ChrW(162)}, {3007, ChrW(164)}, {3008, ChrW(166)}, {3009, ChrW(167)}, {3010, ChrW(168)},
                {3059, ChrW(115)}, {3060, ChrW(116)}, {3061, ChrW(117)}, {3062, ChrW(208)}, {3063, ChrW(209)},
                {3065, ChrW(8211)}, {3064, ChrW(8212)}, {3066, ChrW(173)}}}

        Public Function UnicodetoTam(ByVal Source As String) As String
            Return Table.FromUnicode(Source)
        End Function

    End Module

End Namespace
