''' <summary>
''' Each test starts its own explorer stand-in (stubs/explorer), then creates RebuildCache with
''' its cache and backup paths in a temporary folder, never the user's own IconCache.db.
''' </summary>
Public Class RebuildCacheTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ' The stand-in runs under a shell that waits for it, so that it is listed by its own name
    ' (Mono names its own child processes by path) and is reaped once it is ended.
    Private ReadOnly shell As Process = Process.Start(New ProcessStartInfo("sh", "-c '""$0"" & echo $!; wait' " & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "explorer")) With {.UseShellExecute = False, .RedirectStandardOutput = True})
    Private ReadOnly explorerId As Integer = CInt(shell.StandardOutput.ReadLine())
    Private ReadOnly explorer As Process
    Private ReadOnly form As RebuildCache

    Public Sub New()
        ' Mono keeps the name that it first reads for a process: nothing looks the stand-in up
        ' until it runs its copy of sleep.
        For i As Integer = 1 To 500
            If File.ReadAllText("/proc/" & explorerId & "/cmdline").Contains("infinity") Then Exit For
            Threading.Thread.Sleep(10)
        Next
        explorer = Process.GetProcessById(explorerId)
        form = New RebuildCache()
        Directory.CreateDirectory(dir)
        form.AppDataDir = Path.Combine(dir, "IconCache.db")
        form.AppDatabak = form.AppDataDir & ".bak"
        ' The form ends this test's stand-in, not another process named explorer on the machine.
        form.p = explorer
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        If Not shell.HasExited Then explorer.Kill()
        shell.WaitForExit()
        Directory.Delete(dir, True)
    End Sub

    ' Raises a control's event the way the control itself does when a user acts on it.
    Private Shared Sub Raise(control As Object, onEvent As String)
        control.GetType().GetMethod(onEvent, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Private Shared Function Shows(image As Drawing.Image, resource As Drawing.Bitmap) As Boolean
        Return image.Size = resource.Size AndAlso CType(image, Drawing.Bitmap).GetPixel(0, 0) = resource.GetPixel(0, 0)
    End Function

    Private Class StartProbe
        Inherits Global.WindowsApplication1.My.MyApplication

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub StartMakesRebuildCacheTheMainForm()
        Dim main As Form = New StartProbe().CreateMainForm()
        Assert.IsType(Of RebuildCache)(main)
        main.Dispose()
    End Sub

    <Fact>
    Public Sub RebuildBacksUpAndDeletesTheCacheAndEndsExplorer()
        File.WriteAllText(form.AppDataDir, "cache")
        File.WriteAllText(form.AppDatabak, "older backup")
        form.cmdRebuild.PerformClick()
        Assert.Equal("cache", File.ReadAllText(form.AppDatabak))
        Assert.False(File.Exists(form.AppDataDir))
        Assert.True(shell.WaitForExit(5000))
        Assert.False(form.cmdRestore.Enabled)
        ' Explorer restarts once it is ended: a second rebuild ends the new one.
        Using restarted As New RebuildCacheTests()
            File.WriteAllText(form.AppDataDir, "new cache")
            form.cmdRebuild.PerformClick()
            Assert.True(restarted.shell.WaitForExit(5000))
        End Using
    End Sub

    <Fact>
    Public Sub RestoreCopiesTheBackupBackAndEndsExplorer()
        File.WriteAllText(form.AppDatabak, "backup")
        form.cmdRestore.PerformClick()
        Assert.Equal("backup", File.ReadAllText(form.AppDataDir))
        Assert.False(File.Exists(form.AppDatabak))
        Assert.True(shell.WaitForExit(5000))
        Assert.False(form.cmdRebuild.Enabled)
    End Sub

    <Fact>
    Public Sub DeleteBackupsDeletesTheBackupAndRunsTheBar()
        File.WriteAllText(form.AppDatabak, "backup")
        form.cmdDeleteBackups.PerformClick()
        Assert.False(File.Exists(form.AppDatabak))
        Assert.True(form.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub ProgressBarResetsAndStopsAt70()
        form.ProgressBar1.Enabled = True
        form.ProgressBar1.Value = 69
        form.Timer1.Enabled = True
        Raise(form.Timer1, "OnTick")
        Assert.Equal(0, form.ProgressBar1.Value)
        Assert.False(form.ProgressBar1.Enabled)
        Assert.False(form.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub AboutPictureOpensAboutAndChangesOnHover()
        Raise(form.PictureBox2, "OnMouseHover")
        Assert.True(Shows(form.PictureBox2.Image, Global.WindowsApplication1.My.Resources.aboutH))
        Raise(form.PictureBox2, "OnMouseLeave")
        Assert.True(Shows(form.PictureBox2.Image, Global.WindowsApplication1.My.Resources.aboutN))
        Raise(form.PictureBox2, "OnClick")
        Dim about As About = Application.OpenForms.OfType(Of About)().Single()
        Assert.True(about.Visible)
        about.Close()
    End Sub
End Class
