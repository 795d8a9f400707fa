Option Compare Text

''' <summary>
''' Shared fields below are set by each parse or frequency check and read by later calls, so results
''' depend on which call ran last.
''' </summary>
Module Range

    ''' <summary>
    ''' Tag letters map to these values in ParseFieldType: I, D, F, P and T.
    ''' </summary>
    Const INTEGER_FIELD As Short = 0
    Const DOUBLE_FIELD As Short = 1
    Const FREQ_FIELD As Short = 2
    Const PHONE_FIELD As Short = 3
    Const TEXT_FIELD As Short = 4

    ' Range check including field parsing and setting up range fields
    ' make sure to set Tag field for control to be checked with the proper info!
    Dim thisFieldType As Short
    Dim thisMinDigits As Short
    Dim thisMax As Double
    Dim thisMin As Double
    ' *********************************************************
    '         Purpose: Checks if the desired number is within
    '                  the min/max range stated in the
    '                  field.Tag property
    '   Parameters: Field is the text box to be checked
    ' *********************************************************
    Sub RangeCheck(ByRef field As TextBox)

        Dim goodField As String
        Dim fieldText As String
        Dim i As Short
        Dim keycode As Byte

        If field.Text = "" Then Exit Sub
        fieldText = field.Text
        ' Bounds must be parsed before filtering, because goodKey reads thisMin to decide whether
        ' a minus sign is allowed.
        ParseFieldMinMax(CStr(field.Tag))
        ' A tag whose first letter is not D, F, I, P or T leaves the previous field type in force.
        ParseFieldType(CStr(field.Tag))

        goodField = ""
        For i = 1 To Len(fieldText)
            keycode = Asc(Mid(fieldText, i, 1))
            If goodKey(thisFieldType, keycode) Then
                goodField = goodField & Chr(keycode)
            Else
                ' One beep for each rejected character; the rest of the text is kept.
                Beep()
            End If
        Next i
        field.Text = goodField
        If goodField = "" Then Exit Sub

        If thisFieldType = TEXT_FIELD Or thisFieldType = PHONE_FIELD Then Exit Sub

        ' No range check until the text is at least as long as the tag's min string; with min
        ' "100", typing "5" is not flagged yet.
        If Len(field.Text) < thisMinDigits Then ' Only min check if they have less than minimum digits and
            Exit Sub ' check for out of range when specified digits are entered.
        End If
        CompareMinMax(field)
    End Sub

    '-- FreqRangeCheck for "txtCHFREQ(X)" field
    Function FreqRangeCheck(ByRef field As TextBox) As Boolean
        FreqRangeCheck = True
        If field.Text = "" Then
            Exit Function
        End If
        thisMax = Val(Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQH))
        thisMin = Val(Types.freqToStr(Types.RadioData.ReadOnlys.RADFRQL))

        ' The other operand is a Double, so the text is compared as a number, not as a string.
        If field.Text > thisMax Or field.Text < thisMin Then
            field.ForeColor = Color.Red
            MsgBox("Frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz", MsgBoxStyle.Exclamation, "Warning!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            FreqRangeCheck = False
        End If
    End Function

    '-- FreqRangeCheck for "txtCHFREQ" field
    Function FreqRangeCheck(ByRef field As RichTextBox) As Boolean
        FreqRangeCheck = True
        If field.Text = "" Then
            Exit Function
        End If

        If FreqCompareMinMax(field) = True Then
            ' This is reached only after FreqCompareMinMax passed, so the band limits are loaded
            ' again for the message.
            If VHFmodel Then
                ' Stored limits are divided by 1000000 to get MHz, so 150000000 becomes 150.
                thisMax = Types.RadioData.ReadOnlys.VHFRADFRQH / 1000000
                thisMin = Types.RadioData.ReadOnlys.VHFRADFRQL / 1000000
            Else
                thisMax = Types.RadioData.ReadOnlys.UHFRADFRQH / 1000000
                thisMin = Types.RadioData.ReadOnlys.UHFRADFRQL / 1000000
            End If

            If field.Text <> "0" AndAlso (field.Text > thisMax Or field.Text < thisMin) Then
                field.ForeColor = Color.Red
                If VHFmodel And field.Text < 130 Then
                    MsgBox("Frequency entered is less than the minimal limit of 130.000 MHz.", MsgBoxStyle.Exclamation, "Warning!")
                    ' Only below 130 MHz on a VHF model is the previous value put back; otherwise
                    ' the entry stays as typed.
                    field.Text = OldValue
                Else
                    MsgBox("Frequency entered is outside the radio's specified range of " & thisMin & " to " & thisMax & " MHz.", MsgBoxStyle.Exclamation, "Warning!")
                End If
                field.ForeColor = Color.Black
                FreqRangeCheck = False
            End If
        Else
            FreqRangeCheck = False
            Exit Function
        End If
    End Function

    Function FreqCompareMinMax(ByRef field As RichTextBox) As Boolean
        If Not VHFmodel Then 'if false use UHF. VHF is now default even without a checkbox.
            thisMin = Types.RadioData.ReadOnlys.UHFRADFRQL / 1000000
            thisMax = Types.RadioData.ReadOnlys.UHFRADFRQH / 1000000
        Else
            thisMin = Types.RadioData.ReadOnlys.VHFRADFRQL / 1000000
            thisMax = Types.RadioData.ReadOnlys.VHFRADFRQH / 1000000
        End If

        ' An empty field is written back as "0", and 0 always passes as an unset frequency.
        If field.Text = "" Then field.Text = "0"

        If field.Text = "0" Then
            FreqCompareMinMax = True
        ElseIf (field.Text < thisMin) Or (field.Text > thisMax) Then
            field.ForeColor = Color.Red
            MsgBox("For guaranteed operation, the frequency should be between " & thisMin & "MHz and " & thisMax & "MHz.", MsgBoxStyle.Exclamation, "Out of Range!")
            field.ForeColor = Color.Black
            FreqCompareMinMax = False
        Else
            FreqCompareMinMax = True
        End If
    End Function

    ' This function works for all fields except for the zone field.
    Function CompareMinMax(ByRef field As TextBox) As Boolean

        ParseFieldMinMax(CStr(field.Tag))
        ' OldValue is seeded with the lower bound when nothing was stored before.
        If OldValue = "" Then OldValue = thisMin ' set to previous value

        If field.Text = "" Then
            field.Text = "0"
        End If

        ' Zero is accepted even when it is below thisMin.
        If field.Text = "0" Then
            CompareMinMax = True
        ElseIf Not IsNumeric(field.Text) Then
            CompareMinMax = False
        ElseIf field.Text > thisMax Then
            field.ForeColor = Color.Red ' highlight error
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            ' An out-of-range value is cleared, not clamped.
            field.Text = ""
            CompareMinMax = False
            frmMain.Show()
        ElseIf field.Text < thisMin Then
            field.ForeColor = Color.Red
            MsgBox("Value must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMax = False
            frmMain.Show()
        Else
            CompareMinMax = True
        End If
    End Function
    ''' <summary>
    ''' Unlike CompareMinMax, 0 gets no exemption here, so an empty field is rejected when thisMin
    ''' is above 0.
    ''' </summary>
    Function CompareMinMaxRTB(ByRef field As RichTextBox) As Boolean ' function checks to see if user entered a zone in range and alerts user of new zone to be entered

        ParseFieldMinMax(CStr(field.Tag))

        If field.Text = "" Then
            field.Text = "0"
        End If
        If field.Text > thisMax Then
            field.ForeColor = Color.Red
            MsgBox("The value for " & Chr(34) & field.AccessibleName & Chr(34) & " must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation, "Out of Range!")
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMaxRTB = False
            frmMain.Show()
        ElseIf field.Text < thisMin Then
            field.ForeColor = Color.Red
            If OldValue = "" Then
                OldValue = thisMin
                MsgBox("The value for " & Chr(34) & field.AccessibleName & Chr(34) & " must be between " & thisMin & " and " & thisMax & ". The " & Chr(34) & field.AccessibleName & Chr(34) & " is being set to " & thisMin & ".", MsgBoxStyle.Exclamation, "Out of Range!")
            Else
                MsgBox("The value for " & Chr(34) & field.AccessibleName & Chr(34) & " must be between " & thisMin & " and " & thisMax, MsgBoxStyle.Exclamation, "Out of Range!")
            End If
            field.ForeColor = Color.Black
            field.BackColor = Color.White
            field.Text = ""
            CompareMinMaxRTB = False
            frmMain.Show()
        Else
            CompareMinMaxRTB = True
        End If
    End Function

    ''' <summary>
    ''' Out-of-range values are silently replaced with the lower bound, and the result is always
    ''' True.
    ''' </summary>
    Function CompareMinMax2(ByRef field As RichTextBox) As Boolean
        ParseFieldMinMax(CStr(field.Tag))

        If field.Text <> "" AndAlso (field.Text > thisMax Or field.Text < thisMin) Then
            field.Text = thisMin
        End If
        CompareMinMax2 = True
    End Function
    ' *********************************************************
    '         Purpose: Parse the field type from the field.Tag property
    '                  just returns the first character in the Tag property
    '       Calls: goodKey
    '   Parameters: varStr is the string that holds the data type
    ' *********************************************************
    Private Sub ParseFieldType(ByRef varstr As String)
        Select Case CByte(Asc(Left(varstr, 1)))
            Case (Asc("D"))
                thisFieldType = DOUBLE_FIELD
            Case (Asc("F"))
                thisFieldType = FREQ_FIELD
            Case (Asc("I"))
                thisFieldType = INTEGER_FIELD
            Case (Asc("P"))
                thisFieldType = PHONE_FIELD
            Case (Asc("T"))
                thisFieldType = TEXT_FIELD
        End Select
    End Sub


    ' *********************************************************
    '         Purpose: Parses the Tag property of the field
    '                  and extracts the Min and Max range digits
    '
    '   Parameters: varStr is the string that holds the data type
    Sub ParseFieldMinMax(ByRef varstr As String)
        Dim rangeStr As String
        Dim digitNo As Short
        Dim isThisMax As Boolean
        Dim digit As String

        rangeStr = ""
        ' Characters 1 and 2 are skipped; the type letter is read separately by ParseFieldType.
        digitNo = 3
        isThisMax = False
        ' start scanning the tag starting with the 3rd character
        Do
            digit = Mid(varstr, digitNo, 1)
            ' Each "|" closes a number: the first is the min and the second is the max. "I?1|16|"
            ' gives min 1, max 16 and 1 min digit. With no closing "|" after the max, thisMax
            ' keeps its previous value.
            If digit = "|" Then
                ' time to assign this data
                If isThisMax Then
                    thisMax = CDbl(rangeStr)
                Else
                    thisMin = CDbl(rangeStr)
                    ' The length of the min text sets how many characters must be typed before
                    ' RangeCheck compares bounds.
                    thisMinDigits = Len(rangeStr)
                End If
                rangeStr = ""
                isThisMax = True
            Else
                rangeStr = rangeStr & digit
            End If
            digitNo = digitNo + 1
        Loop While digit <> ""
    End Sub

    ' *********************************************************
    '         Purpose: Determine if the key entered is allowed
    '                  within the type of field
    '   Returns:  TRUE if key is good, false otherwise
    ' *********************************************************
    Private Function goodKey(ByRef fieldType As Short, ByRef char_Renamed As Byte) As Boolean

        ' Digits are allowed in every field type.
        If char_Renamed >= Asc("0") And char_Renamed <= Asc("9") Then
            goodKey = True
        Else
            Select Case fieldType
                Case INTEGER_FIELD
                    ' A minus sign is allowed only when the field's minimum is negative.
                    If thisMin < 0 And char_Renamed = Asc("-") Then ' allow minus sign to come first
                        goodKey = True
                        Exit Function
                    End If
                Case DOUBLE_FIELD, FREQ_FIELD
                    If char_Renamed = Asc(".") Then
                        goodKey = True
                        Exit Function
                    End If
                Case PHONE_FIELD
                    If char_Renamed = Asc("#") Or char_Renamed = Asc("*") Or char_Renamed = Asc(",") Then
                        goodKey = True
                        Exit Function
                    End If
                Case TEXT_FIELD
                    ' Text fields accept printable ASCII from space through tilde.
                    If char_Renamed >= Asc(" ") And char_Renamed <= Asc("~") Then
                        goodKey = True
                        Exit Function
                    End If
            End Select
            goodKey = False
        End If
    End Function
    ' *********************************************************
    '         Purpose: Formats a frequency for transmission
    '                  to the radio. Valid numbers can be
    '                  "147.000" "147.1" but if more decimal
    '                  places are entered it needs to be
    '                  truncated
    '   Returns:  the string frequency truncated as needed
    '        Date Changed: 7/5/94 modified routine to handle shorter strings
    ' *********************************************************
    Function PadFreqField(ByRef inFreq As String) As String
        Dim padFreq As String
        Dim length As Short
        If inFreq = "" Then
            PadFreqField = "0"
            Exit Function
        End If
        ' Any input that converts to 0 as a Short returns "0".
        If CShort(inFreq) = 0 Then
            PadFreqField = "0"
            Exit Function
        End If

        length = Len(inFreq)
        ' The result is kept to 8 characters: "146.5250001" becomes "146.5250".
        If length > 8 Then
            inFreq = Left(inFreq, 8)
            length = 8
        End If

        padFreq = inFreq
        If length = 3 Then
            padFreq = padFreq & "."
            length = length + 1
        End If
        ' Trailing zeros fill out the rest, so "147.1" becomes "147.1000".
        padFreq = padFreq & StrDup(8 - length, "0")
        PadFreqField = padFreq
    End Function
End Module
