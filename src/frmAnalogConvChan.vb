' Declares part of a Windows form with per-instance fields, a constructor that builds its designer
' controls, and disposal that releases the component container before the base form. String
' comparisons in this file ignore case.
Option Compare Text

Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAnalogConvChan
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim SP As Int16 = 0
    Dim loading As Boolean
    Dim MyLength As Integer, freqset As Byte, tempDigitalMode As Boolean
    Dim Temp_RadioData As Types.t_Radio

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
