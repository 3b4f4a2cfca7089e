' A form that finds the shell icon cache file under the user's local application data folder and
' rebuilds it. It deletes the file, ends every Explorer process, starts Explorer again and then
' checks whether the file was recreated. The path found at load is kept in lblfolder.Text, and the
' delete step reads it from there. The close button's caption is used as state: "Close" quits the
' program, and "Restart PC", set after a rebuild, reboots the machine.
Imports System.Diagnostics
Imports System.Threading

Public Class main


    Private Sub main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Height = 280
        Me.Width = 300


        ' InStr returns the 1-based position of the match, and any nonzero position counts as
        ' True. Lowercasing first makes the match ignore case. For example, "Microsoft Windows 7
        ' Professional" matches at position 11. If no name matches, both checkboxes keep whatever
        ' state the designer gave them.
        If InStr(LCase(My.Computer.Info.OSFullName), "windows 7") Then
            chkvista7.Checked = True
            chkxp.Checked = False
        ElseIf InStr(LCase(My.Computer.Info.OSFullName), "windows vista") Then
            chkvista7.Checked = True
            chkxp.Checked = False
        ElseIf InStr(LCase(My.Computer.Info.OSFullName), "windows xp") Then
            chkxp.Checked = True
            chkvista7.Checked = False
        End If


  
        ' Rebuild is enabled only when the file exists. lblfolder is also filled only then, so a
        ' click on rebuild always finds a real path in it.
        If chkvista7.Checked = True Then
            If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db") = True Then
                lblcheck.Text = "Icon Cache located"
                btnrebuild.Enabled = True
                lblfolder.Text = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db"

            ElseIf System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db") = False Then
                lblcheck.Text = "Icon Cache could not be located"
                btnrebuild.Enabled = False

            End If
        End If

        If chkxp.Checked = True Then
            If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db") = True Then
                lblcheck.Text = "Icon Cache located"
                btnrebuild.Enabled = True
                lblfolder.Text = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db"
            ElseIf System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db") = False Then
                lblcheck.Text = "Icon Cache could not be located"
                btnrebuild.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' The empty body is replaced by a platform call into kernel32. A nonzero result means the
    ''' process was ended. SetLastError keeps the Win32 error code so it can be read after a
    ''' failure.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("kernel32", SetLastError:=True)> _
    Public Shared Function TerminateProcess(ByVal hProcess As IntPtr, ByVal uExitCode As UInt32) As Integer

    End Function

    Private Sub btnrebuild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnrebuild.Click


        ' A failed delete is reported, but the method carries on, so Explorer is still restarted.
        Try
            If System.IO.File.Exists(lblfolder.Text) = True Then
                System.IO.File.Delete(lblfolder.Text)
            End If
            Catch ex As Exception


            MsgBox("Error removing Icon Cache")
        End Try

        ' Explorer must be fully gone before it is started again, otherwise the new shell may find
        ' and reuse the old cache. DoEvents keeps this form responsive while it waits. A process that
        ' TerminateProcess failed to end is not waited for.
        For Each _process As Process In Process.GetProcessesByName("EXPLORER")
            ' Every ended Explorer process is given exit code 1.
            If TerminateProcess(_process.Handle, 1) <> 0 Then
                While Not _process.HasExited
                    Application.DoEvents()
                End While
            End If
        Next

        ' restart the explorer.exe process
        System.Diagnostics.Process.Start("explorer.exe")

        ' This fixed three-second pause blocks the form. It gives the new Explorer time to write a
        ' fresh cache before the existence check below. If the file has not appeared yet, the user
        ' is told to restart.
        System.Threading.Thread.Sleep(3000)

        If chkvista7.Checked = True Then
            If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db") = True Then
                lblcheck.Text = "Icon Cache Rebuilt"
                MsgBox("Icon Cache Rebuilt")
                lblfolder.Text = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db"

            ElseIf System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db") = False Then
                lblcheck.Text = "Computer must Restart to apply change"
                MsgBox("Computer must Restart to apply change")
            End If
        End If

        If chkxp.Checked = True Then
            If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db") = True Then
                lblcheck.Text = "Icon Cache Rebuilt"
                MsgBox("Icon Cache Rebuilt")
                lblfolder.Text = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db"
            ElseIf System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db") = False Then
                lblcheck.Text = "Computer must Restart to apply change"
                MsgBox("Computer must Restart to apply change")
            End If
        End If

        ' Changing the caption switches what btnclose_Click does. Disabling rebuild limits the
        ' user to one run per session.
        btnclose.Text = "Restart PC"
        btnrebuild.Enabled = False
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' The caption is compared exactly, so any other text makes the click do nothing.
        If btnclose.Text = "Close" Then
            Application.Exit()
        ElseIf btnclose.Text = "Restart PC" Then
            ' Starts the system shutdown command with /r, which reboots instead of powering off.
            System.Diagnostics.Process.Start("ShutDown", "/r")
        End If

    End Sub

    Private Sub lnktwc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnktwc.LinkClicked
        ' Opens the address with the shell, which normally means the default browser.
        System.Diagnostics.Process.Start("http://www.mivaren.com/")
    End Sub

    Private Sub picdonate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picdonate.Click
        ' Opens the donation page the same way, through the shell.
        System.Diagnostics.Process.Start("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=melvobex@hotmail.com&item_name=Image//www.paypal.com/cgi-bin/webscr?cmd=_donations&business=melvobex@hotmail.com&item_name=Icon Cache Rebuilder Donation Page    Thank You for your Contribution&&no_shipping=0&no_note=0&currency_code=USD&lc=US&bn=PP%2dDonationsBF&charset=UTF%2d8")
    End Sub
End Class
