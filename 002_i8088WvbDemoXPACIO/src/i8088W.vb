Imports System.Runtime.InteropServices

Public Class i8088W
	''' <summary>
	''' Fixes the size of every per-channel buffer below, so channel indices run from 0 to 7.
	''' </summary>
	Private Const CHANNEL_COUNT As Integer = 8

	'' <summary>
	'' Command to initialize the i8088W module and the PWM output.
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_Init")> _
	Public Shared Function Initial(ByVal slot As Integer) As Integer
	End Function

	'' <summary>
	'' Command to set the PWM frequency and duty cycle .
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	'' <param name="channel"> Index of channel=(0~7)</param>
	'' <param name="frequency">The unit of measurement is Hertz. </param>
	'' <param name="dutyCycle">The unit of measurement is percent.</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SetPWMDuty")> _
	Public Shared Function SetPWMDuty(ByVal slot As Integer, ByVal channel As Integer, ByVal frequency As UInt32, ByVal dutyCycle As UInt32) As Integer
	End Function

	'' <summary>
	'' Command to set the PWM frequency and duty cycle .
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	'' <param name="channel"> Index of channel=(0~7)</param>
	'' <param name="frequencyMultipliedBy10">The value is frequency multiplied by 10. The unit of measurement is Hz.</param>
	'' <param name="dutyCycleMultipliedBy10">The value is duty cycle multiplied by 10. The unit of measurement is percent.</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SetPWMDutyDeci")> _
	Public Shared Function SetPWMDutyMultipliedBy10(ByVal slot As Integer, ByVal channel As Integer, ByVal frequencyMultipliedBy10 As UInt32, ByVal dutyCycleMultipliedBy10 As UInt32) As Integer
	End Function

	'' <summary>
	'' Command to set the PWM frequency and duty cycle .
	'' </summary>
	'' <param name="slot">Slot umber=(0~7)</param>
	'' <param name="channel"> Index of channel=(0~7)</param>
	'' <param name="frequency">The unit of measurement is Hertz.</param>
	'' <param name="dutyCycle">The unit of measurement is percent.</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SetPWMDutyFloat")> _
	Public Shared Function SetPWMDutyInFloat(ByVal slot As Integer, ByVal channel As Integer, ByVal frequency As Single, ByVal dutyCycle As Single) As Integer
	End Function

	'' <summary>
	'' Command to set the PWM duty cycle count.
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	'' <param name="channel"> Index of channel=(0~7)</param>
	'' <param name="highDutyCount"> High duty count</param>
	'' <param name="lowDutyCount"> Low duty count</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SetPWMDutyCount")> _
	Public Shared Function SetPWMDutyCount(ByVal slot As Integer, ByVal channel As Integer, ByVal highDutyCount As UInt32, ByVal lowDutyCount As UInt32) As Integer
	End Function

	'' <summary>
	'' Command to set PWM pulse count in the burst count mode.
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	'' <param name="channel"> Index of channel=(0~7)</param>
	'' <param name="burstCount">The pulse count </param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SetBurstCount")> _
	Public Shared Function SetBurstCount(ByVal slot As Integer, ByVal channel As Integer, ByVal burstCount As UInt32) As Integer
	End Function

	'' <summary>
	'' Command to start the PWM output.
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	'' <param name="channel"> Index of channel=(0~7)</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_PWMStart")> _
	Public Shared Function PWMStart(ByVal slot As Integer, ByVal channel As Integer) As Integer
	End Function

	'' <summary>
	'' Command to stop the PWM output.
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	'' <param name="channel"> Index of channel=(0~7)</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_PWMStop")> _
	Public Shared Function PWMStop(ByVal slot As Integer, ByVal channel As Integer) As Integer
	End Function

	'' <summary>
	'' Command to start all PWM with the synchronized PWM output channels of the module.
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SyncStart")> _
	Public Shared Function SyncStart(ByVal slot As Integer) As Integer
	End Function

	'' <summary>
	'' Command to stop all PWM with the synchronized PWM output channels of the module.
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SyncStop")> _
	Public Shared Function SyncStop(ByVal slot As Integer) As Integer
	End Function

	'' <summary>
	'' Command to get the actual PWM frequency and duty cycle of specific channel.
	'' </summary>
	'' <param name="slot"> Slot umber=(0~7)</param>
	'' <param name="channel">Index of channel=(0~7)</param>
	'' <param name="realFrequencyMultipliedBy10"> The value is real frequency multiplied by 10. The unit of measurement is Hertz. </param>
	'' <param name="RealDutyCycleMultipliedBy10">The value is real duty cycle multiplied by 10. The unit of measurement is percent.</param>
	<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_GetRealPWMDutyDeci")> _
	Public Shared Function GetRealPWMDutyMultipliedBy10(ByVal slot As Integer, ByVal channel As Integer, ByRef realFrequencyMultipliedBy10 As UInt32, ByRef RealDutyCycleMultipliedBy10 As UInt32) As Integer
	End Function


	''' <summary>
	''' Get i8088W firmware version
	''' </summary>
	Public Shared Function GetFirmwareVersion(ByVal slot As Integer) As String
		' Hex format prints each nibble as one digit, so a return of &H1053 becomes "1053"
		' rather than the decimal "4179".
		Return LANNOTRA_i8088W._GetFirmwareVersion(slot).ToString("X")
	End Function

	''' <summary>
	''' GetLibraryVersion. Return format XYZp,
	''' X: version major
	''' Y: version minor
	''' Z: version release
	''' p: step release ,0 = Alpha, 1 = Beat 1, 2 = Beat 2, 3 = RC, 4 = Pre-Release, 5, for normal release
	''' ex. 105 = 1.0.5 Alpha
	''' 537 = 5.3.7 pre-release
	''' </summary>
	Public Shared Function GetLibraryVersion() As String
		' Formatted in hex for the same reason as the firmware version, so the digits line up
		' with the XYZp layout.
		Return LANNOTRA_i8088W._GetLibVersion().ToString("X")
	End Function

	''' <summary>
	''' GetLibraryDate. Return format : YYYY/MM/DD. ex. 2010/02/05
	''' </summary>
	Public Shared Function GetLibraryDate() As String
		' The native call gets no buffer length, so this array must be at least as large as
		' whatever it writes.
		Dim libDate As Byte() = New Byte(63) {}
		LANNOTRA_i8088W._GetLibDate(libDate)
		Dim enc As System.Text.Encoding = System.Text.Encoding.ASCII
		' All 64 bytes are counted, not just the text, so unused trailing zero bytes come back
		' as NUL characters in the string.
		Dim len As Integer = enc.GetCharCount(libDate, 0, libDate.Length)
		Dim charArray As Char() = New Char(len - 1) {}
		' Bytes outside 7-bit ASCII decode as '?'.
		enc.GetChars(libDate, 0, libDate.Length, charArray, 0)
		Return New String(charArray)
	End Function

	Public Shared Function SetPWMCountMode(ByVal slot As Integer, ByVal channel As Integer, ByVal countMode As _i8088W.CountMode) As Integer
		' The native side takes a plain Integer, so the enum values 0 and 1 are passed as they
		' are.
		Return LANNOTRA_i8088W._SetPWMCountMode(slot, channel, countMode)
	End Function

	Public Shared Function SetSynchronizedChannel(ByVal slot As Integer, ByVal channel As Integer, ByVal enableBit As Boolean) As Integer
		' The native side expects 1 or 0 rather than a Boolean.
		Dim enable As Integer = 0
		If enableBit Then
			enable = 1
		Else
			enable = 0
		End If
		Return LANNOTRA_i8088W._SetSynchronizedChannel(slot, channel, enable)
	End Function

	Public Shared Function GetSynchronizedChannel(ByVal slot As Integer, ByVal synchronizedChannels As Boolean()) As Integer
		' A fresh zeroed buffer, so if the native call writes nothing every channel reads as
		' False.
		Dim syncCh As Integer() = New Integer(CHANNEL_COUNT - 1) {}
		' The native result is returned, but the output array is filled whether or not the
		' call succeeded.
		Dim result As Integer = LANNOTRA_i8088W._GetSynchronizedChannel(slot, syncCh)
		For j As Integer = 0 To CHANNEL_COUNT - 1
			' Only positive values mean synchronized; zero and negative values both give
			' False.
			If syncCh(j) > 0 Then
				' synchronizedChannels must have at least CHANNEL_COUNT elements or this
				' throws IndexOutOfRangeException.
				synchronizedChannels(j) = True
			Else
				synchronizedChannels(j) = False
			End If
		Next
		Return result
	End Function

	Public Shared Function SetHardwareTriggerChannel(ByVal slot As Integer, ByVal channel As Integer, ByVal trigStat As _i8088W.triggerState) As Integer
		Return LANNOTRA_i8088W._SetHardwareTriggerChannel(slot, channel, trigStat)
	End Function

	Public Shared Function GetHardwareTriggerChannel(ByVal slot As Integer, ByVal channel As Integer, ByRef trigStat As _i8088W.triggerState) As Integer
		Dim value As Integer = 0
		Dim result As Integer = LANNOTRA_i8088W._GetHardwareTriggerChannel(slot, channel, value)
		' CType does not check the value, so an integer outside 0 to 2 becomes an undefined
		' triggerState rather than an error.
		trigStat = CType(value, _i8088W.triggerState)
		Return result
	End Function

	Public Shared Function GetDI(ByVal slot As Integer, ByRef diValue As UInt32, ByVal diArray As Boolean()) As Integer
		' diArray must hold at least CHANNEL_COUNT elements, and every element is overwritten.
		Dim value As Integer() = New Integer(CHANNEL_COUNT - 1) {}
		Dim result As Integer = LANNOTRA_i8088W._GetDI(slot, diValue, value)
		For j As Integer = 0 To CHANNEL_COUNT - 1
			' Unlike GetSynchronizedChannel, any nonzero value, negative included, counts as
			' True.
			If value(j) = 0 Then
				diArray(j) = False
			Else
				diArray(j) = True
			End If
		Next
		Return result
	End Function

	Public Shared Function GetPWMActiveState(ByVal slot As Integer, ByRef activeState As UInt32, ByVal activeStateArray As Boolean()) As Integer
		' activeStateArray must hold at least CHANNEL_COUNT elements, and every element is
		' overwritten.
		Dim value As Integer() = New Integer(CHANNEL_COUNT - 1) {}
		Dim result As Integer = LANNOTRA_i8088W._GetPWMActiveState(slot, activeState, value)
		For j As Integer = 0 To CHANNEL_COUNT - 1
			If value(j) = 0 Then
				activeStateArray(j) = False
			Else
				activeStateArray(j) = True
			End If
		Next
		Return result
	End Function

	' To keep backward compatible with older program
	Public Shared Function SetPWMCountMode(ByVal slot As Integer, ByVal channel As Integer, ByVal countMode As Integer) As Integer
		' The raw integer goes to the native side with no range check.
		Return LANNOTRA_i8088W._SetPWMCountMode(slot, channel, countMode)
	End Function
	Public Shared Function SetSynchronizedChannel(ByVal slot As Integer, ByVal channel As Integer, ByVal enableBit As Integer) As Integer
		Return LANNOTRA_i8088W._SetSynchronizedChannel(slot, channel, enableBit)
	End Function
	Public Shared Function GetSynchronizedChannel(ByVal slot As Integer, ByVal synchronizedChannels As Integer()) As Integer
		' The caller's array goes straight to the native side; the Boolean overload hands it 8
		' elements, so this one should be at least that long.
		Return LANNOTRA_i8088W._GetSynchronizedChannel(slot, synchronizedChannels)
	End Function
	Public Shared Function SetHardwareTriggerChannel(ByVal slot As Integer, ByVal channel As Integer, ByVal triggerState As Integer) As Integer
		Return LANNOTRA_i8088W._SetHardwareTriggerChannel(slot, channel, triggerState)
	End Function
	Public Shared Function GetHardwareTriggerChannel(ByVal slot As Integer, ByVal channel As Integer, ByRef triggerState As Integer) As Integer
		Return LANNOTRA_i8088W._GetHardwareTriggerChannel(slot, channel, triggerState)
	End Function
	Public Shared Function GetDI(ByVal slot As Integer, ByRef diValue As UInt32, ByVal diArray As Integer()) As Integer
		' The caller's array is passed as is, so it must be at least CHANNEL_COUNT long, like
		' the buffer the Boolean overload allocates.
		Return LANNOTRA_i8088W._GetDI(slot, diValue, diArray)
	End Function
	Public Shared Function GetPWMActiveState(ByVal slot As Integer, ByRef activeState As UInt32, ByVal activeStateArray As Integer()) As Integer
		' Same rule: activeStateArray must have at least CHANNEL_COUNT elements.
		Return LANNOTRA_i8088W._GetPWMActiveState(slot, activeState, activeStateArray)
	End Function

	''' <summary>
	''' Holds the native entry points whose arguments the public methods above convert, either
	''' from enums and Booleans or from buffers they allocate.
	''' </summary>
	Private Class LANNOTRA_i8088W
		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_GetFirmwareVersion")> _
		Public Shared Function _GetFirmwareVersion(ByVal slot As Integer) As Integer
		End Function
		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_GetLibVersion")> _
		Public Shared Function _GetLibVersion() As Integer
		End Function
		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_GetLibDate")> _
		Public Shared Function _GetLibDate(ByVal libDate As Byte()) As Integer
		End Function

		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SetPWMCountMode")> _
		Public Shared Function _SetPWMCountMode(ByVal slot As Integer, ByVal channel As Integer, ByVal countMode As Integer) As Integer
		End Function
		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SetSyncChannel")> _
		Public Shared Function _SetSynchronizedChannel(ByVal slot As Integer, ByVal channel As Integer, ByVal enableBit As Integer) As Integer
		End Function
		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_GetSyncChannel")> _
		Public Shared Function _GetSynchronizedChannel(ByVal slot As Integer, ByVal synchronizedChannels As Integer()) As Integer
		End Function
		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_SetHardwareTrigChannel")> _
		Public Shared Function _SetHardwareTriggerChannel(ByVal slot As Integer, ByVal channel As Integer, ByVal triggerState As Integer) As Integer
		End Function
		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_GetHardwareTrigChannel")> _
		Public Shared Function _GetHardwareTriggerChannel(ByVal slot As Integer, ByVal channel As Integer, ByRef triggerState As Integer) As Integer
		End Function

		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_GetDI")> _
		Public Shared Function _GetDI(ByVal slot As Integer, ByRef diValue As UInt32, ByVal diArray As Integer()) As Integer
		End Function
		<DllImport("pac_i8088W.dll", EntryPoint:="pac_i8088W_GetPWMActiveState")> _
		Public Shared Function _GetPWMActiveState(ByVal slot As Integer, ByRef activeState As UInt32, ByVal activeStateArray As Integer()) As Integer
		End Function
	End Class
End Class
