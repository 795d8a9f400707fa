Option Compare Text
Option Strict Off
Option Explicit On

''' <summary>
''' Commands of the tuning screen and the raw command path used by the terminal, the messages and
''' the firmware upgrade.
''' </summary>
Module TuningComm

    ''' <summary>
    ''' Sends cmd and gathers up to ReplyLen characters of the reply into Echo within waittime
    ''' seconds; a ReplyLen of 0 only sends.
    ''' </summary>
    Public Sub SendCommandToRadio(ByVal cmd As String, ByVal ReplyLen As Integer, ByRef Echo As String, ByVal waittime As Single)
        SendChar(cmd, ReplyLen, waittime, Echo)
    End Sub

    Public Function ReadAlignmentData() As Boolean
        Throw New NotImplementedException()
    End Function

    Public Sub SendInitRadio(ByVal Mode As Integer)
        Throw New NotImplementedException()
    End Sub

    Public Sub ActivateRadioTx()
        Throw New NotImplementedException()
    End Sub

    Public Sub DeactivateRadioTx()
        Throw New NotImplementedException()
    End Sub

    Public Sub SendDatatoRadio(ByVal Data As String)
        Throw New NotImplementedException()
    End Sub

    Public Sub ProgramFrequencyData()
        Throw New NotImplementedException()
    End Sub

    Public Sub ProgramDeviationData()
        Throw New NotImplementedException()
    End Sub

    Public Sub ProgramMiscData()
        Throw New NotImplementedException()
    End Sub

    Public Sub ProgramPowerData()
        Throw New NotImplementedException()
    End Sub

    Public Sub RestoreAlignmentsToDefaults()
        Throw New NotImplementedException()
    End Sub

End Module
