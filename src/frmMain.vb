Imports System.Runtime.InteropServices
Public Class frmMain

    ''' <summary>
    ''' The name of the game's process, whose memory the scan reads.
    ''' </summary>
    Const gameProcess As String = "game"
    Const PROCESS_VM_READ As Integer = &H10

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

    ''' <summary>
    ''' Lists the items within radius of the player. The sprite of map cell (x, y) is the Int32 at
    ''' isprite + x * OffsetX + y * OffsetY; 0 is no item.
    ''' </summary>
    Private Sub tmrScan_Tick(sender As Object, e As EventArgs) Handles tmrScan.Tick
        Dim games As Process() = Process.GetProcessesByName(gameProcess)
        If games.Length = 0 Then
            txtItems.Text = gameProcess & " is not running"
            Exit Sub
        End If
        Dim handle As IntPtr = OpenProcess(PROCESS_VM_READ, False, games(0).Id)
        Dim playerX As Integer = readInt(handle, My.Settings.memXpos)
        Dim playerY As Integer = readInt(handle, My.Settings.memXpos + 4)
        Dim radius As Integer = My.Settings.radius
        Dim items As New List(Of String)
        For y As Integer = playerY - radius To playerY + radius
            For x As Integer = playerX - radius To playerX + radius
                Dim sprite As Integer = readInt(handle, My.Settings.memItemSprite + x * My.Settings.memOffsetX + y * Val(My.Settings.memOffsetY))
                If sprite <> 0 AndAlso (Not My.Settings.useWhitelist OrElse spriteWhitelist.Contains(sprite)) Then
                    items.Add(sprite & " at " & x & "," & y)
                End If
            Next
        Next
        CloseHandle(handle)
        txtItems.Lines = items.ToArray()
    End Sub

    Private Function readInt(handle As IntPtr, address As Integer) As Integer
        Dim value As Integer
        ReadProcessMemory(handle, New IntPtr(address), value, New IntPtr(4), Nothing)
        Return value
    End Function

    <DllImport("kernel32.dll")>
    Private Shared Function OpenProcess(dwDesiredAccess As Integer, bInheritHandle As Boolean, dwProcessId As Integer) As IntPtr
    End Function

    <DllImport("kernel32.dll")>
    Private Shared Function ReadProcessMemory(hProcess As IntPtr, lpBaseAddress As IntPtr, ByRef lpBuffer As Integer, nSize As IntPtr, ByRef lpNumberOfBytesRead As IntPtr) As Boolean
    End Function

    <DllImport("kernel32.dll")>
    Private Shared Function CloseHandle(hObject As IntPtr) As Boolean
    End Function
End Class
