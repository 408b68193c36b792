Imports System.Reflection
Imports System.Windows.Forms

''' <summary>Window messages posted to the program's windows as the user's keys and clicks post them, through Mono's
''' own message queue (XplatUI).</summary>
Friend Module WindowMessages
    Private ReadOnly XplatUI As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
    Private ReadOnly Msg As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.Msg")

    ''' <summary>The window that has the keyboard.</summary>
    Friend Function FocusedWindow() As IntPtr
        Return CType(XplatUI.GetMethod("GetFocus", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, Nothing), IntPtr)
    End Function

    Friend Sub PostMessage(window As IntPtr, message As Integer, wParam As IntPtr, lParam As IntPtr)
        XplatUI.GetMethod("PostMessage", BindingFlags.Static Or BindingFlags.NonPublic, Nothing, {GetType(IntPtr), Msg, GetType(IntPtr), GetType(IntPtr)}, Nothing).
            Invoke(Nothing, {window, [Enum].ToObject(Msg, message), wParam, lParam})
    End Sub
End Module
