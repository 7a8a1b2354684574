''' <summary>
''' What the TACE16 drivers need of Maatri's main form (005): its UnicodetoTACE16, compiled in from
''' frmMaatri.UnicodeToTACE16.vb, which reports its progress on these two status strip items.
''' </summary>
Partial Public Class frmMaatri

    Private tsStatus As New ToolStripStatusLabel
    Private tspProcess As New ToolStripProgressBar

    Friend Function TACE16(ByVal Word As String) As String
        Dim Code As String = UnicodetoTACE16(Word)
        ' UnicodetoTACE16 ends its result with a space of its own.
        Return Code.Substring(0, Code.Length - 1)
    End Function

End Class
