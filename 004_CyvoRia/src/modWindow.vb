Imports System.Runtime.InteropServices

''' <summary>
''' Window calls shared by the start screen and the on-screen keyboards. A keyboard in typing mode
''' carries the no-activate style, so a click on it leaves the foreground with the application
''' being typed into; normal mode lets it be activated (moved, minimized) again.
''' </summary>
Module modWindow

    Private Const GWL_EXSTYLE As Integer = -20
    Private Const WS_EX_NOACTIVATE As Integer = &H8000000

    Public Declare Function GetForegroundWindow Lib "user32.dll" () As IntPtr

    Public Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean

    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean

    Private Declare Auto Function GetWindowLong Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer

    Private Declare Auto Function SetWindowLong Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer

    Public Sub SetWindowTypingMode(ByVal hWnd As IntPtr)

        SetWindowLong(hWnd, GWL_EXSTYLE, GetWindowLong(hWnd, GWL_EXSTYLE) Or WS_EX_NOACTIVATE)

    End Sub

    Public Sub SetWindowNormalMode(ByVal hWnd As IntPtr)

        SetWindowLong(hWnd, GWL_EXSTYLE, GetWindowLong(hWnd, GWL_EXSTYLE) And Not WS_EX_NOACTIVATE)

    End Sub

End Module
