' Stand-in for the aMazing 3D maze game, which is not in these files and is not rebuilt.
' The menu's Start runs it as maze.exe, with no arguments, from the program folder. It reads the
' maze chosen in the menu's Options (options.txt), loads that .aum file (width, height, then the
' cell codes with x in the outer loop) and prints its name and size.
Imports System.IO

Module Maze

    Sub Main()
        Dim name As String = ""
        If File.Exists("options.txt") Then name = File.ReadAllText("options.txt").Trim()
        If name = "" Then
            Console.WriteLine("No maze is chosen: choose one in the menu's Options.")
            Return
        End If
        Dim lines() As String = File.ReadAllLines(name)
        Dim width As Integer = CInt(lines(0))
        Dim height As Integer = CInt(lines(1))
        Dim cells(width, height) As Integer
        For x = 0 To width
            For y = 0 To height
                cells(x, y) = CInt(lines(2 + x * (height + 1) + y))
            Next
        Next
        Console.WriteLine("Playing maze " & name & ", " & width & " x " & height & " cells.")
    End Sub
End Module
