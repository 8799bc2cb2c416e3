''' <summary>
''' Checks the settings dialog against an ini written by WriteIni. ShowOptions runs Check_ini_file
''' before it builds and shows the form, so the text box is expected to start with the ini's first
''' line. After OK, the form must be disposed, and a second Check_ini_file must yield the typed page
''' in g_htmlPath. After Cancel, the form must be disposed and the ini's bytes must be unchanged.
''' </summary>
Public Class OptionsTests
    Inherits IniTest

    Private Shared Function ShowOptions() As frmOptions
        Check_ini_file()
        Dim frm As New frmOptions()
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub OkWritesThePageThatTheSaverReads()
        WriteIni("cytelor.html")
        Dim frm As frmOptions = ShowOptions()
        Assert.Equal("cytelor.html", frm.txtPage.Text)
        frm.txtPage.Text = "http://localhost/other.html"
        frm.btnOK.PerformClick()
        Assert.True(frm.IsDisposed)
        Check_ini_file()
        Assert.Equal("http://localhost/other.html", g_htmlPath)
    End Sub

    <Fact>
    Public Sub CancelLeavesTheIniAsItWas()
        WriteIni("cytelor.html")
        Dim before As Byte() = File.ReadAllBytes(IniPath)
        Dim frm As frmOptions = ShowOptions()
        frm.txtPage.Text = "http://localhost/other.html"
        frm.btnCancel.PerformClick()
        Assert.True(frm.IsDisposed)
        Assert.Equal(before, File.ReadAllBytes(IniPath))
    End Sub
End Class
