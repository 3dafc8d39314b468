''' <summary>
''' Runs the main window's timer scan against a stub game process and checks the item list it shows.
''' The whitelist test starts the stub with a player position and items, copies the addresses the
''' stub prints into the settings dialog, applies them, and then waits for the expected list, first
''' with the whitelist and then without it. Dispose kills the stub and disposes both default forms,
''' so the next test gets new default instances.
''' </summary>
Public Class ScanTests
    Implements IDisposable

    Private game As Process

    ''' <summary>
    ''' Pumps the main window's messages, so its timer scans, until the list reads as expected or
    ''' five seconds have passed; returns the list.
    ''' </summary>
    Private Shared Function listAfterScan(expected As String) As String
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' Polling the text lets a slow first scan pass; after five seconds the last text is
        ' returned so the assertion shows what was listed.
        While MyProject.Forms.frmMain.txtItems.Text <> expected AndAlso waited.ElapsedMilliseconds < 5000
            ' The test has no message loop of its own, so the scan timer only ticks while messages
            ' are pumped here.
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While
        Return MyProject.Forms.frmMain.txtItems.Text
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If game IsNot Nothing Then
            game.Kill()
            game.WaitForExit()
        End If
        MyProject.Forms.frmSettings.Dispose()
        MyProject.Forms.frmMain.Dispose()
    End Sub

    <Fact>
    Public Sub listsItemsWithinRadiusAndWhitelist()
        Dim start As New ProcessStartInfo(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/game"),
                                          "20 20 21,19,5 17,20,5 20,22,6") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        game = Process.Start(start)
        ' The first output line is skipped; the three lines after it are read by their
        ' space-separated positions.
        game.StandardOutput.ReadLine()
        Dim settings As frmSettings = SettingsTests.openSettings()
        settings.txtPlayerX.Text = game.StandardOutput.ReadLine().Split(" "c)(2)
        settings.txtISprite.Text = game.StandardOutput.ReadLine().Split(" "c)(1)
        Dim offsets As String() = game.StandardOutput.ReadLine().Split(" "c)
        settings.txtMapOffsetX.Text = offsets(1)
        settings.txtMapOffsetY.Text = offsets(2)
        ' With the player at 20,20 and radius 2, cells 18 to 22 on each axis are scanned. 21,19
        ' and 20,22 fall inside, and 17,20 falls outside.
        settings.cmbRadius.SelectedIndex = 2
        settings.chkUseWhitelist.Checked = True
        settings.txtWhiteList.Text = "5"
        settings.btnApply.PerformClick()
        ' The whitelist "5" keeps sprite 5 at 21,19 and drops sprite 6 at 20,22.
        Assert.Equal("5 at 21,19", listAfterScan("5 at 21,19"))
        settings.chkUseWhitelist.Checked = False
        settings.btnApply.PerformClick()
        ' Rows are scanned by ascending y, so y 19 is listed before y 22.
        Assert.Equal("5 at 21,19" & vbLf & "6 at 20,22", listAfterScan("5 at 21,19" & vbLf & "6 at 20,22"))
    End Sub

    <Fact>
    Public Sub saysWhenGameIsNotRunning()
        MyProject.Forms.frmMain.Show()
        Assert.Equal("game is not running", listAfterScan("game is not running"))
    End Sub
End Class
