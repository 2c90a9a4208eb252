' Handles list entry and button enabling, SFTP and HTTP-style transfers, and the periodic timer
' for this partial Form1. The entries live in parallel arrays (elemek/elemekch, FileItems/fich,
' PathItems/pich), each filled from index 1 and read up to the first empty string. Button5_Click
' and UpdateButtonStates share one rule set for Button3, 4, 7, 12 and 13, built on the three
' AnyXChecked scans. Each SFTP helper stands alone. Timer1_Tick drives everything timed by
' counting ticks: idle schedule checks, update checks and the icon reset.
Imports Jscape.Sftp
Imports Jscape.Ssh
Imports System.Windows.Forms.Form
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' Finds the first free slot from index 1. Slot 0 is never used, and a Double index is
        ' rounded to an Integer by the language.
        Dim t As Double = 1
        Do While elemek(t) <> ""
            t = t + 1
        Loop
        elemek(t) = TextBox1.Text
        ' A new entry starts checked, so AnyElementChecked returns True right after any add.
        elemekch(t) = True
        TextBox1.Text = ""
        ShowElementOptions()
        ' Same rule chain as UpdateButtonStates. Button13 needs only the element condition: some
        ' element checked, or CheckBox2 off.
        If AnyElementChecked() = True Or Not CheckBox2.Checked Then
            Button13.Enabled = True
        Else
            Button13.Enabled = False
        End If
        If TextBox2.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And My.Computer.Network.IsAvailable Then
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                Button7.Enabled = True
            Else
                Button7.Enabled = False
            End If
        End If
        If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then
            Button7.Enabled = False
        End If
        ' This block can turn Button7 back on even when a server field is empty. The check at 52
        ' must therefore come after it. Example: TextBox2 empty, a file item checked, CheckBox2
        ' off gives Button7 on at 38, then off at 52.
        If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                Button4.Enabled = True
                Button3.Enabled = True
                Button7.Enabled = True
                Button12.Enabled = True
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
                Button7.Enabled = False
            End If
        Else
            Button4.Enabled = False
            Button3.Enabled = False
            Button12.Enabled = False
            Button7.Enabled = False
        End If
        If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then
            Button7.Enabled = False
        End If
        ' Final word on Button7. Its net state is on only when all three fields are filled, the
        ' network is up, a file or path item is checked and the element condition holds.
        If AnyElementChecked() = True Or Not CheckBox2.Checked Then
        Else
            Button7.Enabled = False
        End If

    End Sub
    Sub UpdateButtonStates()

        ' VB And/Or do not short-circuit, so each line evaluates every operand and rescans the
        ' arrays through each AnyXChecked call.
        If AnyElementChecked() = True Or Not CheckBox2.Checked Then
            Button13.Enabled = True
        Else
            Button13.Enabled = False
        End If
        If TextBox2.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And My.Computer.Network.IsAvailable Then
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                Button7.Enabled = True
            Else
                Button7.Enabled = False
            End If
        End If
        If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then
            Button7.Enabled = False
        End If
        If AnyFileItemChecked() = True Or AnyPathItemChecked() = True Then
            If AnyElementChecked() = True Or Not CheckBox2.Checked Then
                Button4.Enabled = True
                Button3.Enabled = True
                Button7.Enabled = True
                Button12.Enabled = True
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
                Button7.Enabled = False
            End If
        Else
            Button4.Enabled = False
            Button3.Enabled = False
            Button12.Enabled = False
            Button7.Enabled = False
        End If
        If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Or Not My.Computer.Network.IsAvailable Then
            Button7.Enabled = False
        End If
        If AnyElementChecked() = True Or Not CheckBox2.Checked Then
        Else
            Button7.Enabled = False
        End If

    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        FTPToolStripMenuItem_Click(sender, e)

    End Sub
    Private Sub feltolt(ByVal cc As String, ByVal dd As String)
        On Error GoTo hibs
        ' Cleared first so that callers can read hiba after the call to tell success from failure.
        hiba = False
        ' Blank user name and password, no progress UI, and a connection timeout of 1000000 ms.
        ' Any error jumps to hibs.
        My.Computer.Network.UploadFile(cc, dd, "", "", False, 1000000)
        Exit Sub
hibs:
        hiba = True
        MsgBox("Hiba: Ön valószínűleg rossz adatokat adott meg!" & vbCrLf & "Kérem próbálja újra!", MsgBoxStyle.Critical)


    End Sub
    ''' <summary>
    ''' Each SFTP helper opens and closes its own connection per call, also when the operation
    ''' fails. Errors from Connect or the operation reach the caller.
    ''' </summary>
    Sub sfeltolt(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal honnan As String, ByVal hova As String)
        ' kisz, fn and jelsz go into SshParameters in that order.
        Dim params As New SshParameters(kisz, fn, jelsz)
        Dim sftpClient As New Sftp(params)
        sftpClient.LicenseKey = "YOUR_SSH_FACTORY_LICENSE_KEY"

        ' Connect runs before the Try. If it fails, the Finally block is never entered and no
        ' Disconnect is attempted.
        sftpClient.Connect()
        Try
            sftpClient.Upload(honnan, hova)
        Finally
            sftpClient.Disconnect()
        End Try
    End Sub
    Sub storol(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal mit As String)
        Dim params As New SshParameters(kisz, fn, jelsz)
        Dim sftpClient As New Sftp(params)
        sftpClient.LicenseKey = "YOUR_SSH_FACTORY_LICENSE_KEY"

        sftpClient.Connect()
        Try
            sftpClient.DeleteFile(mit)
        Finally
            sftpClient.Disconnect()
        End Try

    End Sub
    Sub mappanyit(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal mit As String)
        Dim params As New SshParameters(kisz, fn, jelsz)
        Dim sftpClient As New Sftp(params)
        sftpClient.LicenseKey = "YOUR_SSH_FACTORY_LICENSE_KEY"

        sftpClient.Connect()
        Try
            sftpClient.MakeDir(mit)
        Finally
            sftpClient.Disconnect()
        End Try

    End Sub
    Sub sleltolt(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal honnan As String, ByVal hova As String)
        Dim params As New SshParameters(kisz, fn, jelsz)
        Dim sftpClient As New Sftp(params)
        sftpClient.LicenseKey = "YOUR_SSH_FACTORY_LICENSE_KEY"

        sftpClient.Connect()
        Try
            ' Passes hova first and honnan second, the reverse of the parameter order used by
            ' sfeltolt's Upload call.
            sftpClient.Download(hova, honnan)
        Finally
            sftpClient.Disconnect()
        End Try
    End Sub
    ''' <summary>
    ''' The three TextChanged handlers recheck Button7 by UpdateButtonStates' rules: the server
    ''' fields, the network, a checked file or path item and the element condition.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Unlike UpdateButtonStates, only Button7 is touched here. Buttons 3, 4, 12 and 13 keep
        ' their states.
        If TextBox2.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And My.Computer.Network.IsAvailable Then
            If (AnyElementChecked() = True Or Not CheckBox2.Checked) And (AnyFileItemChecked() = True Or AnyPathItemChecked() = True) Then
                Button7.Enabled = True
            Else
                Button7.Enabled = False
            End If
        Else
            Button7.Enabled = False
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox2.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And My.Computer.Network.IsAvailable Then
            If (AnyElementChecked() = True Or Not CheckBox2.Checked) And (AnyFileItemChecked() = True Or AnyPathItemChecked() = True) Then
                Button7.Enabled = True
            Else
                Button7.Enabled = False
            End If
        Else
            Button7.Enabled = False
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If TextBox2.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" And My.Computer.Network.IsAvailable Then
            If (AnyElementChecked() = True Or Not CheckBox2.Checked) And (AnyFileItemChecked() = True Or AnyPathItemChecked() = True) Then
                Button7.Enabled = True
            Else
                Button7.Enabled = False
            End If
        Else
            Button7.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' No return type is declared, so the Boolean comes back as Object. Callers compare it with =
    ''' True.
    ''' </summary>
    Function AnyElementChecked()
        Dim lu = False
        Dim t As Double = 1
        ' The scan stops at the first empty entry, so entries after a gap are ignored. An empty
        ' list returns False.
        Do While elemek(t) <> ""

            ' There is no early exit. The scan always runs to the first empty entry, even after a
            ' match.
            If elemekch(t) = True Then lu = True
            t = t + 1
        Loop

        Return lu
    End Function
    Function AnyFileItemChecked()
        Dim lu = False
        Dim t As Double = 1
        Do While FileItems(t) <> ""

            If fich(t) = True Then lu = True
            t = t + 1
        Loop

        Return lu
    End Function
    Function AnyPathItemChecked()
        Dim lu = False
        Dim t As Double = 1
        Do While PathItems(t) <> ""

            If pich(t) = True Then lu = True
            t = t + 1
        Loop

        Return lu
    End Function


    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Form7.ComboBox1.Text = idozit

        ' Minutes are padded to two digits. For example, perc 5 gives "05" and perc 15 gives "15".
        Form7.ComboBox2.Text = Hours & ":00"
        If perc < 10 Then
            Form7.ComboBox3.Text = "0" & perc
        Else
            Form7.ComboBox3.Text = perc
        End If
        Form7.CheckBox1.Checked = utana
        ' Form7 gets these fields before the defaults below apply. An empty path reaches
        ' ritkment/gyakment as empty, while the labels show "C:/".
        Form7.ritkment = hovamentritka
        Form7.gyakment = hovamentgyakori
        If hovamentritka = "" Then
            ' The default is written back into Form1's own field, so it persists after the dialog.
            hovamentritka = "C:/"
        End If
        If hovamentgyakori = "" Then
            hovamentgyakori = "C:/"
        End If
        Form7.Label5.Text = "Mentés helye: " & hovamentritka
        Form7.Label1.Text = "Mentés helye: " & hovamentgyakori
        Form7.NumericUpDown1.Value = FrequentCount
        Form7.ComboBox6.Text = FrequentSchedule
        Form7.CheckBox2.Checked = RareSyncEnabled
        Form7.CheckBox3.Checked = FrequentSyncEnabled
        Form7.CheckBox1.Checked = utana
        ' Modal. The handler returns only when Form7 closes.
        Form7.ShowDialog()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' A one-shot hide. The flag is cleared so later ticks do not hide the form again.
        If timer2enabled = True Then
            Hide()
            timer2enabled = False
        End If
        ' IdleTicks rises only on ticks where all thirteen background workers across these forms
        ' are idle. It is not reset on busy ticks, so idle ticks add up across busy periods.
        If NewerWorker.IsBusy = False And OlderWorker.IsBusy = False And CombinedWorker.IsBusy = False And DefaultWorker.IsBusy = False And Worker5.IsBusy = False And UpdateWorker.IsBusy = False And Worker7.IsBusy = False Then
            If BWale.IsBusy = False And Form9.SyncWorker.IsBusy = False And Form9.SecondWorker.IsBusy = False And kapfile.BW1.IsBusy = False And kapfile.BW2.IsBusy = False And kicsomagol.BW1.IsBusy = False Then

                IdleTicks = IdleTicks + 1
                ' Every 200th counted idle tick runs the schedule checks and restarts the count.
                If IdleTicks >= 200 Then
                    IdleTicks = 0
                    timer1ellen()
                End If
            End If
        End If
        ' Counts up to 25000, then fires one update check. Setting the counter to 50000 makes both
        ' conditions false for good, so the check runs only once.
        If StartUpdateTicks < 25000 Then
            StartUpdateTicks = StartUpdateTicks + 1
        End If
        If StartUpdateTicks = 25000 Then
            CheckForUpdates()
            StartUpdateTicks = 50000
        End If
        UpdateTicks = UpdateTicks + 1
        ' Resets to 0, so after the first one an update check runs every 600001 ticks.
        If UpdateTicks > 600000 Then
            CheckForUpdates()
            UpdateTicks = 0
        End If
        WorkTicks = WorkTicks + 1
        If WorkTicks > 60000 Then
            ' Subtracting keeps the remainder (60001 becomes 1), so the icon check repeats every
            ' 60000 ticks.
            WorkTicks = WorkTicks - 60000
            If NewerWorker.IsBusy = False And OlderWorker.IsBusy = False And CombinedWorker.IsBusy = False And DefaultWorker.IsBusy = False And Worker5.IsBusy = False And UpdateWorker.IsBusy = False And Worker7.IsBusy = False Then
                If BWale.IsBusy = False And Form9.SyncWorker.IsBusy = False And Form9.SecondWorker.IsBusy = False And kapfile.BW1.IsBusy = False And kapfile.BW2.IsBusy = False And kicsomagol.BW1.IsBusy = False Then

                    ' The icon is restored only if every worker is idle at that tick. Otherwise it
                    ' waits for the next 60000-tick window.
                    Icon = My.Resources.PD50
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the rare and the frequent schedule check, each only while its schedule is on.
    ''' </summary>
    Private Sub timer1ellen()
        ' Either check can be skipped on its own. Both flags are also sent to Form7 in
        ' Button12_Click.
        If RareSyncEnabled Then CheckScheduledTime()
        If FrequentSyncEnabled Then UpdateCurrentHour()
    End Sub

End Class
