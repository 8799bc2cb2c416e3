Imports System.Reflection

''' <summary>
''' Checks what the saver form shows and what closes it. ShowSaver runs Check_ini_file, passes the
''' test's own command line as sDisplay, and pumps events until the browser is visible. An ini line
''' of cytelor.html must reach the browser as DataFolder\cytelor\cytelor.html, while a full address
''' passes unchanged. In both cases the pointer sits at (6, 6), and four 13-pixel borders frame a
''' browser 10 pixels smaller than the form. Raise calls a protected On method by reflection, then
''' pumps events for 0.2 seconds: five mouse events leave the form open, and the sixth disposes it.
''' An xdotool key also closes it, and a saver started with /s moves the pointer only once.
''' </summary>
Public Class SaverTests
    Inherits IniTest

    Private Shared Function ShowSaver() As frmMain
        Check_ini_file()
        Dim frm As New frmMain()
        frm.sDisplay = Environment.GetCommandLineArgs()
        frm.Show()
        Assert.True(WaitFor(Function() frm.AxWebBrowser1.Visible))
        Return frm
    End Function

    <Theory>
    <InlineData("cytelor.html", True)>
    <InlineData("http://localhost/page.html", False)>
    Public Sub SaverShowsTheIniPageFramedInBlack(ByVal firstLine As String, ByVal mapped As Boolean)
        WriteIni(firstLine)
        Using frm As frmMain = ShowSaver()
            Assert.Equal(If(mapped, DataFolder & "\cytelor\cytelor.html", firstLine), frm.AxWebBrowser1.Text)
            Assert.Equal(New Point(6, 6), Cursor.Position)
            Assert.Equal(New Size(frm.Width - 10, frm.Height - 10), frm.AxWebBrowser1.Size)
            Assert.Equal(New Rectangle(0, 0, 13, frm.Height), frm.left_border.Bounds)
            Assert.Equal(New Rectangle(0, 0, frm.Width, 13), frm.top_border.Bounds)
            Assert.Equal(New Rectangle(frm.Width - 13, 0, 13, frm.Height), frm.right_border.Bounds)
            Assert.Equal(New Rectangle(0, frm.Height - 13, frm.Width, 13), frm.bottom_border.Bounds)
        End Using
    End Sub

    <Fact>
    Public Sub KeyClosesTheSaver()
        WriteIni("cytelor.html")
        Dim frm As frmMain = ShowSaver()
        Process.Start("xdotool", "windowfocus --sync " & frm.Handle.ToInt32() & " key a").WaitForExit()
        Assert.True(WaitFor(Function() frm.IsDisposed))
    End Sub

    ''' <summary>Raises a mouse event as the control's own On method does, then lets the saver
    ''' run for a moment, as it does between real events.</summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
        WaitFor(Function() False, 0.2)
    End Sub

    <Fact>
    Public Sub SixthMouseEventClosesTheSaver()
        WriteIni("cytelor.html")
        Dim frm As frmMain = ShowSaver()
        Dim move As New MouseEventArgs(MouseButtons.None, 0, 20, 20, 0)
        Raise(frm, "OnMouseMove", move)
        Raise(frm.left_border, "OnMouseMove", move)
        Raise(frm.top_border, "OnMouseMove", move)
        Raise(frm.right_border, "OnClick", EventArgs.Empty)
        Raise(frm.bottom_border, "OnClick", EventArgs.Empty)
        Assert.False(frm.IsDisposed)
        Raise(frm.left_border, "OnMouseMove", move)
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub StartedSaverMovesThePointerOnlyOnce()
        WriteIni("cytelor.html")
        Cursor.Position = New Point(300, 300)
        Using saver As Process = StartCytelor("/s")
            Try
                Assert.True(WaitFor(Function() Cursor.Position = New Point(6, 6)))
                Cursor.Position = New Point(300, 300)
                WaitFor(Function() False, 1)
                Assert.Equal(New Point(300, 300), Cursor.Position)
            Finally
                saver.Kill()
            End Try
        End Using
    End Sub
End Class
