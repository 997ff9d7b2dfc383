Imports System
Imports System.Runtime.InteropServices

Public Class User32

    Public Declare Function GetAsyncKeyState Lib "user32" ( _
                  ByVal vKey As Integer) As Integer

    Public Shared Function LeftButton() As Boolean
        ' &H8000 means the key, here the left mouse button, is down now.
        Return (GetAsyncKeyState(Keys.LButton) And &H8000) <> 0
    End Function

End Class
