''' <summary>
''' Starts Cytelor.exe under Mono with /p and watches the result through the X server, so an X
''' display and libX11 are needed. ChildWindowCount returns XQueryTree's count of a window's direct
''' children on the default display, which is opened once for the class. Given the host form's
''' handle, the preview must give that form exactly one child within ten seconds. Given no handle,
''' the pointer must move from (300, 300) to (6, 6). Each process is killed in Finally, even after a
''' failed assertion.
''' </summary>
Public Class PreviewTests
    Inherits IniTest

    Private Declare Function XOpenDisplay Lib "libX11.so.6" (ByVal name As IntPtr) As IntPtr
    Private Declare Function XQueryTree Lib "libX11.so.6" (ByVal display As IntPtr, ByVal window As IntPtr, ByRef root As IntPtr, ByRef parent As IntPtr, ByRef children As IntPtr, ByRef count As Integer) As Integer

    Private Shared ReadOnly display As IntPtr = XOpenDisplay(IntPtr.Zero)

    Private Shared Function ChildWindowCount(ByVal window As IntPtr) As Integer
        Dim root, parent, children As IntPtr
        Dim count As Integer
        XQueryTree(display, window, root, parent, children, count)
        Return count
    End Function

    <Fact>
    Public Sub PreviewBecomesAChildOfTheGivenWindow()
        WriteIni("cytelor.html")
        Using host As New Form()
            host.Show()
            Assert.Equal(0, ChildWindowCount(host.Handle))
            Dim preview As Process = StartCytelor("/p " & host.Handle.ToInt32())
            Try
                Assert.True(WaitFor(Function() ChildWindowCount(host.Handle) = 1))
            Finally
                preview.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PreviewWithoutAHandleRunsTheSaver()
        WriteIni("cytelor.html")
        Cursor.Position = New Point(300, 300)
        Dim saver As Process = StartCytelor("/p")
        Try
            Assert.True(WaitFor(Function() Cursor.Position = New Point(6, 6)))
        Finally
            saver.Kill()
        End Try
    End Sub
End Class
