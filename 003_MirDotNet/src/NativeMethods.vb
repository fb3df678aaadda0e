Imports System.Runtime.InteropServices

''' <summary>
''' Windows shell calls (the file properties dialog). They only work on a Windows host.
''' </summary>
Friend NotInheritable Class NativeMethods

    ''' <summary>
    ''' Sequential layout maps these fields in order onto the Windows SHELLEXECUTEINFO structure, so
    ''' their order and types must not change.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Friend Structure SHELLEXECUTEINFO
        ''' <summary>
        ''' Must hold Marshal.SizeOf of this structure before the call.
        ''' </summary>
        Public cbSize As Integer
        Public fMask As Integer
        Public hwnd As IntPtr
        Public lpVerb As String
        Public lpFile As String
        Public lpParameters As String
        Public lpDirectory As String
        Public nShow As Integer
        Public hInstApp As IntPtr
        Public lpIDList As IntPtr
        Public lpClass As String
        Public hkeyClass As IntPtr
        Public dwHotKey As Integer
        Public hIcon As IntPtr
        Public hProcess As IntPtr
    End Structure

    ''' <summary>
    ''' On False, Marshal.GetLastWin32Error gives the reason, since SetLastError is on.
    ''' </summary>
    <DllImport("shell32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Friend Shared Function ShellExecuteEx(ByRef lpExecInfo As SHELLEXECUTEINFO) As Boolean
    End Function

End Class
