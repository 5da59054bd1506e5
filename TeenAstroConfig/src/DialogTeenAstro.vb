' Partial configuration form holding mount, motor and encoder settings, port and station limits,
' and Win32 time and sleep declarations; Option Strict Off allows late binding and implicit
' narrowing.
Option Strict Off
Option Explicit On

Imports System.Net.Sockets

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class DialogTeenAstro
    Inherits System.Windows.Forms.Form


    Const MAX_COM_PORTS As Short = 20
    Const MAX_STATIONS As Short = 3


    Dim oINI As IOatINI

    Public _nMountType, _nMountTypeActual As Short
    Public _nRARotation, _nDERotation As Short
    Public _nRAMicroSteps, _nDEMicroSteps As Short
    Public _nSpeedDefault As Short

    Public _nEncRARotation As Short
    Public _nEncDERotation As Short

    ''' <summary>
    ''' These match the Win32 dwPlatformId codes.
    ''' </summary>
    Public Const VER_PLATFORM_WIN32s As Short = 0
    Public Const VER_PLATFORM_WIN32_WINDOWS As Short = 1
    Public Const VER_PLATFORM_WIN32_NT As Short = 2


    Public parsed As Parsedpath

    ''' <summary>
    ''' GetSystemTime and SetSystemTime work in UTC, not local time.
    ''' </summary>
    Public Declare Sub GetSystemTime Lib "kernel32" (ByRef lpSystemTime As SYSTEMTIME)
    Public Declare Sub SetSystemTime Lib "kernel32" (ByRef lpSystemTime As SYSTEMTIME)
    ''' <summary>
    ''' Blocks the calling thread, so a UI-thread call freezes the dialog.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents LabelNoEncoder As System.Windows.Forms.Label
End Class
