' Password prompt for an application that has been locked, tied to the shared window handle appHW
' and the Module1 lock state. The right password shows that window again, copies lockedApp into
' allowedApp and sets a session flag for some app types. Closing kills whichever process owns that
' window, posts a close message, then closes the prompt. On load the prompt is centred, coloured
' by _skin and labelled with the locked app's name.
Imports System.Threading
Namespace tracker
Public Class mesg


    Private Sub cmdcontinue_Click(sender As Object, e As EventArgs) Handles cmdcontinue.Click
        ' This is an exact, case-sensitive match. A wrong password does nothing and the prompt
        ' stays open. If userPWD is empty, an empty box matches.
        If txtpwd.Text = Module1.userPWD Then
            ShowWindow(appHW, 1) : Module1.allowedApp = Module1.lockedApp
            If Module1.lockedApp = "Administrator Tools" Then Module1.adminToolsUnlocked = True : MessageBox.Show("All Administrator tools are allowed to run for this Windows session.")

            If Module1.lockedApp = "Internet Explorer" Then Module1.ieUnlocked = True : MessageBox.Show("Internet Explorer is allowed to run for this Windows session.")

            ' File Manager sets its flag without showing any message.
            If Module1.lockedApp = "File Manager" Then Module1.fileTempUnlocked = True

            If Module1.lockedApp = "Installation Package" Then setupUnlocked = True : MessageBox.Show("All Installers are allowed to run for this Windows session.")

            If Module1.lockedApp = "Task Manager" Then Module1.taskmanUnLocked = True : MessageBox.Show("All Task Managers are allowed to run for this Windows session.")


            Me.Close()
        End If


    End Sub

    Private Sub cmdclose_Click(sender As Object, e As EventArgs) Handles cmdclose.Click
        ' Any error jumps to the end, skipping Sleep and Close, so the prompt stays open.
        On Error GoTo err_handler
        For Each Proceso As Process In Process.GetProcesses
            If Proceso.MainWindowHandle = appHW Then Proceso.Kill()

        Next
        ' &H10 is WM_CLOSE. It also reaches a window that is not any process's main window.
        PostMessage(appHW, &H10, 0, 0)


        ' This blocks the UI thread for three seconds before the prompt closes.
        Thread.Sleep(3000)
        Me.Close()
err_handler:
    End Sub

    Private Sub mesg_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' For example, a client height of 400 and a box height of 100 give Top = 150.
        boxy.Top = Me.ClientSize.Height / 2 - boxy.Height / 2
        boxy.Left = Me.ClientSize.Width / 2 - boxy.Width / 2
        ' An empty or unlisted skin keeps the designer colours.
        If _skin = "" Then

        Else
            Select Case _skin
                Case "(Default)" : Me.Panel1.BackColor = Color.LightBlue : Me.Label1.ForeColor = Color.Black
                Case "Dark" : Me.Panel1.BackColor = Color.Black : Me.Label1.ForeColor = Color.White
                Case "Clear" : Me.Panel1.BackColor = Color.White : Me.Label1.ForeColor = Color.Black
                Case "Stop" : Me.Panel1.BackColor = Color.Red : Me.Label1.ForeColor = Color.White
                Case "Caution" : Me.Panel1.BackColor = Color.Yellow : Me.Label1.ForeColor = Color.Black
                Case "Okay" : Me.Panel1.BackColor = Color.Green : Me.Label1.ForeColor = Color.Black
            End Select

        End If
        If Module1.userPWD = "" Then Label3.Text = "No Password Found. You'll need to setup a password in WinGuard Pro Configuration. Press Continue."
        ' An empty lockedApp leaves the designer text in Label1.
        If Module1.lockedApp = "" Then Else Label1.Text = Module1.lockedApp


    End Sub

    Private Sub cmdhelp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles cmdhelp.LinkClicked
        MessageBox.Show("Sometimes you cannot Cancel the Password dialog because the program that is Locked by WinGuard needs Administrator permission. Contact your System Administrator for help.", "Password Help")

    End Sub

    Private Sub mesg_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        SetForegroundWindow(Me.Handle)
    End Sub

    Private Sub boxy_Paint_1(sender As Object, e As PaintEventArgs) Handles boxy.Paint


    End Sub
End Class
End Namespace
