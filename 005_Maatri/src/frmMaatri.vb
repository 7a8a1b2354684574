' Keeps the form's user preferences in a per-user registry key. ReadSettings loads the dialog
' filter indexes, the split orientation, the from and to selections, the auto-format flag and the
' window bounds, writing defaults on first run. SaveSettings writes the same values back under the
' same names. Window bounds live in a separate Window subkey. The encoding codes and the
' SendMessage import with WM_SETREDRAW are declared here for use elsewhere in the class.
Imports System.Threading
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMaatri
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Its Checked state is stored under the "Format" registry value.
    ''' </summary>
    Public WithEvents tcbAutoFormat As New ToolStripCheckBox

    ''' <summary>
    ''' Value 11 is the Win32 message that turns a window's repainting off or on through wParam,
    ''' sent with SendMessage below.
    ''' </summary>
    Private Const WM_SETREDRAW As Integer = 11
    Private trd As Thread

    'Encoding Constants
    Private Const None As SByte = -1
    ''' <summary>
    ''' The codes run 0 through 9. None is an SByte because -1 does not fit in a Byte.
    ''' </summary>
    Private Const Unicode As Byte = 0
    Private Const TACE16 As Byte = 1
    Private Const ShreeLipi As Byte = 2
    Private Const AnuStmzh As Byte = 3
    Private Const Vanavil As Byte = 4
    Private Const TAM As Byte = 5
    Private Const TAB As Byte = 6
    Private Const TSCII As Byte = 7
    Private Const Bhamini As Byte = 8
    Private Const Indoword As Byte = 9

#End Region

    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuSplitVertical As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSplitHorizontal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewSource As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewConverted As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CmSOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuConvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConvertNow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFormat As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' SetLastError lets Marshal.GetLastWin32Error report a failed call.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage", SetLastError:=True)> _
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Registry Work"
    ''' <summary>
    ''' On first run the key is created and the defaults are written. The same read path then runs
    ''' either way, so a new install and an existing one take identical steps.
    ''' </summary>
    Private Sub ReadSettings()
        Dim RKey As Microsoft.Win32.RegistryKey

        RKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Lanrorix Tamil\Maatri", True)
        If RKey Is Nothing Then
            RKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Lanrorix Tamil\Maatri")
            RKey.SetValue("SaveFileIndex", -1)
            RKey.SetValue("OpenFileIndex", -1)
            RKey.SetValue("Split", "Vertical")
            RKey.SetValue("From", -1)
            RKey.SetValue("To", -1)
            RKey.SetValue("Format", "True")
        End If
        SaveFileDialog.FilterIndex = CInt(RKey.GetValue("SaveFileIndex", -1))
        OpenFileDialog.FilterIndex = CInt(RKey.GetValue("OpenFileIndex", -1))
        ' Any stored value other than "Vertical", including a missing one, gives the horizontal
        ' layout and checks only mnuSplitHorizontal.
        If RKey.GetValue("Split", "Vertical") = "Vertical" Then
            splitTextbox.Orientation = Orientation.Vertical
            mnuSplitVertical.Checked = True
        Else
            splitTextbox.Orientation = Orientation.Horizontal
            mnuSplitHorizontal.Checked = True
        End If
        tscboFrom.SelectedIndex = CInt(RKey.GetValue("From", -1))
        tscboTo.SelectedIndex = CInt(RKey.GetValue("To", -1))
        ' SaveSettings stores a Boolean, which the registry keeps as the string "True" or "False",
        ' and CBool parses that string back.
        tcbAutoFormat.Checked = CBool(RKey.GetValue("Format", "True"))

        RKey.Close()
        ' This subkey is opened read-only and exists only after a save made while the window was
        ' not minimized. Without it, the form keeps its designer bounds.
        RKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Lanrorix Tamil\Maatri\Window")
        If Not RKey Is Nothing Then
            Me.Top = CInt(RKey.GetValue("Top"))
            Me.Left = CInt(RKey.GetValue("Left"))
            Me.Height = CInt(RKey.GetValue("Height"))
            Me.Width = CInt(RKey.GetValue("Width"))
        End If

        If Not RKey Is Nothing Then
            RKey.Close()
            RKey = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Uses the same value names as ReadSettings, so each setting written here is what the next
    ''' ReadSettings loads.
    ''' </summary>
    Private Sub SaveSettings()
        Dim RKey As Microsoft.Win32.RegistryKey

        RKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Lanrorix Tamil\Maatri", True)
        If RKey Is Nothing Then
            RKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Lanrorix Tamil\Maatri")
        End If
        RKey.SetValue("SaveFileIndex", SaveFileDialog.FilterIndex)
        RKey.SetValue("OpenFileIndex", OpenFileDialog.FilterIndex)
        If splitTextbox.Orientation = Orientation.Vertical Then
            RKey.SetValue("Split", "Vertical")
        Else
            RKey.SetValue("Split", "Horizontal")
        End If
        RKey.SetValue("From", tscboFrom.SelectedIndex)
        RKey.SetValue("To", tscboTo.SelectedIndex)
        RKey.SetValue("Format", tcbAutoFormat.Checked)

        ' A minimized window reports off-screen coordinates (such as -32000). Skipping the save
        ' keeps the last normal bounds, so the window is not restored out of view.
        If Me.WindowState <> FormWindowState.Minimized Then
            ' The main key is closed before RKey is reused for the Window subkey. When the window
            ' is minimized, the main key stays open until the final close below.
            RKey.Close()
            RKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Lanrorix Tamil\Maatri\Window", True)
            If RKey Is Nothing Then
                RKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Lanrorix Tamil\Maatri\Window")
            End If
            RKey.SetValue("Top", Me.Top)
            RKey.SetValue("Left", Me.Left)
            RKey.SetValue("Height", Me.Height)
            RKey.SetValue("Width", Me.Width)
        End If

        If Not RKey Is Nothing Then
            RKey.Close()
            RKey = Nothing
        End If
    End Sub

#End Region

End Class
