Imports System
Imports System.Runtime.InteropServices

Public Class User32

    Public Declare Function GetAsyncKeyState Lib "user32" ( _
                  ByVal vKey As Integer) As Integer

    Public Shared Function LeftButton() As Boolean
        ' Key code 1 is the left mouse button. &H8000 means it is down now.
        Return (GetAsyncKeyState(1) And &H8000) <> 0
    End Function

End Class
