Imports System.IO

''' <summary>
''' A stand-in radio (stubs/radio) plugged in for a test with stubs/plug, in the test's current
''' folder, where the program opens "COMn" and the WMI stand-in looks for devices. The port becomes
''' the program's CurrComPort. Dispose unplugs it (and closes the program's port on it);
''' a memory file it made itself is deleted then.
''' </summary>
Public Class StandInRadio
    Implements IDisposable

    Public ReadOnly Port As Short
    Public ReadOnly MemFile As String
    Private ReadOnly plug As Process
    Private ReadOnly ownFile As Boolean

    ''' <param name="options">more plug options, e.g. "--password X --air FILE"</param>
    ''' <param name="memFile">memory file; by default a new one in the temp folder</param>
    Public Sub New(Optional model As String = "LM-700", Optional port As Short = 1, Optional options As String = "", Optional memFile As String = Nothing)
        Me.Port = port
        ownFile = memFile Is Nothing
        Me.MemFile = If(memFile, Path.Combine(Path.GetTempPath(), "standin-" & Guid.NewGuid().ToString("N") & ".mem"))
        Dim root As String = GetType(StandInRadio).Assembly.Location
        While Not File.Exists(Path.Combine(root, "stubs", "plug"))
            root = Path.GetDirectoryName(root)
        End While
        Dim info As New ProcessStartInfo("bash", String.Join(" ", Path.Combine(root, "stubs", "plug"), model, port, Me.MemFile, options)) With {.UseShellExecute = False}
        info.EnvironmentVariables("LMPCPS_RUN") = Environment.CurrentDirectory
        plug = Process.Start(info)
        Dim registered As String = Path.Combine("wmi", "COM" & port)
        Dim until As Date = Now.AddSeconds(30)
        While Not File.Exists(registered)
            If plug.HasExited OrElse Now > until Then Throw New InvalidOperationException("stand-in radio did not plug in")
            Threading.Thread.Sleep(50)
        End While
        LM_PCPS.CurrComPort = port
    End Sub

    ''' <summary>
    ''' count bytes of the radio's configuration memory from addr, as its memory file holds them.
    ''' </summary>
    Public Function ReadConfig(addr As Integer, count As Integer) As Byte()
        Dim image(1023) As Byte
        For Each line As String In File.ReadAllLines(MemFile)
            Dim f() As String = line.Split(" "c)
            If f(0) = "config" Then
                For i As Integer = 0 To f(2).Length \ 2 - 1
                    image(Convert.ToInt32(f(1), 16) + i) = Convert.ToByte(f(2).Substring(2 * i, 2), 16)
                Next
            End If
        Next
        Return image.Skip(addr).Take(count).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If LM_PCPS.My.MyProject.Forms.frmMain.SerialPort1.IsOpen Then LM_PCPS.My.MyProject.Forms.frmMain.SerialPort1.Close()
        Process.Start("kill", CStr(plug.Id)).WaitForExit()
        plug.WaitForExit(10000)
        If ownFile Then File.Delete(MemFile)
    End Sub

End Class
