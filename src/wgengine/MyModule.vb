Namespace wgengine
''' <summary>
''' Holds the state that PasswordForm reads and writes, plus the two user32 calls it uses.
''' </summary>
Module MyModule
    ''' <summary>
    ''' Of these flags, only LockInstall2 is used by the code shown: it is set to True when the
    ''' password is accepted in "ins" mode.
    ''' </summary>
    Public LockIE, LockInstall, LockInstall2, LockEx, LockFF As Boolean
    Public userPassword As String, passwordMode As String
    ''' <summary>
    ''' cacheHW is the window handle that receives the close message. cacheTitle is the title that
    ''' is shown and polled. permitTask receives that title once the password is accepted.
    ''' </summary>
    Public cacheHW As Integer, cacheTitle As String, oldTask As String, permitTask As String, NoPwd, disableCancel, noTray As Boolean, cacheIE As Integer
    Public newapp As String, userMadeChanges As Boolean

    Public Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
End Module
End Namespace
