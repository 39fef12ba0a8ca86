Imports System.Runtime.InteropServices

Public Class DateTimeUtil

    ''' <summary>
    ''' Win32 SetSystemTime takes the time in UTC; SetLastError lets Marshal.GetLastWin32Error
    ''' report why a call failed.
    ''' </summary>
    <DllImport("kernel32.dll", EntryPoint:="SetSystemTime", SetLastError:=True)>
    Public Shared Function SetSystemTime(ByRef theDateTime As SYSTEMTIME) As Boolean
    End Function

    Public Shared Function SetTime(w As Date) As Boolean
        Dim st As SYSTEMTIME
        st = New SYSTEMTIME
        ' Converted to UTC because SetSystemTime expects UTC; a Local or Unspecified Date is
        ' treated as local time and shifted.
        w = w.ToUniversalTime()
        st.wDay = w.Day
        st.wYear = w.Year
        st.wMonth = w.Month
        st.wMinute = w.Minute
        st.wHour = w.Hour
        st.wSecond = w.Second
        st.wMilliseconds = w.Millisecond

        ' Returns False when the OS refuses the change, for example when the process lacks the
        ' privilege to set the clock.
        If Not SetSystemTime(st) Then
            Return False
        Else
            Return True
        End If

    End Function

End Class
