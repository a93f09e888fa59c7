' Stand-in for user32, which Mono does not have: it takes the place of src/NativeMethods.vb where
' the build is not for Windows. The calls are accepted and do nothing, so the header press no
' longer throws; the form is not dragged.
Friend NotInheritable Class NativeMethods

    Friend Const WM_NCLBUTTONDOWN As Integer = &HA1
    Friend Const HT_CAPTION As Integer = &H2

    Friend Shared Function ReleaseCapture() As Boolean
        Return True
    End Function

    Friend Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As IntPtr
        Return IntPtr.Zero
    End Function

End Class
