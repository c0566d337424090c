Imports System.Runtime.InteropServices

''' <summary>
''' Catches what the PlaySound stand-in in stubs/ writes on standard error while an action runs.
''' </summary>
Friend Module StandInOutput
    ''' <summary>
    ''' Raw POSIX calls on file descriptor 2 catch output written below .NET, which redirecting
    ''' Console.Error would miss.
    ''' </summary>
    <DllImport("libc")> Private Function pipe(<[In], Out> Fds As Integer()) As Integer
    End Function
    <DllImport("libc")> Private Function dup(Fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function dup2(Fd As Integer, Fd2 As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function close(Fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function read(Fd As Integer, Buffer As Byte(), Count As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Redirects descriptor 2 into a pipe while Action runs, and restores it even if Action throws.
    ''' It then returns up to 64 KiB of what was written, decoded as UTF-8.
    ''' </summary>
    Public Function StandardErrorOf(Action As Action) As String
        Dim Fds(1) As Integer
        Dim Buffer(65535) As Byte
        pipe(Fds)
        Dim Saved As Integer = dup(2)
        dup2(Fds(1), 2)
        ' Closing the spare write end leaves descriptor 2 as its only holder. Once standard error
        ' is restored, read then sees end of file instead of blocking when nothing was written.
        close(Fds(1))
        Try
            Action()
        Finally
            dup2(Saved, 2)
            close(Saved)
        End Try
        Dim Count As Integer = read(Fds(0), Buffer, New IntPtr(Buffer.Length)).ToInt32()
        close(Fds(0))
        ' A failed read returns -1, so the count is clamped to zero.
        Return System.Text.Encoding.UTF8.GetString(Buffer, 0, Math.Max(Count, 0))
    End Function
End Module
