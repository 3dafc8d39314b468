Public Class frmMain

    ''' <summary>
    ''' The sprite numbers that the scan lists while the whitelist is in use.
    ''' </summary>
    Public spriteWhitelist As List(Of Integer)

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = My.Settings.topMost
        spriteWhitelist = parseWhitelist(My.Settings.whitelist)
    End Sub

    ''' <summary>
    ''' One sprite number per line, blank lines skipped. A line that is not a whole number throws.
    ''' </summary>
    Public Function parseWhitelist(text As String) As List(Of Integer)
        Dim sprites As New List(Of Integer)
        For Each line As String In text.Split(vbLf)
            If line.Trim() <> "" Then sprites.Add(Integer.Parse(line))
        Next
        Return sprites
    End Function

    ''' <summary>
    ''' Show, not ShowDialog: btnApply's DialogResult would close a dialog.
    ''' </summary>
    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        frmSettings.Show()
    End Sub
End Class
