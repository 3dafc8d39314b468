Imports System.Runtime.InteropServices
' TransparentRichTextBox Class
Public Class TransparentRichTextBox
    Inherits RichTextBox

    ''' <summary>
    ''' When msftedit.dll loads, the control is created with the RICHEDIT50W class and the 0x20
    ''' extended style (WS_EX_TRANSPARENT). Otherwise the base parameters are returned unchanged.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams()
            If LoadLibrary("msftedit.dll") <> IntPtr.Zero Then
                cp.ExStyle = cp.ExStyle Or &H20
                cp.ClassName = "RICHEDIT50W"
            End If
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' The library is loaded only so the class name exists. The handle is compared to zero and
    ''' never freed.
    ''' </summary>
    <DllImport("kernel32.dll", CharSet:=CharSet.Auto)>
    Private Shared Function LoadLibrary(lpFileName As String) As IntPtr
    End Function

End Class
