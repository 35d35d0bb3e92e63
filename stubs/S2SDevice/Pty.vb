' Part of the S2S device stand-in (stubs/S2SDevice), not of the program: the pseudo-terminal the
' program uses as its serial port, made and driven through the C library (Linux, under Mono).
Imports System.Runtime.InteropServices

''' <summary>
''' A pseudo-terminal pair: the stand-in reads and writes the master side; the program opens the
''' slave side (or a link to it) as its serial port. The slave is also held open here, in raw mode,
''' so that the master never sees a hang-up while the program has its port closed.
''' </summary>
Friend Class Pty

    <StructLayout(LayoutKind.Sequential)>
    Private Structure PollFd
        Public Fd As Integer
        Public Events As Short
        Public REvents As Short
    End Structure

    Private Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
    Private Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
    Private Declare Ansi Function open Lib "libc" (ByVal path As String, ByVal flags As Integer) As Integer
    Private Declare Function tcgetattr Lib "libc" (ByVal fd As Integer, ByVal termios() As Byte) As Integer
    Private Declare Function tcsetattr Lib "libc" (ByVal fd As Integer, ByVal action As Integer, ByVal termios() As Byte) As Integer
    Private Declare Sub cfmakeraw Lib "libc" (ByVal termios() As Byte)
    Private Declare Function read Lib "libc" (ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    Private Declare Function write Lib "libc" (ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    Private Declare Function poll Lib "libc" (ByVal fds() As PollFd, ByVal nfds As UInteger, ByVal timeout As Integer) As Integer
    Private Declare Ansi Function symlink Lib "libc" (ByVal target As String, ByVal linkpath As String) As Integer
    Private Declare Ansi Function unlink Lib "libc" (ByVal path As String) As Integer

    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100
    Private Const POLLIN As Short = 1

    Private mMaster As Integer
    Private mSlave As Integer
    Public ReadOnly SlaveName As String

    Public Sub New()
        mMaster = posix_openpt(O_RDWR Or O_NOCTTY)
        If mMaster < 0 OrElse grantpt(mMaster) <> 0 OrElse unlockpt(mMaster) <> 0 Then
            Throw New InvalidOperationException("No pseudo-terminal could be made.")
        End If
        SlaveName = Marshal.PtrToStringAnsi(ptsname(mMaster))
        mSlave = open(SlaveName, O_RDWR Or O_NOCTTY)
        Dim termios(255) As Byte
        If mSlave < 0 OrElse tcgetattr(mSlave, termios) <> 0 Then
            Throw New InvalidOperationException("The pseudo-terminal " & SlaveName & " could not be opened.")
        End If
        cfmakeraw(termios)
        tcsetattr(mSlave, 0, termios)
    End Sub

    ''' <summary>Makes linkPath a symbolic link to the slave side, replacing an old link.</summary>
    Public Sub MakeLink(ByVal linkPath As String)
        unlink(linkPath)
        If symlink(SlaveName, linkPath) <> 0 Then
            Throw New InvalidOperationException("The link " & linkPath & " could not be made.")
        End If
    End Sub

    Public Sub RemoveLink(ByVal linkPath As String)
        unlink(linkPath)
    End Sub

    ''' <summary>Waits up to timeoutMs for bytes from the program and returns those that came.</summary>
    Public Function Receive(ByVal timeoutMs As Integer) As Byte()
        Dim fds() As PollFd = {New PollFd With {.Fd = mMaster, .Events = POLLIN}}
        If poll(fds, 1UI, timeoutMs) <= 0 OrElse (fds(0).REvents And POLLIN) = 0 Then Return New Byte() {}
        Dim buf(4095) As Byte
        Dim n As Integer = read(mMaster, buf, New IntPtr(buf.Length)).ToInt32()
        If n <= 0 Then Return New Byte() {}
        ReDim Preserve buf(n - 1)
        Return buf
    End Function

    Public Sub Send(ByVal data() As Byte)
        Dim done As Integer = 0
        Do While done < data.Length
            Dim part(data.Length - done - 1) As Byte
            Array.Copy(data, done, part, 0, part.Length)
            Dim n As Integer = write(mMaster, part, New IntPtr(part.Length)).ToInt32()
            If n <= 0 Then Threading.Thread.Sleep(1) Else done += n
        Loop
    End Sub

End Class
