Public Class RebuildCache
    Public Close1Sav1 As Integer = 0
    ''' <summary>
    ''' Full path of the cache file in local app data; AppDatabak is the same path plus ".bak".
    ''' </summary>
    Public AppDataDir As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db"
    Public AppDatabak As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\IconCache.db.bak"

    ''' <summary>
    ''' An explorer process must be running when the form is created; with none, the (0) index
    ''' throws. Once the process found here has ended, it is looked up again before the next kill.
    ''' </summary>
    Public p As Diagnostics.Process = Diagnostics.Process.GetProcessesByName("explorer")(0)

    Private Sub cmdRebuild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRebuild.Click 'Rebuild Icon Cache
        If My.Computer.FileSystem.FileExists(AppDataDir) Then 'Check if there is a cache to rebuild.
            ' The timer ticks on the UI thread, so the bar only moves once this handler returns.
            ProgressBar1.Enabled = True 'Enable progressbar.
            Timer1.Enabled = True  'Start Timer to set progressbar.
            If My.Computer.FileSystem.FileExists(AppDatabak) Then 'Check if there is a backup allready.
                ' CopyFile without overwrite throws if the target exists, so the old backup must
                ' go first.
                My.Computer.FileSystem.DeleteFile(AppDatabak) 'Delete backup so the file size info is correct.
                My.Computer.FileSystem.CopyFile(AppDataDir, AppDatabak) 'Backup IconCache.db
            Else
                My.Computer.FileSystem.CopyFile(AppDataDir, AppDatabak) 'Backup IconCache.db
            End If
            ' Runs only after the copy succeeded, so a failed backup leaves the cache in place.
            My.Computer.FileSystem.DeleteFile(AppDataDir)   'Delete Cache

            If p.HasExited Then p = Diagnostics.Process.GetProcessesByName("explorer")(0) 'Explorer restarted after the last kill.
            p.Kill() 'Kill explorer.exe to get the rebuild work.

            cmdRestore.Enabled = False 'Disabling restore cache because it is not needed.
        Else
            MsgBox("Icon Cache already rebuild") 'Show message if Cache already rebuild.
        End If
    End Sub
    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click  'Restore Icon Cache
        If My.Computer.FileSystem.FileExists(AppDatabak) Then 'Check for a backup
            If My.Computer.FileSystem.FileExists(AppDataDir) Then 'Check if cache is rebuild
                Dim s As MsgBoxResult = MsgBox("Overwrite the Current IconCache.db?", MsgBoxStyle.YesNo) 'Ask for overwrite if Cache is rebuild (if not some cache icons may be replaced with backed up ones)
                If s = MsgBoxResult.Yes Then
                    ' Deleted first because CopyFile will not overwrite; the backup is removed
                    ' only after the copy worked.
                    My.Computer.FileSystem.DeleteFile(AppDataDir) 'Delete cache
                    My.Computer.FileSystem.CopyFile(AppDatabak, AppDataDir) 'Restore IconCache.db
                    My.Computer.FileSystem.DeleteFile(AppDatabak) 'Delete backup
                    If p.HasExited Then p = Diagnostics.Process.GetProcessesByName("explorer")(0) 'Explorer restarted after the last kill.
                    p.Kill() 'Kill explorer.exe to get the rebuild work.
                    ProgressBar1.Enabled = True 'Enable progressbar.
                    Timer1.Enabled = True 'Start Timer to set progressbar.
                    cmdRebuild.Enabled = False 'Disabling rebuild cache button because it is unneeded
                End If
            Else 'In Case it is not rebuild
                Try
                    ' Any failure here shows its message and skips the rest, so the backup stays.
                    My.Computer.FileSystem.CopyFile(AppDatabak, AppDataDir) 'If IconCache.db is not rebuild restore backup.
                    My.Computer.FileSystem.DeleteFile(AppDatabak) 'Delete backup
                    If p.HasExited Then p = Diagnostics.Process.GetProcessesByName("explorer")(0) 'Explorer restarted after the last kill.
                    p.Kill() 'Kill explorer.exe to get the rebuild work.
                    ProgressBar1.Enabled = True 'Enable progressbar.
                    Timer1.Enabled = True 'Start Timer to set progressbar.
                    cmdRebuild.Enabled = False 'Disabling rebuild cache button because it is unneeded
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        Else
            MsgBox("No Backups found") 'Show message if no backup is there.
        End If
    End Sub
    Private Sub cmdDeleteBackups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteBackups.Click 'delete backup
        If My.Computer.FileSystem.FileExists(AppDatabak) Then 'Check if there is a backup
            My.Computer.FileSystem.DeleteFile(AppDatabak) 'Delete backup
            ProgressBar1.Enabled = True 'Enable progressbar.
            Timer1.Enabled = True 'Start Timer to set progressbar.
        ElseIf Not My.Computer.FileSystem.FileExists(AppDatabak) Then
            MsgBox("No Backups found") 'Show message if no backup is there.
        End If
    End Sub
    ''' <summary>
    ''' Adds 1 per tick from wherever the bar stands, e.g. 0 to 70 takes 70 ticks, then it resets
    ''' and stops.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ProgressBar1.Value += 1
        ' Resetting here keeps Value from passing Maximum, which would throw.
        If ProgressBar1.Value >= ProgressBar1.Maximum Then
            ProgressBar1.Value = 0
            ProgressBar1.Enabled = False
            Timer1.Enabled = False
        End If
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Process.Start("http://www.galsaro.deviantart.com/")
    End Sub
    Private Sub PictureBox1_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseHover
        PictureBox1.Image = My.Resources.visitDeviantartH
    End Sub
    Private Sub PictureBox1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        PictureBox1.Image = My.Resources.visitDeviantartN
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        About.Show()
    End Sub
    Private Sub PictureBox2_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseHover
        PictureBox2.Image = My.Resources.aboutH
    End Sub
    Private Sub PictureBox2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.MouseLeave
        PictureBox2.Image = My.Resources.aboutN
    End Sub
End Class
