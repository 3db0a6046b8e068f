Namespace tracker
Public Class Form1


    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Module1.userPWD = My.Settings.Password
        Module1._skin = My.Settings.Skin

    End Sub

    Private Sub tmrtracker_Tick(sender As Object, e As EventArgs) Handles tmrtracker.Tick
        ' Only these Windows classes are locked, each until its unlock flag is set.
        Dim hw As IntPtr = GetForegroundWindow(), className As New System.Text.StringBuilder(256), kind As String = ""
        GetClassName(hw, className, className.Capacity)
        Select Case className.ToString
            Case "TaskManagerWindow" : If Not Module1.taskmanUnLocked Then kind = "Task Manager"
            Case "IEFrame" : If Not Module1.ieUnlocked Then kind = "Internet Explorer"
            Case "CabinetWClass" : If Not Module1.fileTempUnlocked Then kind = "File Manager"
            Case "MMCMainFrame" : If Not Module1.adminToolsUnlocked Then kind = "Administrator Tools"
            Case "MsiDialogCloseClass" : If Not setupUnlocked Then kind = "Installation Package"
        End Select
        If kind = "" Or kind = Module1.allowedApp Then Exit Sub

        Module1.appHW = hw : Module1.lockedApp = kind
        ' 0 is SW_HIDE; mesg's Continue shows the window again.
        ShowWindow(appHW, 0)
        ' mesg is shown modeless, so that a wrong password leaves it open; no other window is
        ' looked at until it closes.
        tmrtracker.Enabled = False
        Dim box As New mesg
        AddHandler box.FormClosed, Sub() tmrtracker.Enabled = True
        box.Show()

    End Sub
End Class
End Namespace
