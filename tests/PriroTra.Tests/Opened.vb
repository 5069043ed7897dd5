Imports System.IO

''' <summary>
''' Puts a recording iexplore and xdg-open first on PATH while it lives, so that a test sees what
''' the program handed to the browser or the desktop's opener.
''' </summary>
Friend Class Opened
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly oldPath As String = Environment.GetEnvironmentVariable("PATH")

    Public Sub New()
        Directory.CreateDirectory(folder)
        For Each name In {"iexplore", "xdg-open"}
            Dim script = Path.Combine(folder, name)
            File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$(basename ""$0"") $*"" >> """ & Path.Combine(folder, "opened") & """" & vbLf)
            Process.Start("chmod", "+x " & script).WaitForExit()
        Next
        Environment.SetEnvironmentVariable("PATH", folder & ":" & oldPath)
    End Sub

    ''' <summary>Waits up to ten seconds for the first thing opened, as "program argument".</summary>
    Public Function First() As String
        Dim record = Path.Combine(folder, "opened")
        For i = 1 To 200
            Application.DoEvents()
            If File.Exists(record) AndAlso File.ReadAllText(record).Length > 0 Then Return File.ReadAllLines(record)(0)
            Threading.Thread.Sleep(50)
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("PATH", oldPath)
        Directory.Delete(folder, True)
    End Sub
End Class
