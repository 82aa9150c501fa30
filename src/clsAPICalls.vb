' Makes the uxtheme SetWindowTheme function callable from managed code through several overloads.
' Each theme argument can be given as a string or as an Integer, and the window handle as a
' HandleRef or an IntPtr. Callers pick the overload by the argument types.
Imports System.Runtime.InteropServices
Public Class clsAPICalls
    ''' <summary>
    ''' Passing the handle as a HandleRef keeps its managed owner from being collected until the
    ''' native call returns.
    ''' </summary>
    Declare Unicode Function SetWindowTheme Lib "uxtheme.dll" (ByVal hWnd As HandleRef, ByVal pszSubAppName As String, ByVal pszSubIdList As String) As Integer

    ''' <summary>
    ''' ExactSpelling binds to the export named exactly SetWindowTheme, with no A or W suffix
    ''' search.
    ''' </summary>
    <DllImport("uxtheme.dll", EntryPoint:="SetWindowTheme", ExactSpelling:=True, CharSet:=CharSet.Unicode)>
    Public Shared Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal pszSubAppName As String, ByVal pszSubIdList As String) As Integer
    End Function

    ''' <summary>
    ''' The Integer forms let a number stand in for either string argument.
    ''' </summary>
    <DllImport("uxtheme.dll", EntryPoint:="SetWindowTheme", ExactSpelling:=True, CharSet:=CharSet.Unicode)>
    Public Shared Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal pszSubAppName As Integer, ByVal pszSubIdList As String) As Integer
    End Function

    <DllImport("uxtheme.dll", EntryPoint:="SetWindowTheme", ExactSpelling:=True, CharSet:=CharSet.Unicode)>
    Public Shared Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal pszSubAppName As String, ByVal pszSubIdList As Integer) As Integer
    End Function

    <DllImport("uxtheme.dll", EntryPoint:="SetWindowTheme", ExactSpelling:=True, CharSet:=CharSet.Unicode)>
    Public Shared Function SetWindowTheme(ByVal hWnd As IntPtr, ByVal pszSubAppName As Integer, ByVal pszSubIdList As Integer) As Integer
    End Function
End Class
