<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: each writes the ini that it needs, and the ini that was there before is
''' put back afterwards.
''' </summary>
Public MustInherit Class IniTest
    Implements IDisposable

    Protected Shared ReadOnly DataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
    Protected Shared ReadOnly IniPath As String = Path.Combine(DataFolder, "cytelor", "cytelor.ini")
    Private ReadOnly saved As Byte()

    Protected Sub New()
        If File.Exists(IniPath) Then saved = File.ReadAllBytes(IniPath)
    End Sub

    Protected Shared Sub WriteIni(ByVal firstLine As String)
        Directory.CreateDirectory(Path.GetDirectoryName(IniPath))
        File.WriteAllText(IniPath, firstLine & vbCrLf)
    End Sub

    ''' <summary>Pumps the forms' events until the condition holds, for at most the given time.</summary>
    Protected Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until condition()
            If watch.Elapsed.TotalSeconds > seconds Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Starts Cytelor.exe under Mono, as a user does.</summary>
    Protected Shared Function StartCytelor(ByVal arguments As String) As Process
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Cytelor.exe")
        Return Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & arguments) With {.UseShellExecute = False})
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If saved Is Nothing Then File.Delete(IniPath) Else File.WriteAllBytes(IniPath, saved)
    End Sub
End Class
