Option Strict Off
Option Explicit On

' Stands in for WMI (System.Management, Win32_USBControllerDevice and Win32_PnPEntity) under Mono,
' whose own System.Management throws NotImplementedException. It holds only what DetectUSB calls.
' The devices are those that stubs/plug registers while a stand-in radio is plugged in: one file
' a device in the folder "wmi" of the current folder, named COMn, holding the lines
' "DeviceID=<PnP device ID>" and "Name=<friendly name>".

Namespace System.Management

    ''' <summary>
    ''' Answers "Select * from Win32_USBControllerDevice" (one object a registered device, its
    ''' Dependent the object path of the device) and "Select * From Win32_PnPEntity Where DeviceID =
    ''' '...'" (the registered device of that ID, with DeviceID and Name).
    ''' </summary>
    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly query As String

        Public Sub New(ByVal queryString As String)
            query = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim found As New ArrayList
            Dim where As Integer = InStr(query, " Where DeviceID = '", CompareMethod.Text)
            Dim wanted As String = ""
            ' The WQL string literal escapes a backslash or a quote with a backslash.
            If where > 0 Then wanted = Text.RegularExpressions.Regex.Unescape(Mid(query, where + 19, Len(query) - where - 19))
            If IO.Directory.Exists("wmi") Then
                For Each f As String In IO.Directory.GetFiles("wmi")
                    Dim dev As New ManagementObject
                    For Each line As String In IO.File.ReadAllLines(f)
                        Dim eq As Integer = InStr(line, "=")
                        If eq > 0 Then dev.Properties.Add(Left(line, eq - 1), Mid(line, eq + 1))
                    Next
                    Dim id As String = dev("DeviceID")
                    If id Is Nothing Then Continue For
                    If InStr(query, "Win32_USBControllerDevice", CompareMethod.Text) > 0 Then
                        Dim link As New ManagementObject
                        link.Properties.Add("Dependent", "\\" & Environment.MachineName & "\root\cimv2:Win32_PnPEntity.DeviceID=""" & id.Replace("\", "\\") & """")
                        found.Add(link)
                    ElseIf InStr(query, "Win32_PnPEntity", CompareMethod.Text) > 0 AndAlso String.Equals(id, wanted, StringComparison.OrdinalIgnoreCase) Then
                        found.Add(dev)
                    End If
                Next
            End If
            Return New ManagementObjectCollection(found)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Nothing is held open: the devices are read when the query runs.
        End Sub

    End Class

    Public Class ManagementObjectCollection
        Implements IDisposable

        Private ReadOnly items As ArrayList

        Friend Sub New(ByVal objects As ArrayList)
            items = objects
        End Sub

        Public Function GetEnumerator() As ManagementObjectEnumerator
            Return New ManagementObjectEnumerator(items.GetEnumerator())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        ''' <summary>
        ''' For Each disposes it through IDisposable, which the compiled program calls unchecked.
        ''' </summary>
        Public Class ManagementObjectEnumerator
            Implements IDisposable

            Private ReadOnly items As IEnumerator

            Friend Sub New(ByVal objects As IEnumerator)
                items = objects
            End Sub

            Public ReadOnly Property Current As ManagementBaseObject
                Get
                    Return items.Current
                End Get
            End Property

            Public Function MoveNext() As Boolean
                Return items.MoveNext()
            End Function

            Public Sub Dispose() Implements IDisposable.Dispose
                ' Nothing is held open: the devices were read when the query ran.
            End Sub

        End Class

    End Class

    Public Class ManagementBaseObject

        Public ReadOnly Property Properties As New PropertyDataCollection

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName).Value
            End Get
        End Property

    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject
    End Class

    Public Class PropertyDataCollection

        Private ReadOnly values As New Collections.Generic.Dictionary(Of String, PropertyData)(StringComparer.OrdinalIgnoreCase)

        Friend Sub Add(ByVal name As String, ByVal value As Object)
            values(name) = New PropertyData With {.Value = value}
        End Sub

        ''' <summary>
        ''' A property the object does not have reads as one whose Value is Nothing.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
            Get
                If values.ContainsKey(propertyName) Then Return values(propertyName)
                Return New PropertyData
            End Get
        End Property

    End Class

    Public Class PropertyData
        Public Property Value As Object
    End Class

End Namespace
