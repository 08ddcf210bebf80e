' Stand-in for the Windows DLL functions user32 GetSystemMetrics and winmm timeGetTime and
' mciSendString, absent here: the same work done in Visual Basic.
Module WinApi

    ' The primary screen's width (index 0, SM_CXSCREEN) or height (index 1, SM_CYSCREEN); 0 otherwise.
    Public Function GetSystemMetrics(ByVal nIndex As Integer) As Integer
        Select Case nIndex
            Case 0
                Return Screen.PrimaryScreen.Bounds.Width
            Case 1
                Return Screen.PrimaryScreen.Bounds.Height
        End Select
        Return 0
    End Function

    ' Milliseconds since the system started.
    Public Function timeGetTime() As Long
        Return Environment.TickCount And &H7FFFFFFF
    End Function

    Private ReadOnly MciFiles As New Dictionary(Of String, String)

    ' Takes "open ""file"" alias NAME", "status NAME length" (the WAV file's length in ms, written
    ' into lpstrReturnString) and "close NAME". Returns 0, or 1 for a command it cannot do.
    Public Function mciSendString(ByVal lpstrCommand As String, ByRef lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
        Dim m = System.Text.RegularExpressions.Regex.Match(lpstrCommand, "^open\s+""(.*)""\s+alias\s+(\S+)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        If m.Success Then
            MciFiles(m.Groups(2).Value.ToLower()) = m.Groups(1).Value
            Return 0
        End If
        Dim words = lpstrCommand.Split(" "c)
        Dim name = If(words.Length > 1, words(1).ToLower(), "")
        If words(0).ToLower() = "close" Then
            MciFiles.Remove(name)
            Return 0
        End If
        If words(0).ToLower() = "status" AndAlso words.Length = 3 AndAlso words(2).ToLower() = "length" AndAlso MciFiles.ContainsKey(name) Then
            Dim ms = WavLength(MciFiles(name))
            If ms < 0 Then Return 1
            lpstrReturnString = Left(ms.ToString(), Math.Max(uReturnLength - 1, 0))
            Return 0
        End If
        Return 1
    End Function

    ' A RIFF WAVE file's length in ms: the data chunk's size over the fmt chunk's bytes per second.
    Private Function WavLength(ByVal path As String) As Long
        Try
            Using r As New IO.BinaryReader(IO.File.OpenRead(path.Replace("\"c, IO.Path.DirectorySeparatorChar)))
                If New String(r.ReadChars(4)) <> "RIFF" Then Return -1
                r.ReadInt32()
                If New String(r.ReadChars(4)) <> "WAVE" Then Return -1
                Dim bytesPerSec As Long = 0
                While r.BaseStream.Position + 8 <= r.BaseStream.Length
                    Dim id = New String(r.ReadChars(4))
                    Dim size As Long = r.ReadUInt32()
                    If id = "fmt " Then
                        r.ReadBytes(8)
                        bytesPerSec = r.ReadUInt32()
                        r.ReadBytes(CInt(size - 12 + (size And 1)))
                    ElseIf id = "data" Then
                        If bytesPerSec = 0 Then Return -1
                        Return size * 1000 \ bytesPerSec
                    Else
                        r.BaseStream.Seek(size + (size And 1), IO.SeekOrigin.Current)
                    End If
                End While
            End Using
        Catch ex As IO.IOException
        End Try
        Return -1
    End Function

End Module
