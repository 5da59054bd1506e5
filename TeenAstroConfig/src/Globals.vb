''' <summary>
''' Types and helpers that the dialog's partial files use.
''' </summary>
Public Structure LOCSITE
    Dim sName As String
    Dim Zone As Short
    Dim nNS As Short ' 0: N, 1: S
    Dim LatDeg As Short
    Dim LatMin As Short
    Dim nWE As Short ' 0: W, 1: E
    Dim LonDeg As Short
    Dim LonMin As Short
    Dim Elev As Short
End Structure

Public Structure Parsedpath
    Dim FileNameExt As String
End Structure

''' <summary>
''' The Win32 SYSTEMTIME: eight 16-bit fields in this order.
''' </summary>
Public Structure SYSTEMTIME
    Dim wYear As Short
    Dim wMonth As Short
    Dim wDayOfWeek As Short
    Dim wDay As Short
    Dim wHour As Short
    Dim wMinute As Short
    Dim wSecond As Short
    Dim wMilliseconds As Short
End Structure

Public Module Globals

    ''' <summary>
    ''' Left and Right of a string, under names that the form's own Left and Right do not hide.
    ''' </summary>
    Public Function SLeft(ByVal sIn As String, ByVal nLen As Integer) As String
        Return Strings.Left(sIn, nLen)
    End Function

    Public Function SRight(ByVal sIn As String, ByVal nLen As Integer) As String
        Return Strings.Right(sIn, nLen)
    End Function

    ''' <summary>
    ''' Waits ms milliseconds; with bDoEvents the window stays alive meanwhile.
    ''' </summary>
    Public Sub Wait(ByVal ms As Integer, ByVal bDoEvents As Boolean)
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        Do
            If bDoEvents Then Application.DoEvents()
            Threading.Thread.Sleep(If(bDoEvents, 10, ms))
        Loop While oWatch.ElapsedMilliseconds < ms
    End Sub

    ''' <summary>
    ''' The command-line arguments, commands(1) the first, at most max of them.
    ''' </summary>
    Public Sub Comline(ByRef ArgCount As Short, ByRef commands() As String, ByVal max As Short)
        ArgCount = 0
        For Each sArg As String In My.Application.CommandLineArgs
            If ArgCount >= max Then Exit For
            ArgCount = ArgCount + 1
            commands(ArgCount) = sArg
        Next
    End Sub

End Module
