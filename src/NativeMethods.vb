Imports System.Runtime.InteropServices

''' <summary>
''' The user32 calls that let a borderless form be dragged by its header panel.
''' </summary>
Friend NotInheritable Class NativeMethods

    Friend Const WM_NCLBUTTONDOWN As Integer = &HA1
    Friend Const HT_CAPTION As Integer = &H2

    <DllImport("user32.dll")> _
    Friend Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll")> _
    Friend Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As IntPtr
    End Function

End Class
