Imports System.Runtime.InteropServices

''' <summary>
''' Gives a borderless form the desktop window manager's shadow. Where dwmapi.dll does not exist
''' (Mono, older Windows) the form is left as it is.
''' </summary>
Public Class DropShadowHelper
    <DllImport("dwmapi.dll")>
    Private Shared Function DwmSetWindowAttribute(hwnd As IntPtr, attr As Integer, ByRef attrValue As Integer, attrSize As Integer) As Integer
    End Function

    <DllImport("dwmapi.dll")>
    Private Shared Function DwmExtendFrameIntoClientArea(hWnd As IntPtr, ByRef pMarInset As MARGINS) As Integer
    End Function

    <StructLayout(LayoutKind.Sequential)>
    Private Structure MARGINS
        Public leftWidth As Integer
        Public rightWidth As Integer
        Public topHeight As Integer
        Public bottomHeight As Integer
    End Structure

    ' DWMWA_NCRENDERING_POLICY set to DWMNCRP_ENABLED lets a borderless window draw a shadow.
    Private Const DWMWA_NCRENDERING_POLICY As Integer = 2
    Private Const DWMNCRP_ENABLED As Integer = 2

    Public Shared Sub ApplyShadows(form As Form)
        Try
            Dim policy As Integer = DWMNCRP_ENABLED
            DwmSetWindowAttribute(form.Handle, DWMWA_NCRENDERING_POLICY, policy, 4)
            Dim margins As New MARGINS With {.leftWidth = 1, .rightWidth = 1, .topHeight = 1, .bottomHeight = 1}
            DwmExtendFrameIntoClientArea(form.Handle, margins)
        Catch ex As DllNotFoundException
        Catch ex As EntryPointNotFoundException
        End Try
    End Sub
End Class
