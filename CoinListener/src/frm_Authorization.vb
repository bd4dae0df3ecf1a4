''' <summary>
''' Shows a challenge code for the user to copy out, then takes a pasted response key and checks it
''' through GetValidDate and the expiry date it yields. The check updates shared globals
''' (gResponseKey, gSecuritySleep, gActivationOK, gValidDate) and the labels and timer on frmMain.
''' An invalid or expired key deletes the stored key and raises the delay passed to SecuritySleep. A
''' valid key resets that delay, stores the key and its date, and enables frmMain's expiration
''' timer.
''' </summary>
Public Class frm_Authorization

    Private Sub frm_Authorization_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbx_Challenge.Text = GetChallengeCode()
        ' The challenge is preselected so it can be copied at once.
        tbx_Challenge.SelectAll()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' From here on, any runtime error is skipped and execution continues with the next
        ' statement.
        On Error Resume Next

        ' Check if something was entered
        If Trim(tbx_Response.Text) = "" Then
            ' Blank or whitespace-only input closes the dialog as Cancel and leaves every global
            ' untouched.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If

        ' Remove unwanted linebreaks
        gResponseKey = Replace(Trim(tbx_Response.Text), vbCrLf, "")

        ' Get valid date
        Dim String_buf As String = GetValidDate(gResponseKey)

        ' An empty string from GetValidDate marks the key as invalid.
        If String_buf = "" Then
            ' if the response key is invalid we set the error timer
            SecuritySleep(gSecuritySleep, True)
            ' The delay grows by 300 per failure, so after three failures in a row it is 900 for
            ' the next call; success resets it to 0.
            gSecuritySleep += 300
            gActivationOK = False

            ' delete the stored response key
            KillResponseKey()
            frmMain.lbl_State.Text = "PlugIn expiration date: Expired!"
            frmMain.lbl_Stats.Text = "Stopped!"

            MsgBox("Response key is invalid!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            frmMain.Show()
        Else
            ' Because the check below uses >=, a key dated today already counts as expired.
            gValidDate = ConvertDate(String_buf)

            ' check if the response key is already expired
            If Today >= gValidDate Then
                ' if the response key is expired we set the error timer
                SecuritySleep(gSecuritySleep, True)
                gSecuritySleep += 300
                gActivationOK = False

                ' delete the stored response key
                KillResponseKey()
                frmMain.lbl_State.Text = "PlugIn expiration date: Expired!"
                frmMain.lbl_Stats.Text = "Stopped!"

                MsgBox("This response key has been expired!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                frmMain.Show()
            Else
                ' set global vars
                gSecuritySleep = 0
                gActivationOK = True
                ' The unparsed date string is stored, not gValidDate.
                SetExpirationDate(String_buf)

                frmMain.lbl_State.Text = "PlugIn expiration date: " & gValidDate
                frmMain.lbl_Stats.Text = "Running..."

                ' delete other responsekey and write new
                SaveResponseKey(gResponseKey)

                MsgBox("Thanks for activating the CoinListener PlugIn!" & vbCrLf & vbCrLf & "PlugIn expiration date: " & gValidDate, MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                Me.Close()
                frmMain.tmrExpiration.Enabled = True
            End If
        End If

        ' All three branches reach this line, so rejected keys also return OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btn_CopyChallenge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CopyChallenge.Click
        Clipboard.Clear()
        Clipboard.SetText(tbx_Challenge.Text)
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        ' GetText returns an empty string when the clipboard holds no text.
        tbx_Response.Text = Clipboard.GetText
    End Sub
End Class
