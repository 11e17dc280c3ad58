Option Strict Off
Option Explicit On
Imports System
Imports System.Windows.Forms
Imports Echelon.LNS.Interop
Imports Echelon.LNS.Plugin.Framework
Imports Evrilor.General
Imports Evrilor.General.dialogs
Imports Evrilor.General.Basic

Module modControls

    Public Sub UpdateControl(ByVal label As Label, ByVal control As Control, ByVal available As Boolean, Optional ByVal value As String = Nothing, Optional ByVal minValue As Decimal = 0, _
            Optional ByVal maxValue As Decimal = 0, Optional ByVal fallbackValue As Decimal = 0, Optional ByVal button As Button = Nothing)
        ' updates a control with SCPT-value and max/min for LNS NV 
        Dim objException As Exception
        Dim strType As String = Nothing
        Dim numericControl As NumericUpDown
        Dim comboBoxControl As ComboBox
        Dim maskedTextBoxControl As MaskedTextBox
        Dim textBoxControl As TextBox
        ' temporary values:
        Dim decimalMinimum As Decimal = Nothing
        Dim decimalMaximum As Decimal = Nothing
        Dim conversionFailed As Boolean = False
        ' make control visible
        Try
            label.Visible = available
            control.Visible = available
            If (Not button Is Nothing) Then
                button.Visible = available
            End If
        Catch objException
            ' do nothing
        End Try
        ' get type
        strType = TypeName(control)
        ' set value in control (without a value only the availability is shown)
        Try
            If (available) And Not value Is Nothing Then
                Select Case strType
                    Case "NumericUpDown"
                        ' convert
                        numericControl = CType(control, NumericUpDown)
                        ' backup:
                        decimalMinimum = numericControl.Minimum
                        decimalMaximum = numericControl.Maximum
                        Try
                            ' set temporary maximum & minimum
                            numericControl.Minimum = minValue
                            numericControl.Maximum = maxValue
                            ' result:
                            numericControl.Value = CType(value, Decimal)
                            ' now ensure minimum and maximum
                            If numericControl.Value < decimalMinimum Or numericControl.Value > decimalMaximum Then
                                numericControl.Value = fallbackValue
                            End If
                        Catch objException
                            conversionFailed = True
                        Finally
                            ' re-set minimum & maximum:
                            numericControl.Minimum = decimalMinimum
                            numericControl.Maximum = decimalMaximum
                        End Try
                        If conversionFailed Then
                            numericControl.Value = fallbackValue
                        End If
                    Case "ComboBox"
                        comboBoxControl = CType(control, ComboBox)
                        Try
                            SetComboBoxValue(comboBoxControl, CInt(value))
                        Catch objException
                            comboBoxControl.SelectedIndex = -1
                        End Try
                        If comboBoxControl.SelectedIndex = -1 Then
                            SetComboBoxValue(comboBoxControl, CInt(fallbackValue))
                        End If
                    Case "MaskedTextBox"
                        maskedTextBoxControl = CType(control, MaskedTextBox)
                        maskedTextBoxControl.Text = value
                    Case "TextBox"
                        textBoxControl = CType(control, TextBox)
                        textBoxControl.Text = value
                End Select
            End If
        Catch objException
            ' do nothing
        End Try
    End Sub
    Public Sub MarkControl(ByVal control As Control, ByVal updateRequired As Boolean)
        ' marks a control when an update is required
        Dim colorMarked As Color = Color.Red
        Dim strType As String = Nothing
        Dim numericControl As NumericUpDown
        Dim comboBoxControl As ComboBox
        Dim maskedTextBoxControl As MaskedTextBox
        Dim textBoxControl As TextBox
        ' get type
        strType = TypeName(control)
        Select Case strType
            Case "NumericUpDown"
                ' convert
                numericControl = CType(control, NumericUpDown)
                ' mark
                If updateRequired Then
                    numericControl.ForeColor = colorMarked
                Else
                    numericControl.ForeColor = SystemColors.WindowText
                End If
            Case "ComboBox"
                comboBoxControl = CType(control, ComboBox)
                ' mark
                If updateRequired Then
                    comboBoxControl.ForeColor = colorMarked
                Else
                    comboBoxControl.ForeColor = SystemColors.WindowText
                End If
            Case "MaskedTextBox"
                maskedTextBoxControl = CType(control, MaskedTextBox)
                ' mark
                If updateRequired Then
                    maskedTextBoxControl.ForeColor = colorMarked
                Else
                    maskedTextBoxControl.ForeColor = SystemColors.WindowText
                End If
            Case "TextBox"
                textBoxControl = CType(control, TextBox)
                ' mark
                If updateRequired Then
                    textBoxControl.ForeColor = colorMarked
                Else
                    textBoxControl.ForeColor = SystemColors.WindowText
                End If
        End Select
    End Sub
    Public Function ReadControl(ByVal control As Control, ByVal available As Boolean, ByRef value As String) As Boolean
        ' returns value from control based on current state
        ' true if a valid value is read when available
        Dim strType As String = Nothing
        Dim strValue As String = Nothing
        Dim numericControl As NumericUpDown
        Dim comboBoxControl As ComboBox
        Dim maskedTextBoxControl As MaskedTextBox
        Dim textBoxControl As TextBox
        Dim selectedValue As Integer = 0
        Dim invalidValue As Boolean = False
        ' get type
        strType = TypeName(control)
        If available Then
            Select Case strType
                Case "NumericUpDown"
                    ' convert
                    numericControl = CType(control, NumericUpDown)
                    strValue = CStr(numericControl.Value)
                Case "ComboBox"
                    ' convert
                    comboBoxControl = CType(control, ComboBox)
                    If Not (GetComboBoxValue(comboBoxControl, selectedValue)) Then
                        invalidValue = True
                    Else
                        strValue = CStr(selectedValue)
                    End If
                Case "MaskedTextBox"
                    ' convert
                    maskedTextBoxControl = CType(control, MaskedTextBox)
                    strValue = maskedTextBoxControl.Text
                Case "TextBox"
                    ' convert
                    textBoxControl = CType(control, TextBox)
                    strValue = textBoxControl.Text
            End Select
        Else
            strValue = Nothing
        End If
        value = strValue
        If Not invalidValue And available Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Sub SetComboBoxValue(ByRef comboBoxControl As ComboBox, ByRef value As Integer)
        Dim count As Integer = comboBoxControl.Items.Count
        Dim index As Integer = 0
        Dim comboBoxItem As ComboBoxItem
        ' selects the item with the specified value
        Dim found As Boolean
        For index = 0 To count - 1
            comboBoxItem = CType(comboBoxControl.Items.Item(index), ComboBoxItem)
            If comboBoxItem.Value = value Then
                found = True
                Exit For
            End If
        Next
        If found Then
            comboBoxControl.SelectedIndex = index
        Else
            comboBoxControl.SelectedIndex = -1
        End If
    End Sub
    Public Function GetComboBoxValue(ByRef comboBoxControl As ComboBox, ByRef value As Integer) As Boolean
        ' retrieves the value of the selected item
        Dim index As Integer = 0
        index = comboBoxControl.SelectedIndex
        Dim comboBoxItem As ComboBoxItem
        If index >= 0 Then
            comboBoxItem = CType(comboBoxControl.SelectedItem, ComboBoxItem)
            value = comboBoxItem.Value
            Return True
        Else
            value = Nothing
            Return False
        End If
    End Function
    Public Function SNVTstate_to_Integer(ByVal value As String) As Integer
        ' convert value to an integer for comboboxes
        Dim index As Integer = 0
        Dim returnValue As Integer = 0
        Dim temp As String = Nothing
        For index = 1 To 16
            temp = gobjStrings.GetString(value, index, ",")
            returnValue = returnValue + (CInt(temp) * CInt(2 ^ (index - 1)))
        Next
        Return returnValue
    End Function
    Public Function Integer_to_SNVTstate(ByVal value As Integer) As String
        ' convert integer to a SCPT value
        Dim index As Integer = 0
        Dim temp1 As Integer = 0
        Dim temp2 As Integer = 0
        Dim temp3 As String = Nothing
        Dim returnValue As String = Nothing
        For index = 16 To 1 Step -1
            temp1 = 2 ^ (index - 1)
            temp2 = Fix(value / temp1)
            temp3 = CStr(temp2)
            If index = 16 Then
                returnValue = temp3
            Else
                returnValue = temp3 & "," & returnValue
            End If
            value = value - (temp2 * temp1)
        Next
        Return returnValue
    End Function
    Public Function SetBit_in_SNVT_state(ByVal bitPosition As Integer, ByVal bitValue As Integer, ByVal bitMask As Integer) As String
        Dim index As Integer
        Dim bitTemp As Integer
        Dim returnValue As String = Nothing
        index = 0
        bitTemp = 0
        For index = 0 To 15
            If index = bitPosition Then
                bitTemp = bitValue
            Else
                bitTemp = bitMask
            End If
            If index <> 15 Then
                returnValue = returnValue & CStr(bitTemp) & ","
            Else
                returnValue = returnValue & CStr(bitTemp)
            End If
        Next
        Return returnValue
    End Function
    Public Function Function_to_Integer(ByVal value As String) As Integer
        ' convert value to an integer for concerning value
        Select Case value
            Case "SET_NUL" : Return -1
            Case "SET_OFF" : Return 0
            Case "SET_ON" : Return 1
            Case "SET_DOWN" : Return 2
            Case "SET_UP" : Return 3
            Case "SET_STOP" : Return 4
            Case "SET_STATE" : Return 5
            Case Else : Return -1
        End Select
    End Function
    Public Function Integer_to_Function(ByVal value As Integer) As String
        ' convert integer to a SCPT value for concerning value
        Select Case value
            Case -1 : Return "SET_NUL"
            Case 0 : Return "SET_OFF"
            Case 1 : Return "SET_ON"
            Case 2 : Return "SET_DOWN"
            Case 3 : Return "SET_UP"
            Case 4 : Return "SET_STOP"
            Case 5 : Return "SET_STATE"
            Case Else : Return "SET_NUL"
        End Select
    End Function
    Public Function EnoceanID_to_HexString(ByVal value As String, Optional ByVal delimiter As String = Nothing) As String
        Dim index As Integer = 0
        Dim temp1 As String
        Dim returnValue As String = Nothing
        For index = 1 To 4
            temp1 = gobjStrings.GetString(value, index, ",")
            temp1 = gobjStrings.LeftFill(temp1, "0", 2)
            If index <> 4 Then
                returnValue = returnValue & temp1 & delimiter
            Else
                returnValue = returnValue & temp1
            End If
        Next
        Return returnValue
    End Function
    Public Function HexString_to_EnoceanID(ByVal value As String) As String
        Dim index As Integer = 0
        Dim temp1 As Byte
        Dim temp2 As String
        Dim returnValue As String = Nothing
        For index = 1 To 4
            temp1 = CType(Val("&H" & gobjStrings.GetString(value, index, ":")), Byte)
            temp2 = Hex(temp1)
            If index <> 4 Then
                returnValue = returnValue & temp2 & ","
            Else
                returnValue = returnValue & temp2
            End If
        Next
        Return returnValue
    End Function
    Public Function DeviceType_to_DeviceTypeSelection(ByVal value As String) As String
        ' convert SCPT value to integer
        Dim index As Integer = 0
        index = CType(value, Integer)
        Select Case index
            Case 7 : Return CStr(0) 'Sensor
            Case 2017 To 2277 : Return CStr(1) 'SCE
            Case 16017 To 16097 : Return CStr(2) 'MD
            Case 4017 : Return CStr(3) 'MDeco
            Case 16167 To 16207 : Return CStr(4) 'MD Multi
            Case 48017 : Return CStr(5) 'Thanos P50/P50L/SGE
            Case 48027 : Return CStr(5) 'Thanos t50
            Case 6017 : Return CStr(6) 'SCV
            Case 6027 : Return CStr(6) 'Thanos t70
            Case 7017 : Return CStr(7) 'Thanos MF
            Case 8017 : Return CStr(8) 'Thanos MF multi
            Case 9047 : Return CStr(9) 'Thanos SAT
            Case 6 : Return CStr(10) 'SCP
            Case 5 : Return CStr(11) 'SCP-8
            Case 501 : Return CStr(12) 'BO10
            Case 502 To 503 : Return CStr(13) 'CO25
            Case 504 : Return CStr(14) 'MH10
            Case 505 : Return CStr(15) 'CO2-Sensor
            Case 32017 : Return CStr(16) 'Temperature and humidity sensor
            Case 18007 : Return CStr(17) '12 complete switch --> MDa
            Case Else : Return CStr(0)
        End Select
    End Function
    Public Function KeyFunction_to_KeyFunctionGroup(ByVal value As String) As String
        ' convert SCPT value to integer
        Dim index As Integer = 0
        index = CType(value, Integer)
        Select Case index
            Case 0 : Return CStr(0) 'not used
            Case 1 To 15 : Return CStr(1) 'Button
            Case 16 To 31 : Return CStr(2) 'Light
            Case 32 To 47 : Return CStr(3) 'Blind up/down
            Case 48 To 63 : Return CStr(4) 'Blind opening angle
            Case 64 To 79 : Return CStr(5) 'Universal input
            Case 80 To 95 : Return CStr(6) 'Ventilating device
            Case 96 To 111 : Return CStr(7) 'Heating/ Cooling

            Case Else : Return CStr(0)
        End Select
    End Function
    Public Function KeyFunction_to_KeyFunctionGroupThanos(ByVal value As String) As String
        ' convert SCPT value to integer
        Dim index As Integer = 0
        index = CType(value, Integer)
        Select Case index
            Case 0 : Return CStr(0) 'not used
            Case 1 To 15 : Return CStr(1) 'Button
            Case 16 To 31 : Return CStr(2) 'Light
            Case 32 To 47 : Return CStr(3) 'Blind up/down
            Case 48 To 63 : Return CStr(4) 'Blind opening angle
            Case 64 To 79 : Return CStr(5) 'Universal input
            Case 80 To 95 : Return CStr(6) 'Ventilating device
            Case 96 To 111 : Return CStr(7) 'Heating/ Cooling

            Case Else : Return CStr(0)
        End Select
    End Function
    Public Function SCPThvacMode_to_SCPThvacModeSelection(ByVal value As String) As String
        ' convert SCPT value to integer
        Dim index As Integer = 0
        Select Case value
            Case "HVAC_AUTO" : Return CStr(0) '0/auto
            Case "HVAC_HEAT" : Return CStr(1) '1/heat
            Case "HVAC_COOL" : Return CStr(2) '2/cool
            Case "HVAC_OFF" : Return CStr(3) '3/off
            Case Else : Return CStr(0) '0/auto
        End Select
    End Function
    Public Function SCPThvacModeSelection_to_SCPThvacMode(ByVal value As String) As String
        ' convert selection to SCPT value
        Dim index As Integer = 0
        Select Case value
            Case CStr(0) : Return "HVAC_AUTO" '0/auto
            Case CStr(1) : Return "HVAC_HEAT" '1/heat
            Case CStr(2) : Return "HVAC_COOL" '2/cool	
            Case CStr(3) : Return "HVAC_OFF" '3/off
            Case Else : Return CStr(0)
        End Select
    End Function
    Public Function UCPTfanSpdStages_to_UCPTfanSpdStagesSelection(ByVal value As String) As String
        ' convert SCPT value to integer
        Dim index As Integer = 0
        Select Case value
            Case "HVAC_AUTO" : Return CStr(0) '0/auto
            Case "HVAC_HEAT" : Return CStr(1) '1/heat
            Case "HVAC_COOL" : Return CStr(2) '2/cool
            Case "HVAC_OFF" : Return CStr(3) '3/off
            Case Else : Return CStr(0) '0/auto
        End Select
    End Function
    Public Function UCPTfanSpdStageselection_to_UCPTfanSpdStages(ByVal value As String) As String
        ' convert selection to SCPT value
        Dim index As Integer = 0
        Select Case value
            Case CStr(0) : Return "HVAC_AUTO" '0/auto
            Case CStr(1) : Return "HVAC_HEAT" '1/heat
            Case CStr(2) : Return "HVAC_COOL" '2/cool	
            Case CStr(3) : Return "HVAC_OFF" '3/off
            Case Else : Return CStr(0)
        End Select
    End Function
    Public Function SCPTnumValves_to_SCPTnumValvesSelection(ByVal value As String) As String
        ' convert SCPT value to integer
        Dim index As Integer = 0
        Select Case value
            Case "1" : Return CStr(0)
            Case "2" : Return CStr(1)
            Case Else : Return CStr(0)
        End Select
    End Function
    Public Function SCPTnumValvesSelection_to_SCPTnumValves(ByVal value As String) As String
        ' convert selection to SCPT value
        Dim index As Integer = 0
        Select Case value
            Case CStr(0) : Return "1"
            Case CStr(1) : Return "2"
            Case Else : Return CStr(0)
        End Select
    End Function
    Public Function UCPTfanAccByCtrSelection_to_UCPTfanAccByCtr(ByVal value As String) As String
        ' convert selection to SCPT value
        Dim index As Integer = 0
        Select Case value
            Case CStr(0) : Return "DISABLE"
            Case CStr(1) : Return "ENABLE"
            Case Else : Return CStr(0)
        End Select
    End Function


    Public Function UCPTfanAccByCtr_to_UCPTfanAccByCtrSelection(ByVal value As String) As String
        ' convert SCPT value to integer
        Dim index As Integer = 0
        Select Case value
            Case "DISABLE" : Return "0"
            Case "ENABLE" : Return "1"
            Case Else : Return CStr(0)
        End Select
    End Function

    Public Sub CenterForm(ByRef Form As System.Windows.Forms.Form, ByRef ParentForm As System.Windows.Forms.Form)
        On Error Resume Next
        Dim newLocation As System.Drawing.Point
        Dim yOffset As Single
        Dim xOffset As Single
        If Not ParentForm Is Nothing Then
            xOffset = ((ParentForm.Width - Form.Width) / 2) + ParentForm.Left
            If (xOffset < 0.0#) Then
                xOffset = 0.0#
            End If

            yOffset = ((ParentForm.Height - Form.Height) / 2) + ParentForm.Top
            If (yOffset < 0.0#) Then
                yOffset = 0.0#
            End If
        End If
        newLocation = New System.Drawing.Point(CType(xOffset, Integer), CType(yOffset, Integer))
        Form.Location = newLocation
    End Sub
End Module
