' Validates and normalises the form's rich text boxes when focus leaves them, and writes the
' frequency limit and alignment boxes to the radio. One Leave handler branches on the control's
' name. Most fields are checked by Range.CompareMinMaxRTB and then either accepted into the shared
' OldValue or reverted to it, so OldValue must already hold the field's previous text when focus
' leaves. Frequency fields instead store their text in Types.RadioData.ReadOnlys and send a *02
' command through TuningComm.
Option Compare Text
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Partial Public Class frmMain
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Option Strict Off lets sender stay typed as Object, so Text, MaxLength, name and
	''' SelectionAlignment are resolved at run time on whichever box raised the event.
	''' </summary>
	Private Sub rtb_Leave(ByVal sender As Object,ByVal e As System.EventArgs) Handles rtbBattSvrDelayTm.Leave,rtbMinimumRelayTime.Leave,rtbLiveGroupID.Leave,rtbMessage1GroupID.Leave,rtbMessage1UnitID.Leave,rtbMessage2GroupID.Leave,rtbMessage2UnitID.Leave,rtbMessage3GroupID.Leave,rtbMessage3UnitID.Leave,rtbMessage4GroupID.Leave,rtbMessage4UnitID.Leave,rtbUHFAlignFreq.Leave,rtbUHFMaxFreq.Leave,rtbUHFMinFreq.Leave,rtbVHFAlignFreq.Leave,rtbVHFMaxFreq.Leave,rtbVHFMinFreq.Leave,rtbLiveUnitID.Leave
		
		Dim Addr As Integer
		Dim Att1 As Integer
		Dim Att2 As Integer
		Dim Att3 As Integer
		Dim Att4 As Integer
		Dim Hexnumber As Double
		Dim intNum As Integer
		
		'If current number of char allowed is other than default number
		If MyLength <> 0 Then
			' A nonzero MyLength is reapplied as the box's character limit when focus leaves it.
			sender.MaxLength = MyLength
		End If
		
		Select Case sender.name
			Case "rtbLiveGroupID", "rtbMessage1GroupID", "rtbMessage2GroupID", "rtbMessage3GroupID", "rtbMessage4GroupID"
				' Either the number 16777215 or the text itself is shown as "All Call". Both skip
				' the range check, which would otherwise reject the non-numeric text.
				If sender.Text = "16777215" Or sender.Text = "All Call" Then
					sender.Text = "All Call"
				Else
					' If the range check passes, the text becomes the new fallback value. If it
					' fails, the last accepted text is restored.
					If Range.CompareMinMaxRTB(sender) Then
						OldValue = sender.text
					Else
						sender.text = OldValue
					End If
					' A box left empty gets its previous value back, as long as a previous value
					' exists.
					If sender.Text = "" And OldValue <> "" Then
						sender.Text = OldValue
					End If
				End If
				
			Case "rtbLiveUnitID"
				If Range.CompareMinMaxRTB(sender) Then
					OldValue = sender.text
				Else
					sender.text = OldValue
				End If
				If sender.Text = "" And OldValue <> "" Then
					sender.Text = OldValue
				End If
				 
			Case "rtbRepDlyTime", "rtbBattSvrSleepTm"
				If IsNumeric(sender.Text) Then
					' The text is converted through Single and rounded to two decimals, so "1.234"
					' becomes "1.23". Non-numeric input is replaced by OldValue before the range
					' check runs.
					sender.Text = CStr(Math.Round(CDbl(CStr(CSng(sender.Text) * 32 / 32)), 2))
					' Values from 7.96 up to, but not including, 8 are snapped to "8". For
					' example, 7.97 is shown as 8.
					If CDbl(sender.Text) >= 7.96 And CDbl(sender.Text) < 8 Then
						sender.Text = "8"
					End If
				Else
					sender.Text = OldValue
				End If
				If Range.CompareMinMaxRTB(sender) Then
					OldValue = sender.text
				Else
					sender.text = OldValue
				End If
				If sender.Text = "" And OldValue <> "" Then
					sender.Text = OldValue
				End If
				
			Case "rtbCALLTONEDuration"
				If IsNumeric(sender.Text) Then
					' Uses the same rounding and snap-to-8 rule as the delay fields above.
					sender.Text = CStr(Math.Round(CDbl(CStr(CSng(sender.Text) * 16 / 16)), 2))
					If CDbl(sender.Text) >= 7.96 And CDbl(sender.Text) < 8 Then
						sender.Text = "8"
					End If
				Else
					sender.Text = OldValue
				End If
				If Range.CompareMinMaxRTB(sender) Then
					OldValue = sender.text
				Else
					sender.text = OldValue
				End If
				If sender.Text = "" And OldValue <> "" Then
					sender.Text = OldValue
				End If
				
			case "rtbSpkrVol","rtbBeepVol"
				if Range.CompareMinMaxRTB(sender) then
					' The percentage is quantised to the nearest pot step and converted back. With
					' 32 steps, for example, 30 gives Math.Round(9.6) = 10, which shows as
					' CShort(31.25) = 31.
					intNum = Math.Round( CShort(Sender.Text) * PotSteps / 100)
					Sender.Text = CStr(CShort(intNum * 100 / PotSteps))
					OldValue = Sender.text
				else
					Sender.text = OldValue
				end if
				if Sender.Text = "" and OldValue <> "" then 
					Sender.Text = OldValue
				end if
			Case "rtbDMRUnitID"
				If Range.CompareMinMaxRTB(sender) Then
					OldValue = sender.text
				Else
					sender.text = OldValue
				End If
				If sender.Text = "" And OldValue <> "" Then
					sender.Text = OldValue
				End If
				
			case "rtbDTMFStartDly","rtbDTMFOnTime","rtbDTMFOffTime"
				if Range.CompareMinMaxRTB(sender) then
					OldValue = sender.text
				else
					sender.text = OldValue
				end if
				if Sender.Text = "" and OldValue <> "" then 
					Sender.Text = OldValue
				end if
				
			Case "rtbVHFMinFreq"
				' Six zeros are appended and the text is cut to nine characters, so "450" becomes
				' "450000000".
				sender.text = Mid((sender.text & "000000"),1,9)
				Types.RadioData.ReadOnlys.VHFRADFRQL = sender.text
				Hexnumber = Val(Types.RadioData.ReadOnlys.VHFRADFRQL)
				' The value is split into four bytes, from the high byte Att4 down to the low byte
				' Att1. For 450000000 this gives Att4=26, Att3=210, Att2=116 and Att1=128.
				Att4 = Fix(Hexnumber / 16777216)
				Att3 = Fix((Hexnumber - (Att4 * 16777216)) / 65536)
				Att2 = Fix((Hexnumber - (Att4 * 16777216) - (Att3 * 65536)) / 256)
				Att1 = Fix(Hexnumber - (Att4 * 16777216) - (Att3 * 65536) - (Att2 * 256))
				' The command is "*02", then the field's offset (7*4, formatted to width 4), then
				' the four bytes with the low byte first, ending with a newline.
				TuningComm.SendCommandToRadio("*02" & formattedHexint(7 * 4, 4) & formattedHex(Att1, 2) & formattedHex(Att2, 2) & formattedHex(Att3, 2) & formattedHex(Att4, 2) & vbNewLine, 2, Echo, 6)
				
			Case "rtbVHFMaxFreq"
				sender.text = Mid((sender.text & "000000"),1,9)
				Types.RadioData.ReadOnlys.VHFRADFRQH = sender.text
				Hexnumber = Val(Types.RadioData.ReadOnlys.VHFRADFRQH)
				Att4 = Fix(Hexnumber / 16777216)
				Att3 = Fix((Hexnumber - (Att4 * 16777216)) / 65536)
				Att2 = Fix((Hexnumber - (Att4 * 16777216) - (Att3 * 65536)) / 256)
				Att1 = Fix(Hexnumber - (Att4 * 16777216) - (Att3 * 65536) - (Att2 * 256))
				' Same encoding as the VHF minimum, but at offset 8*4.
				TuningComm.SendCommandToRadio("*02" & formattedHexint(8 * 4, 4) & formattedHex(Att1, 2) & formattedHex(Att2, 2) & formattedHex(Att3, 2) & formattedHex(Att4, 2) & vbNewLine, 2, Echo, 6)
				
			Case "rtbVHFAlignFreq"
				sender.text = Mid((sender.text & "000000"),1,9)
				Types.RadioData.ReadOnlys.VHFALGNFREQ = sender.text
				Hexnumber = Val(Types.RadioData.ReadOnlys.VHFALGNFREQ)
				Att4 = Fix(Hexnumber / 16777216)
				Att3 = Fix((Hexnumber - (Att4 * 16777216)) / 65536)
				Att2 = Fix((Hexnumber - (Att4 * 16777216) - (Att3 * 65536)) / 256)
				Att1 = Fix(Hexnumber - (Att4 * 16777216) - (Att3 * 65536) - (Att2 * 256))
				' The alignment frequency uses offset 10*4.
				TuningComm.SendCommandToRadio("*02" & formattedHexint(10 * 4, 4) & formattedHex(Att1, 2) & formattedHex(Att2, 2) & formattedHex(Att3, 2) & formattedHex(Att4, 2) & vbNewLine, 2, Echo, 6)
				
			Case "rtbUHFMinFreq"
				sender.text = Mid((sender.text & "000000"),1,9)
				Types.RadioData.ReadOnlys.UHFRADFRQL = sender.text
				Hexnumber = Val(Types.RadioData.ReadOnlys.UHFRADFRQL)
				Att4 = Fix(Hexnumber / 16777216)
				Att3 = Fix((Hexnumber - (Att4 * 16777216)) / 65536)
				Att2 = Fix((Hexnumber - (Att4 * 16777216) - (Att3 * 65536)) / 256)
				Att1 = Fix(Hexnumber - (Att4 * 16777216) - (Att3 * 65536) - (Att2 * 256))
				' The UHF limits and alignment use offsets 5*4, 6*4 and 9*4, each sent with the
				' same byte order.
				TuningComm.SendCommandToRadio("*02" & formattedHexint(5 * 4, 4) & formattedHex(Att1, 2) & formattedHex(Att2, 2) & formattedHex(Att3, 2) & formattedHex(Att4, 2) & vbNewLine, 2, Echo, 6)
				
			Case "rtbUHFMaxFreq"
				sender.text = Mid((sender.text & "000000"),1,9)
				Types.RadioData.ReadOnlys.UHFRADFRQH = sender.text
				Hexnumber = Val(Types.RadioData.ReadOnlys.UHFRADFRQH)
				Att4 = Fix(Hexnumber / 16777216)
				Att3 = Fix((Hexnumber - (Att4 * 16777216)) / 65536)
				Att2 = Fix((Hexnumber - (Att4 * 16777216) - (Att3 * 65536)) / 256)
				Att1 = Fix(Hexnumber - (Att4 * 16777216) - (Att3 * 65536) - (Att2 * 256))
				TuningComm.SendCommandToRadio("*02" & formattedHexint(6 * 4, 4) & formattedHex(Att1, 2) & formattedHex(Att2, 2) & formattedHex(Att3, 2) & formattedHex(Att4, 2) & vbNewLine, 2, Echo, 6)
				
			Case "rtbUHFAlignFreq"
				sender.text = Mid((sender.text & "000000"),1,9)
				Types.RadioData.ReadOnlys.UHFALGNFREQ = sender.text
				Hexnumber = Val(Types.RadioData.ReadOnlys.UHFALGNFREQ)
				Att4 = Fix(Hexnumber / 16777216)
				Att3 = Fix((Hexnumber - (Att4 * 16777216)) / 65536)
				Att2 = Fix((Hexnumber - (Att4 * 16777216) - (Att3 * 65536)) / 256)
				Att1 = Fix(Hexnumber - (Att4 * 16777216) - (Att3 * 65536) - (Att2 * 256))
				TuningComm.SendCommandToRadio("*02" & formattedHexint(9 * 4, 4) & formattedHex(Att1, 2) & formattedHex(Att2, 2) & formattedHex(Att3, 2) & formattedHex(Att4, 2) & vbNewLine, 2, Echo, 6)
				
			Case Else
				If Range.CompareMinMaxRTB(sender) Then
					' CByte turns the accepted text into a byte and back, which drops leading
					' zeros: "007" becomes "7".
					sender.text = CStr(CByte(sender.Text))
					OldValue = sender.text
				Else
					sender.text = OldValue
				End If
				If sender.Text = "" And OldValue <> "" Then
					sender.Text = OldValue
				End If
		End Select
		
		' Every branch ends here, resetting the cursor and re-centring the box's text.
		Me.Cursor = Cursors.Default
		sender.SelectionAlignment = HorizontalAlignment.Center
	End Sub
	
End Class
