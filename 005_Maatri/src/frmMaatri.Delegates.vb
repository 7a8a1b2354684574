' Declares the frmMaatri form's delegate types: one taking a Byte, one a status string, one a
' Boolean flag, and four with no parameters.
Imports Word = Microsoft.Office.Interop.Word
Imports MvBasic
Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    ''' <summary>
    ''' A Byte parameter holds only 0 through 255.
    ''' </summary>
    Private Delegate Sub SetProcessValuedelegate(ByVal pv As Byte)
    Public Delegate Sub SetStatusTextDelegate(ByVal statustext As String)
    Public Delegate Sub ProcessVisibleDelegate(ByVal provis As Boolean)
    Private Delegate Sub OpenThreadDelegate()
    Private Delegate Sub RefreshStatusDelegate()
    Private Delegate Sub SaveThreadDelegate()
    Private Delegate Sub SetConvertFileDelegate()
#End Region

End Class
