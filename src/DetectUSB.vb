Option Compare Text
Option Explicit On
Imports System
Imports System.Management


Public Class DetectUSB

    Public Event FoundUSB()

    ''' <summary>
    ''' Blocks until a radio is seen, calling FindPorts2 again half a second after each pass that
    ''' found none, so FoundUSB is raised only after a port number has been read.
    ''' </summary>
    Public Sub FindPorts()

        CurrComPort = 0

        While (CurrComPort = 0)

            If Not FindPorts2() Then Sleep(500)

        End While

        If (CurrComPort > 0) Then   'if we found the USB/COM port number set the EventFlag to TRUE...thus kicking this event to life
            RaiseEvent FoundUSB()
        End If

    End Sub

    Private Function FindPorts2() As Boolean

        Using SearchPrompt As ManagementObjectSearcher = New ManagementObjectSearcher( _
         "Select * from Win32_USBControllerDevice")

        FindPorts2 = False

        Searching4Com = True    'Were currently trying to connect to a radio

        Try

            Using Collection As ManagementObjectCollection = SearchPrompt.Get()
            Dim ManObj As ManagementObject

            For Each ManObj In Collection
                ' Dependent holds a WMI object path whose text after the first "=" is the device
                ' ID; its quotes are removed before the split.
                Dim usbstring As String = ManObj.Properties.Item("Dependent").Value.ToString()

                'retrieve a referenced value and search the next collection
                Dim quotechar As String = Chr(34)
                usbstring = Replace(usbstring, quotechar, "")
                Dim res As Array
                res = Split(usbstring, "=")
                usbstring = res(1)

                If InStr(usbstring, "FTDIBUS", CompareMethod.Text) Then

                    Using SearchPrompt2 As ManagementObjectSearcher = New ManagementObjectSearcher( _
                      "Select * From Win32_PnPEntity Where DeviceID = '" & usbstring.Replace("'", "\'") & "'")
                    Using Collection2 As ManagementObjectCollection = SearchPrompt2.Get()
                    Dim ManObj2 As ManagementObject

                    For Each ManObj2 In Collection2
                        Dim SearchString As String = ManObj2.Item("Name").ToString

                        If (InStr(SearchString, "COM", CompareMethod.Text)) Then
                            ' Only an FTDI device with this VID and PID counts as a radio; other
                            ' COM ports are passed over.
                            If InStr(ManObj2.Item("DeviceID").ToString, "VID_0403+PID_6015", CompareMethod.Text) Then
                                FindPorts2 = True   'There is a radio connected.
                                Dim index As Integer

                                ' The port number is the text between "(COM" and the first ")", so
                                ' "USB Serial Port (COM7)" gives 7.
                                index = InStr(SearchString, "(COM", CompareMethod.Text) + 4
                                CurrComPort = Mid(SearchString, index, InStr(SearchString, ")", CompareMethod.Text) - index)
                                Searching4Com = False 'Were no longer connecting
                                DMR_Programmer = True
                                ' This jump skips the line after the loops, since Searching4Com is
                                ' already cleared here.
                                GoTo FindPortExit
                            End If
                        End If

                    Next
                    End Using
                    End Using
                End If
            Next
            End Using
            ' When a WMI error lands in the Catch, this line is not reached, Searching4Com stays
            ' True and the function returns False.
            Searching4Com = False 'Were no longer connecting

        Catch x As Exception

            'An error occurred querying the WMI: The most probable cause is the WMI service is not running.

        End Try
        End Using


FindPortExit:
    End Function
End Class
