Namespace tracker
''' <summary>
''' Holds the state that Form1's timer and the mesg dialog share: the password and skin copied from
''' the settings at load, the handle and kind of the window last hidden, the kind let through, and
''' one unlock flag for each of the five locked kinds. It also declares the user32 calls that read,
''' hide and focus windows.
''' </summary>
Module Module1
    Public userPWD As String, _skin As String, lockedApp As String, allowedApp As String
    Public appHW As IntPtr
    Public adminToolsUnlocked, ieUnlocked, fileTempUnlocked, setupUnlocked, taskmanUnLocked As Boolean

    Public Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Public Declare Function GetClassName Lib "user32" Alias "GetClassNameA" (ByVal hWnd As IntPtr, ByVal lpClassName As System.Text.StringBuilder, ByVal nMaxCount As Integer) As Integer
    Public Declare Function ShowWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    Public Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Boolean
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean

End Module
End Namespace
