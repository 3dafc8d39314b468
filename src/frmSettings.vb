Public Class frmSettings

    ''' <summary>
    ''' Set by btnApply_Click once every field, the whitelist too, has been applied.
    ''' </summary>
    Private applied As Boolean

    ''' <summary>
    ''' Fills the controls from the stored settings. The stored radius is used directly as the combo
    ''' index, because item N of the list is the text "N" (for example, radius 3 selects "3").
    ''' </summary>
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPlayerX.Text = My.Settings.memXpos
        txtISprite.Text = My.Settings.memItemSprite
        txtMapOffsetX.Text = My.Settings.memOffsetX
        txtMapOffsetY.Text = My.Settings.memOffsetY
        cmbRadius.SelectedIndex = My.Settings.radius
        chkUseWhitelist.Checked = My.Settings.useWhitelist
        chkTopmost.Checked = My.Settings.topMost
        txtWhiteList.Text = My.Settings.whitelist
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by three of the numeric boxes. It drops any key that is neither a digit nor a control
    ''' character, so Backspace still works. txtMapOffsetY is not hooked here, so the parse in
    ''' btnApply_Click is its only check.
    ''' </summary>
    Private Sub txtNumber_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPlayerX.KeyPress, txtMapOffsetX.KeyPress, txtISprite.KeyPress
        If Char.IsDigit(e.KeyChar) = False And Char.IsControl(e.KeyChar) = False Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' PerformClick runs btnApply_Click first. Save and Close run only if every field was applied
    ''' there; after a failure nothing is saved and the dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        btnApply.PerformClick()
        If applied Then
            My.Settings.Save()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fields are parsed in order. The first failure shows a message, puts the stored value back in
    ''' the box, focuses it and exits. Settings applied before it stay changed, and those after it
    ''' are left untouched.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        applied = False
        Try
            My.Settings.memXpos = Integer.Parse(txtPlayerX.Text)
        Catch ex As Exception
            MessageBox.Show("Error in Player X")
            txtPlayerX.Text = My.Settings.memXpos
            txtPlayerX.Focus()
            Exit Sub
        End Try

        Try
            My.Settings.memItemSprite = Integer.Parse(txtISprite.Text)
        Catch ex As Exception
            MessageBox.Show("Error in isprite")
            txtISprite.Text = My.Settings.memItemSprite
            txtISprite.Focus()
            Exit Sub
        End Try

        Try
            My.Settings.memOffsetX = Integer.Parse(txtMapOffsetX.Text)
        Catch ex As Exception
            MessageBox.Show("Error in OffsetX")
            txtMapOffsetX.Text = My.Settings.memOffsetX
            txtMapOffsetX.Focus()
            Exit Sub
        End Try

        Try
            ' memOffsetY is stored as text, so the parsed number is turned back into a string:
            ' "007" parses to 7 and is stored as "7".
            My.Settings.memOffsetY = CStr(Integer.Parse(txtMapOffsetY.Text))
        Catch ex As Exception
            MessageBox.Show("Error in OffsetY")
            txtMapOffsetY.Text = My.Settings.memOffsetY
            txtMapOffsetY.Focus()
            Exit Sub
        End Try

        My.Settings.topMost = chkTopmost.Checked
        ' The new TopMost value takes effect on the main window at once, not only on the next
        ' start.
        frmMain.TopMost = chkTopmost.Checked
        My.Settings.useWhitelist = chkUseWhitelist.Checked
        My.Settings.radius = cmbRadius.SelectedIndex
        Try
            ' The stored text changes only if parseWhitelist succeeds. A failing list leaves both
            ' the main window's whitelist and the saved text as they were.
            frmMain.spriteWhitelist = frmMain.parseWhitelist(txtWhiteList.Text)
            My.Settings.whitelist = txtWhiteList.Text
            applied = True
        Catch ex As Exception
            MessageBox.Show("Error in itemlist")
        End Try


    End Sub
End Class
