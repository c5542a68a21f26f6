''' <summary>
''' Runs the door panel stand-in on a port for one test: its link COMn stands in the working
''' folder, where the program opens its port.
''' </summary>
Friend Class DoorPanelStandIn
    Implements IDisposable

    Private ReadOnly panel As Process
    Private ReadOnly port As Integer

    Public Sub New(ByVal port As Integer, ByVal cid As String)
        Me.port = port
        Dim exe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DoorPanel.exe")
        panel = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & port & " " & cid) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Environment.CurrentDirectory})
        ' The stand-in names its link once the link is made.
        panel.StandardOutput.ReadLine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Module1.MySerialPort1.IsOpen Then Module1.MySerialPort1.Close()
        panel.Kill()
        panel.WaitForExit()
        IO.File.Delete("COM" & port)
    End Sub

End Class
