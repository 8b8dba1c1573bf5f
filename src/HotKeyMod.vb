' Declares Win32 modifier flags, the hotkey message code and User32 signatures for registering and
' unregistering system-wide hotkeys on a window handle.
Imports System.Runtime.InteropServices


Module HotKeyMod
    Public Const MOD_ALT = &H1
    Public Const MOD_CONTROL = &H2
    Public Const MOD_SHIFT = &H4
    Public Const WM_HOTKEY = &H312

    ''' <summary>
    ''' Values are distinct bits, so they can be combined with Or, e.g. Alt Or Control gives 3, for
    ''' fsModifiers.
    ''' </summary>
    Public Enum KeyModifiers
        NoMod = 0
        Alt = MOD_ALT
        Control = MOD_CONTROL
        Shift = MOD_SHIFT
    End Enum

    ''' <summary>
    ''' Returns nonzero on success and zero on failure.
    ''' </summary>
    <DllImport("User32.dll")> _
    Public Function RegisterHotKey(ByVal hwnd As System.IntPtr, ByVal id As Integer, ByVal fsModifiers As Integer, ByVal vk As Integer) As Integer
    End Function
    <DllImport("User32.dll")> _
    Public Function UnregisterHotKey(ByVal hwnd As System.IntPtr, ByVal id As Integer) As Integer
    End Function

End Module
