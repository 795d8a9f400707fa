' Gives the main form its hover help text, sends keys typed in the terminal box out the serial
' port, and records each numeric entry box's length limit and text when it gains focus or receives
' Enter. LoadToolTips gives each control its help string through the single ToolTip1 component,
' including controls on Hold. The terminal KeyPress handler depends on the Connected flag, opens
' SerialPort1 through Comm.SetSerialPort when it is closed, and on a write failure takes the form
' out of terminal mode. The Enter and KeyDown handlers write the form-level fields MyLength and
' OldValue and can lower a box's MaxLength. Option Compare Text makes string comparisons with = or
' Like in this file case-insensitive.
Option Compare Text

Imports System.IO.Ports
Imports System.Management
Imports System.ComponentModel.Design

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' File menu item; the terminal error path re-enables it when it leaves terminal mode.
    ''' </summary>
    Public WithEvents _menuFile_0 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Read menu item; re-enabled along with the other menus when a terminal write fails.
    ''' </summary>
    Public WithEvents mradioRead As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Terminal mode menu item; a failed write clears its check mark and enables it again so
    ''' terminal mode can be restarted.
    ''' </summary>
    Public WithEvents mradioTerminal As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Edit menu item; like the File menu, it is re-enabled when a terminal write throws.
    ''' </summary>
    Public WithEvents _menuEdit_0 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The one ToolTip component that LoadToolTips fills for every control, both on this form and
    ''' on Hold.
    ''' </summary>
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Radio type selector; its help text says it must be set before a radio is read.
    ''' </summary>
    Public WithEvents cmbDMRType As System.Windows.Forms.ComboBox

#Region "Event handlers-Menu COMM-Read Only"

    ''' <summary>
    ''' Gives each control its help string. ToolTip keeps one string per control, so calling
    ''' SetToolTip again for the same control replaces the earlier text. Long texts use vbNewLine so
    ''' each tooltip shows as several short lines instead of one very wide one.
    ''' </summary>
    Private Sub LoadToolTips()
        ' The same pre-announce tone frequency text goes on the Live, Sense Closed, Sense Opened
        ' and Message 1 to 4 selectors, which share one range of choices.
        Me.ToolTip1.SetToolTip(cbLivePAfreq, "Select from a list of 6 Pre-announce Tone frequencies.")
        Me.ToolTip1.SetToolTip(cbSenseClosedPAfreq, "Select from a list of 6 Pre-announce Tone frequencies.")
        Me.ToolTip1.SetToolTip(cbSenseOpenedPAfreq, "Select from a list of 6 Pre-announce Tone frequencies.")
        Me.ToolTip1.SetToolTip(cbMessage1PAfreq, "Select from a list of 6 Pre-announce Tone frequencies.")
        Me.ToolTip1.SetToolTip(cbMessage2PAfreq, "Select from a list of 6 Pre-announce Tone frequencies.")
        Me.ToolTip1.SetToolTip(cbMessage3PAfreq, "Select from a list of 6 Pre-announce Tone frequencies.")
        Me.ToolTip1.SetToolTip(cbMessage4PAfreq, "Select from a list of 6 Pre-announce Tone frequencies.")
        ' Pre-announce time help for the same seven sources; the stated range is 0 (off) to 255
        ' seconds, the range of one byte.
        Me.ToolTip1.SetToolTip(cbLivePATime, "The Pre-Announce time can be programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbSenseClosedPA, "The Pre-Announce time can be programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbSenseOpenedPA, "The Pre-Announce time can be programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbMessage1PATime, "The Pre-Announce time can be programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbMessage2PATime, "The Pre-Announce time can be programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbMessage3PATime, "The Pre-Announce time can be programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbMessage4PATime, "The Pre-Announce time can be programmed from Off (0) to 255 seconds.")
        ' Group call enable boxes exist only for Live and Messages 1 to 4, so only five of them
        ' get this text.
        Me.ToolTip1.SetToolTip(chkLiveGroupID, "Checking this box will enable Group Call decode with the Group Call Code.")
        Me.ToolTip1.SetToolTip(chkMessage1GroupID, "Checking this box will enable Group Call decode with the Group Call Code.")
        Me.ToolTip1.SetToolTip(chkMessage2GroupID, "Checking this box will enable Group Call decode with the Group Call Code.")
        Me.ToolTip1.SetToolTip(chkMessage3GroupID, "Checking this box will enable Group Call decode with the Group Call Code.")
        Me.ToolTip1.SetToolTip(chkMessage4GroupID, "Checking this box will enable Group Call decode with the Group Call Code.")
        ' Group ID help gives the allowed range and the All Call value 16777215, which is the
        ' largest 24-bit number (2^24 - 1).
        Me.ToolTip1.SetToolTip(rtbLiveGroupID, "The LM/RIB can be programmed for a unique Group ID that will let the radio receive" & vbNewLine & "Group calls. It can be set from 1-16,776,415 or All Call (16777215).")
        Me.ToolTip1.SetToolTip(rtbMessage1GroupID, "The LM/RIB can be programmed for a unique Group ID that will let the radio receive" & vbNewLine & "Group calls. It can be set from 1-16,776,415 or All Call (16777215).")
        Me.ToolTip1.SetToolTip(rtbMessage2GroupID, "The LM/RIB can be programmed for a unique Group ID that will let the radio receive" & vbNewLine & "Group calls. It can be set from 1-16,776,415 or All Call (16777215).")
        Me.ToolTip1.SetToolTip(rtbMessage3GroupID, "The LM/RIB can be programmed for a unique Group ID that will let the radio receive" & vbNewLine & "Group calls. It can be set from 1-16,776,415 or All Call (16777215).")
        Me.ToolTip1.SetToolTip(rtbMessage4GroupID, "The LM/RIB can be programmed for a unique Group ID that will let the radio receive" & vbNewLine & "Group calls. It can be set from 1-16,776,415 or All Call (16777215).")
        ' The Live unit ID text differs from the per-message texts below it because it also gives
        ' the "Radio ID" alias; every unit ID text gives the range 1 to 16,776,415.
        Me.ToolTip1.SetToolTip(rtbLiveUnitID, "Unit ID - can be used to identify the LM/RIB in an DMR System, and" & vbNewLine & "also as the caller's ID for receiving an Individual Call or making a Voice Call." & vbNewLine & "It is also known as ""Radio ID"". It can be set from 1 to 16,776,415.")
        Me.ToolTip1.SetToolTip(rtbMessage1UnitID, "Each message can have different ID's and can be used to identify the LM/RIB in an " & vbNewLine & "DMR System, and also as the caller's ID for receiving an Individual Call or making a Voice Call." & vbNewLine & "It can be set from 1 to 16,776,415.")
        Me.ToolTip1.SetToolTip(rtbMessage2UnitID, "Each message can have different ID's and can be used to identify the LM/RIB in an " & vbNewLine & "DMR System, and also as the caller's ID for receiving an Individual Call or making a Voice Call." & vbNewLine & "It can be set from 1 to 16,776,415.")
        Me.ToolTip1.SetToolTip(rtbMessage3UnitID, "Each message can have different ID's and can be used to identify the LM/RIB in an " & vbNewLine & "DMR System, and also as the caller's ID for receiving an Individual Call or making a Voice Call." & vbNewLine & "It can be set from 1 to 16,776,415.")
        Me.ToolTip1.SetToolTip(rtbMessage4UnitID, "Each message can have different ID's and can be used to identify the LM/RIB in an " & vbNewLine & "DMR System, and also as the caller's ID for receiving an Individual Call or making a Voice Call." & vbNewLine & "It can be set from 1 to 16,776,415.")
        ' Color code help for the Live and four message color code selectors.
        Me.ToolTip1.SetToolTip(cmbLiveColorCode, "Color Code- The Channel can be programmed for a unique Color Code that will be used" & vbNewLine & "to mute unwanted communications, and provide the user smoother communications.")
        Me.ToolTip1.SetToolTip(cmbMessage1_ColorCode, "Color Code- The Channel can be programmed for a unique Color Code that will be used" & vbNewLine & "to mute unwanted communications, and provide the user smoother communications.")
        Me.ToolTip1.SetToolTip(cmbMessage2_ColorCode, "Color Code- The Channel can be programmed for a unique Color Code that will be used" & vbNewLine & "to mute unwanted communications, and provide the user smoother communications.")
        Me.ToolTip1.SetToolTip(cmbMessage3_ColorCode, "Color Code- The Channel can be programmed for a unique Color Code that will be used" & vbNewLine & "to mute unwanted communications, and provide the user smoother communications.")
        Me.ToolTip1.SetToolTip(cmbMessage4_ColorCode, "Color Code- The Channel can be programmed for a unique Color Code that will be used" & vbNewLine & "to mute unwanted communications, and provide the user smoother communications.")
        ' Squelch type help lists the three modes (color code, ID, or both) for the Live and four
        ' message squelch selectors.
        Me.ToolTip1.SetToolTip(cmbLiveSQtype, "Squelch Type:" & vbNewLine & "Color Code- receives only communications with defined RX Color code." & vbNewLine & "ID- receives only communications addressed to this radio's Unit ID, group call address if enabled or all call ID (16,777,215)." & vbNewLine & "Color Code & ID - receives only communications with both defined RX Color code and valid Unit ID code.")
        Me.ToolTip1.SetToolTip(cbMessage1SqType, "Squelch Type:" & vbNewLine & "Color Code- receives only communications with defined RX Color code." & vbNewLine & "ID- receives only communications addressed to this radio's Unit ID, group call address if enabled or all call ID (16,777,215)." & vbNewLine & "Color Code & ID - receives only communications with both defined RX Color code and valid Unit ID code.")
        Me.ToolTip1.SetToolTip(cbMessage2SqType, "Squelch Type:" & vbNewLine & "Color Code- receives only communications with defined RX Color code." & vbNewLine & "ID- receives only communications addressed to this radio's Unit ID, group call address if enabled or all call ID (16,777,215)." & vbNewLine & "Color Code & ID - receives only communications with both defined RX Color code and valid Unit ID code.")
        Me.ToolTip1.SetToolTip(cbMessage3SqType, "Squelch Type:" & vbNewLine & "Color Code- receives only communications with defined RX Color code." & vbNewLine & "ID- receives only communications addressed to this radio's Unit ID, group call address if enabled or all call ID (16,777,215)." & vbNewLine & "Color Code & ID - receives only communications with both defined RX Color code and valid Unit ID code.")
        Me.ToolTip1.SetToolTip(cbMessage4SqType, "Squelch Type:" & vbNewLine & "Color Code- receives only communications with defined RX Color code." & vbNewLine & "ID- receives only communications addressed to this radio's Unit ID, group call address if enabled or all call ID (16,777,215)." & vbNewLine & "Color Code & ID - receives only communications with both defined RX Color code and valid Unit ID code.")
        ' Single-instance options follow, each with text saying what the checked and unchecked
        ' states do.
        Me.ToolTip1.SetToolTip(chkBatteryEnable, "When checked, battery will not come on when AC adapter power applied." & vbNewLine & "When un-checked, Battery operation when AC adapter power applied.")
        Me.ToolTip1.SetToolTip(chkLegacy, "When checked, incoming signals will not play back until the signal has stopped." & vbNewLine & "When un-checked, incoming signals will playback while incoming signal is active.")
        Me.ToolTip1.SetToolTip(chkInterruptModeEn, "When checked, After 2 seconds of no incoming signal, a new signal" & vbNewLine & "will abort anything going on, and proceed as a new signal.")
        Me.ToolTip1.SetToolTip(chkAllCallDisable, "When enabled, incoming Incoming All Call addresses will be heard." & vbNewLine & "When disabled, incoming All Call addresses will be ignored.")
        ' Minimum relay time help; 0 to 255 seconds, the same one-byte range as the other timing
        ' fields.
        Me.ToolTip1.SetToolTip(rtbMinimumRelayTime, "Once the relay is activated on a valid received signal, this sets a minimum time it will remain" & vbNewLine & "active. Minimum Relay time can be set between 0-255 seconds.")
        Me.ToolTip1.SetToolTip(chkHearAllEnabled, "When enabled, incoming signals after play back has begun will be heard." & vbNewLine & "When disabled, any incoming signals after playback has started will be ignored.")
        ' Reminds the user to pick the radio type before reading, since that choice sets which
        ' radio data is edited.
        Me.ToolTip1.SetToolTip(cmbDMRType, "Sets the type of radio data to edit, before reading a radio.")
        Me.ToolTip1.SetToolTip(rtbDMRCustID, "Allows customer name, ID number or unit ID number to be stored in radio memory.")
        ' Controls on Hold get their text from this form's ToolTip1. Implicit line continuation
        ' after each & lets one string span several source lines.
        Me.ToolTip1.SetToolTip(Hold.chkExtPwr, "Set this option if the Callbox will be installed to operate on an external +12 VDC supply" & vbNewLine &
                                                "connected to the +12 VDC Input terminals. Should there be an interruption in the external" & vbNewLine &
                                                "supply the Callbox will automatically operate from the internal batteries and send a" & vbNewLine &
                                                """power fail"" alert tone at the end of each transmission to notify the users that" & vbNewLine & "external power is unavailable.")
        Me.ToolTip1.SetToolTip(Hold.chkAutoTurnOff, "If selected, the unit will turn itself completely OFF after the unit has had ""no activity""" & vbNewLine &
                                                     "during the programmed Reset Time. Pressing the ON/PTT button will turn the unit back on." & vbNewLine &
                                                     "To conserve battery life this is the factory default setting. No activity = no transmissions" & vbNewLine & "made and no calls received.")
        ' The same call tone text goes on all three call tone option buttons (the Dis, High and
        ' Low variants), so hovering any one of them explains the feature.
        Me.ToolTip1.SetToolTip(Hold.rbSendCallToneDis, "A Distinct Call Tone is transmitted by the Callbox at the beginning of each conversation." & vbNewLine &
                                                        "Once the call has been answered, the Call Tone is NOT transmitted again until the Reset Time" & vbNewLine &
                                                        "has expired. The Call Tone helps to differentiate a call coming from an OutPost callbox vs." & vbNewLine &
                                                        "other radios on the system. The Call Tone is also heard on the callbox speaker.")
        Me.ToolTip1.SetToolTip(Hold.rbSendCallToneHigh, "A Distinct Call Tone is transmitted by the Callbox at the beginning of each conversation." & vbNewLine &
                                                        "Once the call has been answered, the Call Tone is NOT transmitted again until the Reset Time" & vbNewLine &
                                                        "has expired. The Call Tone helps to differentiate a call coming from an OutPost callbox vs." & vbNewLine &
                                                        "other radios on the system. The Call Tone is also heard on the callbox speaker.")
        Me.ToolTip1.SetToolTip(Hold.rbSendCallToneLow, "A Distinct Call Tone is transmitted by the Callbox at the beginning of each conversation." & vbNewLine &
                                                        "Once the call has been answered, the Call Tone is NOT transmitted again until the Reset Time" & vbNewLine &
                                                        "has expired. The Call Tone helps to differentiate a call coming from an OutPost callbox vs." & vbNewLine &
                                                        "other radios on the system. The Call Tone is also heard on the callbox speaker.")
        ' Call tone duration range is 0.5 to 8 seconds, per the help text.
        Me.ToolTip1.SetToolTip(Hold.rtbCALLTONEDuration, "The Call Tone Duration specifies how long the Call Tone will be heard. The duration" & vbNewLine &
                                                     "can be programmed from 0.5 to 8 seconds.")
        ' Field programming help for the PTT programming checkbox.
        Me.ToolTip1.SetToolTip(chkPTTProg, "Allows field programming as described in the manual. If not selected, programming must be done" & vbNewLine & "via the programmer.")
        ' This text for chkBatterySaverEn is replaced by the later SetToolTip call on the same
        ' control, so users see the later text.
        Me.ToolTip1.SetToolTip(chkBatterySaverEn, "Can be selected when Automatic Turn-Off is not enabled. In this mode, after the Reset Time has" & vbNewLine &
                                                     "passed, the unit does not turn off completely, but rather, checks the channel at regular" & vbNewLine &
                                                     "intervals for activity. The time between these checks (see Battery Saver ""Sleep"" Time) can" & vbNewLine &
                                                     "be programmed between 0.5 and 8 seconds. Longer times result in greater battery life, but may" & vbNewLine & "result in lost messages.")
        ' Battery saver sleep time help; the range is the same 0.5 to 8 seconds given in the
        ' battery saver enable text.
        Me.ToolTip1.SetToolTip(rtbBattSvrSleepTm, "When Battery Saver Enable is selected, this sets the length of time the Callbox is ASLEEP before" & vbNewLine &
                                                       "checking for activity on the channel. The time between these checks can be programmed from" & vbNewLine &
                                                       ".5 to 8 seconds. Longer times result in greater battery life, but may result in lost messages.")
        ' Repeater delay help says the value must be larger than the repeater hang time, so the
        ' callbox does not treat the repeater's own tail as a reply.
        Me.ToolTip1.SetToolTip(Hold.rtbRepDlyTime, "Repeater Delay Time- wait time before callbox listens for signals after transmitting. Must be greater" & vbNewLine &
                                                       "than repeater hang time. For use in deciding if voice messages have been acknowledged (0 to 8).")
        ' Reset time is 5 to 255 seconds and controls both automatic turn-off and the start of
        ' battery saver mode.
        Me.ToolTip1.SetToolTip(Hold.rtbResetTime, "The Reset Time is the period of ""no activity"" that is allowed before the Callbox turns itself" & vbNewLine &
                                            "completely OFF (Automatic Turn-Off selected) or begins Battery Saver mode (Battery Saver Enable" & vbNewLine &
                                            "selected).  No activity = no transmissions made, no calls received. The Reset Time can be" & vbNewLine & "programmed from 5 to 255 seconds.")
        ' Transmit beep and receive roger beep help for checkboxes on Hold.
        Me.ToolTip1.SetToolTip(Hold.chkTXBeepEnable, "Transmit Beep Enable- causes a beep some time after PTT is pressed signaling that the unit is ready" & vbNewLine & "for voice. This is useful when prerecorded ""Voice Alert"" messages are sent out before the" & vbNewLine & "speaker’s voice is transmitted.")
        Me.ToolTip1.SetToolTip(Hold.chkRxRogerBeep, "Causes the unit to emit a beep at the end of every received transmission. Useful in a high" & vbNewLine &
                                                    "ambient noise environment to allow the user to know that a received message has ended.")
        ' Low battery alert help for the checkbox on this form.
        Me.ToolTip1.SetToolTip(chkLowBatAlert, "Set this option and the Loudmouth will play a ""Low Battery"" alert tone at the end of" & vbNewLine &
                                                    "each received message to notify the users that a low battery condition exists.")
        ' Second SetToolTip on chkBatterySaverEn; it runs later, so this text replaces the earlier
        ' one and is what the control shows.
        Me.ToolTip1.SetToolTip(chkBatterySaverEn, "In this mode, after the Reset Time has passed, the unit checks the channel at regular" & vbNewLine &
                                             "intervals for activity. The time between these checks (see Power Saver ""Sleep"" Time)" & vbNewLine &
                                             "can be programmed between 0.5 and 8 seconds. Longer times result in greater battery" & vbNewLine & "life, but may result in lost messages.")
        ' Volume help, 5 to 100% with a factory default of 62, for the main speaker and the two
        ' sense volume selectors.
        Me.ToolTip1.SetToolTip(cbSpkrVol, "Sets the audio level at the speaker. Can be set from 5 to 100%. Large values result in louder" & vbNewLine & "signals but may result in distorted sound. Set no louder than necessary; factory default is 62.")
        Me.ToolTip1.SetToolTip(cbSenseClosedPAvol, "Sets the audio level at the speaker. Can be set from 5 to 100%. Large values result in louder" & vbNewLine & "signals but may result in distorted sound. Set no louder than necessary; factory default is 62.")
        Me.ToolTip1.SetToolTip(cbSenseOpenedPAvol, "Sets the audio level at the speaker. Can be set from 5 to 100%. Large values result in louder" & vbNewLine & "signals but may result in distorted sound. Set no louder than necessary; factory default is 62.")
        ' The four message volume selectors get text that says "message audio level" and otherwise
        ' matches the speaker volume text.
        Me.ToolTip1.SetToolTip(cbMessage1PAvol, "Sets the message audio level at the speaker. Can be set from 5 to 100%. Large values" & vbNewLine &
                                                "result in louder signals but may result in distorted sound. Set no louder than necessary;" & vbNewLine & "factory default is 62.")
        Me.ToolTip1.SetToolTip(cbMessage2PAvol, "Sets the message audio level at the speaker. Can be set from 5 to 100%. Large values" & vbNewLine &
                                                "result in louder signals but may result in distorted sound. Set no louder than necessary;" & vbNewLine & "factory default is 62.")
        Me.ToolTip1.SetToolTip(cbMessage3PAvol, "Sets the message audio level at the speaker. Can be set from 5 to 100%. Large values" & vbNewLine &
                                                "result in louder signals but may result in distorted sound. Set no louder than necessary;" & vbNewLine & "factory default is 62.")
        Me.ToolTip1.SetToolTip(cbMessage4PAvol, "Sets the message audio level at the speaker. Can be set from 5 to 100%. Large values" & vbNewLine &
                                                "result in louder signals but may result in distorted sound. Set no louder than necessary;" & vbNewLine & "factory default is 62.")
        ' Replay count help, off (0) to 9 with 3 seconds between repeats, for all seven sources.
        Me.ToolTip1.SetToolTip(cbLiveNumberOfReplays, "Recorded messages are repeated concurrently for the number of times programmed," & vbNewLine & "with 3 seconds between each repeat. The number of replays can be Off (0) to 9")
        Me.ToolTip1.SetToolTip(cbSenseClosedNumberOfReplays, "Recorded messages are repeated concurrently for the number of times programmed," & vbNewLine & "with 3 seconds between each repeat. The number of replays can be Off (0) to 9")
        Me.ToolTip1.SetToolTip(cbSenseOpenedNumberOfReplays, "Recorded messages are repeated concurrently for the number of times programmed," & vbNewLine & "with 3 seconds between each repeat. The number of replays can be Off (0) to 9")
        Me.ToolTip1.SetToolTip(cbMessage1NumberOfReplays, "Recorded messages are repeated concurrently for the number of times programmed," & vbNewLine & "with 3 seconds between each repeat. The number of replays can be Off (0) to 9")
        Me.ToolTip1.SetToolTip(cbMessage2NumberOfReplays, "Recorded messages are repeated concurrently for the number of times programmed," & vbNewLine & "with 3 seconds between each repeat. The number of replays can be Off (0) to 9")
        Me.ToolTip1.SetToolTip(cbMessage3NumberOfReplays, "Recorded messages are repeated concurrently for the number of times programmed," & vbNewLine & "with 3 seconds between each repeat. The number of replays can be Off (0) to 9")
        Me.ToolTip1.SetToolTip(cbMessage4NumberOfReplays, "Recorded messages are repeated concurrently for the number of times programmed," & vbNewLine & "with 3 seconds between each repeat. The number of replays can be Off (0) to 9")
        ' Replay delay help, off (0) to 255 seconds, applied to the same seven sources one by one.
        Me.ToolTip1.SetToolTip(cbLiveReplayDelay, "Playback of a recorded received message is delayed for the programmed time" & vbNewLine &
                                                    "whenever a valid incoming message is received. The Delay time can be" & vbNewLine & "programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbSenseClosedReplayDelay, "Playback of a recorded received message is delayed for the programmed time" & vbNewLine &
                                                    "whenever a valid incoming message is received. The Delay time can be" & vbNewLine & "programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbSenseOpenedReplayDelay, "Playback of a recorded received message is delayed for the programmed time" & vbNewLine &
                                             "whenever a valid incoming message is received. The Delay time can be" & vbNewLine & "programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbMessage1ReplayDelay, "Playback of a recorded received message is delayed for the programmed time" & vbNewLine &
                                             "whenever a valid incoming message is received. The Delay time can be" & vbNewLine & "programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbMessage2ReplayDelay, "Playback of a recorded received message is delayed for the programmed time" & vbNewLine &
                                             "whenever a valid incoming message is received. The Delay time can be" & vbNewLine & "programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbMessage3ReplayDelay, "Playback of a recorded received message is delayed for the programmed time" & vbNewLine &
                                             "whenever a valid incoming message is received. The Delay time can be" & vbNewLine & "programmed from Off (0) to 255 seconds.")
        Me.ToolTip1.SetToolTip(cbMessage4ReplayDelay, "Playback of a recorded received message is delayed for the programmed time" & vbNewLine &
                                             "whenever a valid incoming message is received. The Delay time can be" & vbNewLine & "programmed from Off (0) to 255 seconds.")
        ' Relay use help, with the same text on the relay checkbox of each of the seven sources.
        Me.ToolTip1.SetToolTip(chkLiveUseRelay, "When checked, this option for relay closure when the LM-700DMR receives a valid" & vbNewLine & "signal or on Switch detection.")
        Me.ToolTip1.SetToolTip(chkSenseClosedUseRelay, "When checked, this option for relay closure when the LM-700DMR receives a valid" & vbNewLine & "signal or on Switch detection.")
        Me.ToolTip1.SetToolTip(chkSenseOpenedUseRelay, "When checked, this option for relay closure when the LM-700DMR receives a valid" & vbNewLine & "signal or on Switch detection.")
        Me.ToolTip1.SetToolTip(chkMessage1UseRelay, "When checked, this option for relay closure when the LM-700DMR receives a valid" & vbNewLine & "signal or on Switch detection.")
        Me.ToolTip1.SetToolTip(chkMessage2UseRelay, "When checked, this option for relay closure when the LM-700DMR receives a valid" & vbNewLine & "signal or on Switch detection.")
        Me.ToolTip1.SetToolTip(chkMessage3UseRelay, "When checked, this option for relay closure when the LM-700DMR receives a valid" & vbNewLine & "signal or on Switch detection.")
        Me.ToolTip1.SetToolTip(chkMessage4UseRelay, "When checked, this option for relay closure when the LM-700DMR receives a valid" & vbNewLine & "signal or on Switch detection.")
    End Sub

    Private Sub rtbTerminal_PreviewKeyDown(sender As Object, e As System.Windows.Forms.PreviewKeyDownEventArgs)
    End Sub

    ''' <summary>
    ''' Sends each typed character straight to the radio over SerialPort1 instead of letting the box
    ''' edit its own text. Tab is swallowed. Every other key is written only while Connected is
    ''' True, and the port is opened first if it is closed.
    ''' </summary>
    Private Sub rtbTerminal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTerminal.KeyPress
        ' Chr(Keys.Tab) is character 9. Marking it Handled keeps Tab from being sent or typed, and
        ' the KeyChar is still cleared at the end.
        If e.KeyChar = Chr(Keys.Tab) Then
            e.Handled = True
        Else
            ' Connected is a form-level flag. When it is False nothing is written and the user
            ' gets an error box instead.
            If Connected = True Then
                ' Opens the port through Comm.SetSerialPort first, so a closed port does not throw
                ' on Write.
                If Not SerialPort1.IsOpen Then
                    ' If port not open then open it.
                    Call Comm.SetSerialPort()
                End If

                Try
                    ' KeyChar is a Char, and VB widens it to a String here, so the String Write
                    ' overload sends it using the port's Encoding.
                    SerialPort1.Write(e.KeyChar)
                Catch ex As Exception
                    ' On any write error the message is shown and the form leaves terminal mode.
                    ' The terminal item is unchecked, the Read, Terminal, File and Edit menus are
                    ' enabled again, the terminal box is hidden, and the cursor is reset. The port
                    ' itself is not closed here.
                    MessageBox.Show(ex.Message)
                    mradioTerminal.Checked = False
                    mradioRead.Enabled = True
                    mradioTerminal.Enabled = True
                    _menuFile_0.Enabled = True
                    _menuEdit_0.Enabled = True
                    rtbTerminal.Visible = False
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                Finally

                End Try
            Else
                ' Shown for every non-Tab key typed while Connected is False, so each keystroke
                ' brings up this box again.
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            End If
        End If

        ' Clearing KeyChar keeps the box from inserting the typed key itself. This runs on every
        ' path: Tab, a sent key, a failed write, and no connection.
        e.KeyChar = Nothing
    End Sub

    ''' <summary>
    ''' On focus, saves the customer ID box's MaxLength and current text into MyLength and OldValue.
    ''' sender is an Object, so MaxLength and Text are looked up by late binding at run time. Unlike
    ''' rtb_Enter, this handler does not change alignment.
    ''' </summary>
    Private Sub rtbDMRCustID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDMRCustID.Enter
        MyLength = sender.MaxLength
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Shared focus handler for the numeric boxes. It saves the box's length limit and text before
    ''' editing starts, then centers the text. SelectionAlignment is a RichTextBox property reached
    ''' by late binding, so any sender without it would throw at run time. The serial number boxes
    ''' handled in rtb_KeyDown are not in this list, so entering them does not update OldValue.
    ''' </summary>
    Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbLiveGroupID.Enter, rtbMessage1GroupID.Enter, rtbMessage2GroupID.Enter, rtbMessage3GroupID.Enter, rtbMessage4GroupID.Enter, rtbLiveUnitID.Enter,
    rtbVHFMinFreq.Enter, rtbVHFMaxFreq.Enter, rtbVHFAlignFreq.Enter, rtbUHFMinFreq.Enter, rtbUHFMaxFreq.Enter, rtbUHFAlignFreq.Enter, rtbMessage1UnitID.Enter, rtbMessage2UnitID.Enter, rtbMessage3UnitID.Enter, rtbMessage4UnitID.Enter, rtbMinimumRelayTime.Enter, rtbBattSvrDelayTm.Enter
        MyLength = sender.MaxLength
        OldValue = sender.Text
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Runs on every key down in the numeric boxes. It first copies the current MaxLength into
    ''' MyLength. Then, if the key is Enter, it lowers MaxLength to the current text length, so the
    ''' box accepts no more characters, including the line break Enter would otherwise add. Example:
    ''' with MaxLength 8 and "1234" typed, pressing Enter leaves MyLength at 8 and sets MaxLength to
    ''' 4. The next key down then copies 4 into MyLength, so the original limit is held in MyLength
    ''' only until that next key.
    ''' </summary>
    Private Sub rtb_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbLiveGroupID.KeyDown, rtbMessage1GroupID.KeyDown, rtbMessage2GroupID.KeyDown, rtbMessage3GroupID.KeyDown, rtbMessage4GroupID.KeyDown, rtbLiveUnitID.KeyDown,
    rtbVHFMinFreq.KeyDown, rtbVHFMaxFreq.KeyDown, rtbVHFAlignFreq.KeyDown, rtbUHFMinFreq.KeyDown, rtbUHFMaxFreq.KeyDown, rtbUHFAlignFreq.KeyDown, rtbSerNumb.KeyDown, rtbMessage1UnitID.KeyDown, rtbMessage2UnitID.KeyDown, rtbMessage3UnitID.KeyDown, rtbMessage4UnitID.KeyDown, rtbMinimumRelayTime.KeyDown, rtbBoardSerNumb.KeyDown, rtbBattSvrDelayTm.KeyDown
        MyLength = sender.MaxLength
        ' Because MyLength is saved on the line before, the limit in force before this Enter is
        ' still available when MaxLength is lowered here.
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then sender.MaxLength = sender.TextLength
    End Sub

#End Region

End Class
