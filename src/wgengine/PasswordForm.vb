Namespace wgengine
Public Class PasswordForm
    Dim num As Integer
    ''' <summary>
    ''' The form posts WM_CLOSE (&amp;H10) to the guarded window on every close, so a successful OK
    ''' uses Hide rather than Close to avoid this.
    ''' </summary>
    Private Sub PasswordForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        PostMessage(cacheHW, &H10, 0, 0)
        cacheTitle = ""
    End Sub

    Private Sub PasswordForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error here silently skips the rest of the setup, including focusing the password
        ' box.
        On Error GoTo err_handler
        lbltitle.Text = cacheTitle
        ' This centers the panel in the primary screen's working area. For example, a width of
        ' 1920 and a panel of 400 give Left = 760.
        Panel1.Left = (Screen.PrimaryScreen.WorkingArea.Width - Panel1.Width) / 2
        Panel1.Top = (Screen.PrimaryScreen.WorkingArea.Height - Panel1.Height) / 2
        Panel1.Visible = True

        txtPass.Focus()
        Exit Sub
err_handler:
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Dim retVal As Integer
        retVal = PostMessage(cacheHW, &H10, 0, 0) 'close the task
        txtPass.Text = ""
        ' The form closes itself only when PostMessage returns 0, meaning the post failed.
        ' Otherwise it stays open until the task's own closing is noticed.
        If retVal = 0 Then
            cacheTitle = ""
            Me.Close()
        End If
    End Sub


    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim sMessage As String, sMessage2 As String
        ' Any mode other than "app" or "ins" makes OK do nothing.
        Select Case passwordMode
            Case "app"
                If txtPass.Text = userPassword Then
                    ' An exact, case-sensitive match records the window title as permitted and
                    ' clears the cached title.
                    permitTask = cacheTitle
                    cacheTitle = ""
                    txtPass.Text = ""
                    Me.Hide()
                Else
                    ' The default password is revealed only while it is still the active password.
                    If userPassword = "letmein" Then
                        sMessage = "Invalid password. The default password is: letmein"
                    Else
                        sMessage = "Invalid password. Please try again."
                    End If
                    MessageBox.Show(sMessage, "WinGuard", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Case "ins"
                If txtPass.Text = userPassword Then
                    ' Install mode records no title. It sets LockInstall2 instead.
                    LockInstall2 = True
                    cacheTitle = ""
                    txtPass.Text = ""
                    Me.Hide()
                Else
                    If userPassword = "letmein" Then
                        sMessage2 = "Invalid password. The default password is: letmein"
                    Else
                        sMessage2 = "Invalid password. Please try again."
                    End If
                    MessageBox.Show(sMessage2, "WinGuard", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
        End Select
    End Sub

    Private Sub tmrtracker_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrtracker.Tick
        Dim retVal As Integer
        ' With Nothing as the class, FindWindow matches any top-level window by exact title. A
        ' result of 0 means none remains, and the form only updates its label.
        retVal = FindWindow(Nothing, cacheTitle)
        If retVal = 0 Then
            lblPassword.Text = "Task is no longer open. Click Cancel to return to Windows."
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MessageBox.Show("If you experience a problem with Cancel, press Alt+Tab and right-click on the Task, then click Close.", "WinGuard", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
End Namespace
