''' <summary>
''' Drives the settings dialog through the main window's button and checks what Apply and OK store
''' in My.Settings and pass to the main window. openSettings opens the dialog the way a user does.
''' clickClosingMessages lets a click that shows a message return by closing that message from a
''' timer. Each test stores settings first, then edits fields and clicks. The tests check that a bad
''' field shows one message and gets back its stored value. They also check that fields before the
''' bad one stay applied, fields after it do not, and OK saves nothing unless every field is
''' accepted.
''' </summary>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' Shows the main window as the program starts it, then opens the settings through its button.
    ''' </summary>
    Friend Shared Function openSettings() As frmSettings
        MyProject.Forms.frmMain.Show()
        MyProject.Forms.frmMain.btnSettings.PerformClick()
        Return MyProject.Forms.frmSettings
    End Function

    ''' <summary>
    ''' Clicks the button and closes the message box that the click shows; returns how many it closed.
    ''' </summary>
    Friend Shared Function clickClosingMessages(button As Button) As Integer
        Dim closed As Integer = 0
        ' A Windows Forms timer ticks on the UI thread, so it runs inside the modal loop of the
        ' message the click shows. Without it, PerformClick would block.
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick,
            Sub()
                ' The forms are copied to an array first, because closing a form changes OpenForms
                ' while it is being enumerated.
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    ' Any form other than the two application forms is counted as the message and
                    ' closed.
                    If Not TypeOf f Is frmMain AndAlso Not TypeOf f Is frmSettings Then
                        closed += 1
                        f.Close()
                    End If
                Next
            End Sub
        closer.Start()
        button.PerformClick()
        ' The click has returned by now, so disposing the timer stops it before it can close
        ' anything later.
        closer.Dispose()
        Return closed
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        MyProject.Forms.frmSettings.Dispose()
        MyProject.Forms.frmMain.Dispose()
    End Sub

    <Fact>
    Public Sub dialogShowsStoredSettings()
        ' These values are stored before the dialog opens, so the fields must show them when it
        ' loads.
        MySettings.Default.memXpos = 11
        MySettings.Default.memOffsetY = "40"
        MySettings.Default.radius = 3
        MySettings.Default.useWhitelist = False
        MySettings.Default.whitelist = "5"
        Dim settings As frmSettings = openSettings()
        Assert.True(settings.Visible)
        Assert.Equal("DS Settings", settings.Text)
        Assert.Equal("11", settings.txtPlayerX.Text)
        Assert.Equal("40", settings.txtMapOffsetY.Text)
        Assert.Equal("3", settings.cmbRadius.Text)
        Assert.False(settings.chkUseWhitelist.Checked)
        Assert.Equal("5", settings.txtWhiteList.Text)
    End Sub

    <Fact>
    Public Sub applyStoresSettingsAndKeepsDialogOpen()
        Dim settings As frmSettings = openSettings()
        settings.txtPlayerX.Text = "1000"
        ' The leading zeros must be dropped, so "007" is stored as "7".
        settings.txtMapOffsetY.Text = "007"
        settings.cmbRadius.SelectedIndex = 4
        settings.chkTopmost.Checked = False
        ' The blank middle line must be skipped, so the list becomes {12, 34}.
        settings.txtWhiteList.Text = "12" & vbCrLf & vbCrLf & "34"
        settings.btnApply.PerformClick()
        Assert.Equal(1000, MySettings.Default.memXpos)
        Assert.Equal("7", MySettings.Default.memOffsetY)
        Assert.Equal(4, MySettings.Default.radius)
        Assert.False(MySettings.Default.topMost)
        ' Apply also updates the main window's TopMost at once, not only the stored setting.
        Assert.False(MyProject.Forms.frmMain.TopMost)
        Assert.Equal({12, 34}, MyProject.Forms.frmMain.spriteWhitelist)
        Assert.True(settings.Visible)
    End Sub

    <Fact>
    Public Sub okAppliesSavesAndCloses()
        Dim settings As frmSettings = openSettings()
        settings.txtISprite.Text = "4242"
        settings.btnOk.PerformClick()
        Assert.False(settings.Visible)
        ' Zeroing the value in memory and then reloading proves that 4242 came from the saved
        ' settings.
        MySettings.Default.memItemSprite = 0
        MySettings.Default.Reload()
        Assert.Equal(4242, MySettings.Default.memItemSprite)
    End Sub

    <Fact>
    Public Sub okWithBadFieldSavesNothingAndStaysOpen()
        Dim settings As frmSettings = openSettings()
        settings.txtPlayerX.Text = "123"
        settings.txtMapOffsetY.Text = "abc"
        Assert.Equal(1, clickClosingMessages(settings.btnOk))
        Assert.True(settings.Visible)
        MySettings.Default.Reload()
        ' 123 was valid and came before the bad field, yet it was not saved, because OK saves only
        ' when all fields are accepted.
        Assert.NotEqual(123, MySettings.Default.memXpos)
    End Sub

    <Fact>
    Public Sub badFieldRestoresItAndLeavesLaterFieldsUnapplied()
        MySettings.Default.memOffsetX = 9
        MySettings.Default.radius = 2
        Dim settings As frmSettings = openSettings()
        settings.txtISprite.Text = "77"
        settings.txtMapOffsetX.Text = "x"
        settings.cmbRadius.SelectedIndex = 5
        ' The sprite field is applied before the bad offset field. The offset field then gets back
        ' its stored 9, and the radius after it stays 2 rather than becoming 5.
        Assert.Equal(1, clickClosingMessages(settings.btnApply))
        Assert.Equal(77, MySettings.Default.memItemSprite)
        Assert.Equal("9", settings.txtMapOffsetX.Text)
        Assert.Equal(9, MySettings.Default.memOffsetX)
        Assert.Equal(2, MySettings.Default.radius)
    End Sub

    <Fact>
    Public Sub badWhitelistKeepsOldList()
        MySettings.Default.whitelist = "3"
        Dim settings As frmSettings = openSettings()
        settings.txtWhiteList.Text = "3" & vbCrLf & "three"
        ' "three" fails to parse, so the main window keeps the list {3} and the stored text stays
        ' "3".
        Assert.Equal(1, clickClosingMessages(settings.btnApply))
        Assert.Equal({3}, MyProject.Forms.frmMain.spriteWhitelist)
        Assert.Equal("3", MySettings.Default.whitelist)
    End Sub
End Class
