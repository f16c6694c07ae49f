''' <summary>
''' Wraps a few user32 calls for working with edit windows by handle. Undo, Cut, Copy, Paste and
''' Delete each send the matching WM_ message to the given handle with zero wParam and lParam.
''' GetFrameWorkControl maps a native handle to its WinForms Control, climbing through GetParent
''' until a handle resolves to a control or the handle is zero, in which case it returns Nothing.
''' EM_CANUNDO, EM_EMPTYUNDOBUFFER and GetFocus are declared for callers to use.
''' </summary>
Public Class Win32API

    Public Const EM_CANUNDO As Int32 = &HC6
    Public Const EM_EMPTYUNDOBUFFER As Int32 = &HCD

    Public Const WM_CUT As Int32 = &H300
    Public Const WM_COPY As Int32 = &H301
    Public Const WM_PASTE As Int32 = &H302
    Public Const WM_CLEAR As Int32 = &H303
    Public Const WM_UNDO As Int32 = &H304

    Public Shared Function GetFrameWorkControl(ByVal hControl As IntPtr) As Control
        Dim ctl As Control = Nothing
        If hControl.ToInt32() Then
            ctl = Control.FromHandle(hControl)
            If ctl Is Nothing Then
                'if the ctl is nothing maybe need check the parent control
                ctl = GetFrameWorkControl(GetParent(hControl))
            End If
        End If
        Return ctl
    End Function

    Public Shared Sub Undo(ByVal hEdit As System.IntPtr)
        SendMessage(hEdit, WM_UNDO, 0, 0)
    End Sub
    Public Shared Sub Cut(ByVal hedit As IntPtr)
        SendMessage(hedit, WM_CUT, 0, 0)
    End Sub
    Public Shared Sub Copy(ByVal hedit As IntPtr)
        SendMessage(hedit, WM_COPY, 0, 0)
    End Sub
    Public Shared Sub Paste(ByVal hedit As IntPtr)
        SendMessage(hedit, WM_PASTE, 0, 0)
    End Sub
    Public Shared Sub Delete(ByVal hedit As IntPtr)
        SendMessage(hedit, WM_CLEAR, 0, 0)
    End Sub
    Public Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As System.IntPtr, ByVal uMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Public Declare Function GetFocus Lib "user32.dll" () As IntPtr


    Public Declare Function GetParent Lib "user32.dll" (ByVal hWnd As IntPtr) As IntPtr
End Class
