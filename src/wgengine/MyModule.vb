Namespace wgengine
Module MyModule
    Public LockIE, LockInstall, LockInstall2, LockEx, LockFF As Boolean
    Public userPassworde As String, passwordMode As String
    Public cacheHW As Integer, cacheTitle As String, oldTask As String, permitTask As String, NoPwd, disableCancel, noTray As Boolean, cacheIE As Integer
    Public newapp As String, userMadeChanges As Boolean

End Module
End Namespace
