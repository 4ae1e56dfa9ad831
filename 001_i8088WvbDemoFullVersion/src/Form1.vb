' Runs a Windows Forms demo that drives an I-8088W PWM module through the i8088W library. A slot
' combo picks the module and three linked channel combos pick one channel, and each button passes
' that slot and channel to one library call. A per-slot flag array records which slots have had
' Initial called. Every hardware button except the Initial button checks that flag first and shows
' a warning if it is not set. Setting a PWM duty repaints panel1, whose Paint handler reads the
' real frequency and duty back from the module and draws one period of the waveform with its
' labels.
Imports i8088W_vbDemo.XPAC_IO

Public Class Form1
	''' <summary>
	''' Pixel coordinates inside panel1 for the drawn waveform. Screen y grows downward, so the high
	''' level has the smaller y. The left and right period edges are 270 px apart.
	''' </summary>
	Const HIGH_LEVEL_Y As Integer = 40
	Const LOW_LEVEL_Y As Integer = 100
	Const LEFT_SIDE_X As Integer = 20
	Const RIGHT_SIDE_X As Integer = 290
	''' <summary>
	''' Library calls number slots 1 to 7, while the arrays here index them from 0, so every lookup
	''' uses slot minus one.
	''' </summary>
	Const SLOT_COUNT As Integer = 7
	Const CHANNEL_COUNT As Integer = 8
	''' <summary>
	''' Holds the 1-based slot number; channel is the 0-based channel index shared by all three
	''' channel combos.
	''' </summary>
	Dim slot As Integer
    Dim channel As Integer

    Dim countMode As _i8088W.CountMode
	Dim trigStat As _i8088W.triggerState
	''' <summary>
	''' Only button1 sets an entry, and nothing clears it, so a slot stays marked after its first
	''' Initial call.
	''' </summary>
	Dim initialized(SLOT_COUNT - 1) As Boolean
	''' <summary>
	''' Filled in Form1_Load so that index i is the checkbox for channel i, letting the sync buttons
	''' loop over channels.
	''' </summary>
	Dim cb(CHANNEL_COUNT - 1) As CheckBox


	Shared Sub Main()
		Application.Run(My.Forms.Form1)
	End Sub

    Private Sub MessageBoxShowModuleNotInitialized(ByVal moduleName As String, ByVal slot As Integer)
        MessageBox.Show("Be sure to initialize " & moduleName & " first before using it.", "Error! " & moduleName & " on slot " & slot.ToString() & " is not initialized!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cbbSlot.SelectedIndex = 0
        slot = 1

        cbbChannel.SelectedIndex = 0
        cbbChannel_Normal.SelectedIndex = 0
        cbbChannel_HardwareTrigger.SelectedIndex = 0
        channel = 0

        ' Selecting by enum value relies on the combo listing its items in the same order as the
        ' CountMode values; the change handler converts the index back the same way.
        cbbCountMode.SelectedIndex = _i8088W.CountMode.Continuous
        countMode = _i8088W.CountMode.Continuous

        cbbTriggerState.SelectedIndex = 0
        trigStat = _i8088W.triggerState.Disabled

        'Put the checkbox to the array
        cb(0) = checkBox1
        cb(1) = checkBox2
        cb(2) = checkBox3
        cb(3) = checkBox4
        cb(4) = checkBox5
        cb(5) = checkBox6
        cb(6) = checkBox7
        cb(7) = checkBox8

        'The booleans represent whether user has run Initial() or not
        Dim i As Integer
        For i = 0 To SLOT_COUNT - 1
            initialized(i) = False
        Next

        'library version
        lvBasics.Items(0).SubItems(1).Text = i8088W.GetLibraryVersion()
        'library building date
        lvBasics.Items(1).SubItems(1).Text = i8088W.GetLibraryDate()
        'firmware version of i8088W on slot=1
        lvBasics.Items(2).SubItems(1).Text = i8088W.GetFirmwareVersion(slot)
    End Sub

    Private Sub cbbSlot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbSlot.SelectedIndexChanged
		' Combo index 0 stands for slot 1.
		slot = cbbSlot.SelectedIndex + 1

        'firmware version of i8088W on the selected slot
        lvBasics.Items(2).SubItems(1).Text = i8088W.GetFirmwareVersion(slot)

        ' Shows the chosen slot number on each tab's slot label.
        lbMode.Text = slot.ToString()
        lbLPF.Text = slot.ToString()
        lbFreq.Text = slot.ToString()
        lbReadings.Text = slot.ToString()
        lbDI.Text = slot.ToString()
    End Sub

	Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button1.Click
		' The flag is set only after Initial returns, so if Initial throws, the slot stays
		' unmarked.
		i8088W.Initial(slot)
		initialized(slot - 1) = True
	End Sub

	Private Sub cbbChannel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbChannel.SelectedIndexChanged
		' Assigning the other two combos raises their handlers, which write the same index back.
		' Setting an index that is already selected raises no further event, so the round ends
		' there.
		channel = cbbChannel.SelectedIndex
		cbbChannel_Normal.SelectedIndex = channel
		cbbChannel_HardwareTrigger.SelectedIndex = channel
	End Sub

	Private Sub cbbCountMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbCountMode.SelectedIndexChanged
		' Implicit Integer-to-enum conversion; it needs the combo items in CountMode value order.
		countMode = cbbCountMode.SelectedIndex
	End Sub

	''' <summary>
	''' Draws the gray guides that frame one period; the black waveform is drawn over them by
	''' printOnePeriod.
	''' </summary>
	Private Sub panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles panel1.Paint
		Dim margin As Integer = LEFT_SIDE_X

		Dim myPen As New Pen(Color.Gray)
		e.Graphics.DrawLine(myPen, LEFT_SIDE_X, 0, LEFT_SIDE_X, HIGH_LEVEL_Y \ 2)
		e.Graphics.DrawLine(myPen, RIGHT_SIDE_X, 0, RIGHT_SIDE_X, HIGH_LEVEL_Y \ 2)
		' Ticks at y 10 run 20 px inward from each vertical guide, marking the width of one
		' period.
		e.Graphics.DrawLine(myPen, LEFT_SIDE_X, HIGH_LEVEL_Y \ 4, LEFT_SIDE_X + margin, HIGH_LEVEL_Y \ 4)
		e.Graphics.DrawLine(myPen, RIGHT_SIDE_X, HIGH_LEVEL_Y \ 4, RIGHT_SIDE_X - margin, HIGH_LEVEL_Y \ 4)
		' The low lead-in before the period, then the next period's rising edge at the right side
		' and its high level out to the panel's right end.
		e.Graphics.DrawLine(myPen, 0, LOW_LEVEL_Y, LEFT_SIDE_X, LOW_LEVEL_Y)
		e.Graphics.DrawLine(myPen, RIGHT_SIDE_X, LOW_LEVEL_Y, RIGHT_SIDE_X, HIGH_LEVEL_Y)
		e.Graphics.DrawLine(myPen, RIGHT_SIDE_X, HIGH_LEVEL_Y, panel1.Size.Width, HIGH_LEVEL_Y)
		myPen.Dispose()

		printOnePeriod(e)
	End Sub

	''' <summary>
	''' Reads the real frequency and duty for the current slot and channel, updates the period and
	''' duty labels, and draws a rising edge at the left, the high level up to the falling edge,
	''' then the low level to the right side.
	''' </summary>
	Private Sub printOnePeriod(ByVal e As System.Windows.Forms.PaintEventArgs)
		Dim frequencyMultipliedBy10 As UInteger = 100
		Dim dutyCycleMultipliedBy10 As UInteger = 0

		i8088W.GetRealPWMDutyMultipliedBy10(slot, channel, frequencyMultipliedBy10, dutyCycleMultipliedBy10)

        ' Scales 0–100 % onto the 270 px between LEFT_SIDE_X and RIGHT_SIDE_X, then adds the left
        ' offset. Example: 50 % gives dutyCycleMultipliedBy10 500, then 135 + 20 = 155 px.
        Dim fallingEdgeX As Integer = Convert.ToInt32(((dutyCycleMultipliedBy10 * (RIGHT_SIDE_X - LEFT_SIDE_X)) / 1000) + LEFT_SIDE_X)
		Dim frequency, dutyCycle, period As Single
		frequency = Convert.ToSingle(frequencyMultipliedBy10) / 10
		dutyCycle = Convert.ToSingle(dutyCycleMultipliedBy10) / 10
		' Adding 0.01 keeps the division finite when the frequency reads 0. At 10 Hz the label
		' shows 1000 / 10.01 = 99.900 ms.
		period = 1000 / (frequency + 0.01F)

		lbPeriod.Text = period.ToString("F3") + " ms (freq= " + frequency.ToString() + " Hz)"
		lbDutyCycle.Text = "duty cycle = " + dutyCycle.ToString() + " %"

		Dim myPen As New Pen(Color.Black)
		e.Graphics.DrawLine(myPen, LEFT_SIDE_X, HIGH_LEVEL_Y, LEFT_SIDE_X, LOW_LEVEL_Y)
		e.Graphics.DrawLine(myPen, LEFT_SIDE_X, HIGH_LEVEL_Y, fallingEdgeX, HIGH_LEVEL_Y)
		e.Graphics.DrawLine(myPen, fallingEdgeX, HIGH_LEVEL_Y, fallingEdgeX, LOW_LEVEL_Y)
		e.Graphics.DrawLine(myPen, fallingEdgeX, LOW_LEVEL_Y, RIGHT_SIDE_X, LOW_LEVEL_Y)
		myPen.Dispose()
	End Sub

	Private Sub button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button4.Click
		If initialized(slot - 1) Then
			Try
				' Single.Parse throws on empty or non-numeric text; the Catch then shows the
				' message and nothing is sent to the module.
				Dim PWM_frequency As Single = Single.Parse(tbFrequency.Text)
				Dim PWM_duty As Single = Single.Parse(tbDutyCycle.Text)

				i8088W.SetPWMDutyInFloat(slot, channel, PWM_frequency, PWM_duty)

				' Refresh repaints immediately, so printOnePeriod shows what the module reports
				' after the change rather than the typed values.
				panel1.Refresh()

			Catch ex As Exception
				MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation, System.Windows.Forms.MessageBoxDefaultButton.Button1)
			End Try
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
		End If
	End Sub

	Private Sub button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button6.Click
		If initialized(slot - 1) Then
			Try
                ' UInteger.Parse rejects negatives and values above 4294967295, so such input
                ' reaches the Catch before SetPWMDutyCount runs.
                Dim PWM_HighCount As UInteger = UInteger.Parse(tbHighCount.Text)
                Dim PWM_LowCount As UInteger = UInteger.Parse(tbLowCount.Text)

				i8088W.SetPWMDutyCount(slot, channel, PWM_HighCount, PWM_LowCount)

				panel1.Refresh()
			Catch ex As Exception
				MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation, System.Windows.Forms.MessageBoxDefaultButton.Button1)
			End Try
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button13.Click
		If initialized(slot - 1) Then
			Try
				' Count mode is sent before the burst count is parsed, so bad burst text still
				' leaves the new mode applied.
				i8088W.SetPWMCountMode(slot, channel, countMode)

                Dim burstcount As UInteger = UInteger.Parse(tbBurstCount.Text)
				i8088W.SetBurstCount(slot, channel, burstcount)
			Catch ex As Exception
				MessageBox.Show(ex.Message, "Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation, System.Windows.Forms.MessageBoxDefaultButton.Button1)
			End Try
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub cbbChannel_Normal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbChannel_Normal.SelectedIndexChanged
		channel = cbbChannel_Normal.SelectedIndex
		cbbChannel.SelectedIndex = channel
		cbbChannel_HardwareTrigger.SelectedIndex = channel
	End Sub

	Private Sub button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button8.Click
		If initialized(slot - 1) Then
			i8088W.PWMStart(slot, channel)
        Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button7.Click
		If initialized(slot - 1) Then
			i8088W.PWMStop(slot, channel)
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button5.Click
		If initialized(slot - 1) Then
			Dim i As Integer
			' Writes all eight channels, so unchecked channels are explicitly cleared rather than
			' left as they were.
			For i = 0 To CHANNEL_COUNT - 1
				If cb(i).Checked Then
					i8088W.SetSynchronizedChannel(slot, i, True)
				Else
                    i8088W.SetSynchronizedChannel(slot, i, False)
				End If
			Next
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
		If initialized(slot - 1) Then
			' Sized to the channel count; after GetSynchronizedChannel fills it, entry i sets
			' checkbox i.
			Dim sync(CHANNEL_COUNT - 1) As Boolean
			i8088W.GetSynchronizedChannel(slot, sync)
			Dim i As Integer
			For i = 0 To CHANNEL_COUNT - 1
				If sync(i) Then
					cb(i).Checked = True
				Else
					cb(i).Checked = False
				End If
			Next
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button15.Click
		If initialized(slot - 1) Then
			' Only the slot is passed, so the start applies to the slot as a whole rather than to
			' the selected channel.
			i8088W.SyncStart(slot)
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button14.Click
		If initialized(slot - 1) Then
			i8088W.SyncStop(slot)
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub cbbChannel_HardwareTrigger_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbChannel_HardwareTrigger.SelectedIndexChanged
		channel = cbbChannel_HardwareTrigger.SelectedIndex
		cbbChannel.SelectedIndex = channel
		cbbChannel_Normal.SelectedIndex = channel
	End Sub

	Private Sub cbbTriggerState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbbTriggerState.SelectedIndexChanged
        ' Uses the same index-order rule as the count mode combo.
        trigStat = CType(cbbTriggerState.SelectedIndex, _i8088W.triggerState)
	End Sub

	Private Sub button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button9.Click
		If initialized(slot - 1) Then
            ' Applies the trigger state chosen in cbbTriggerState to the selected channel only.
            i8088W.SetHardwareTriggerChannel(slot, channel, trigStat)
        Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button3.Click
		If initialized(slot - 1) Then
            ' Loops over every channel regardless of the selected one. The same variable receives
            ' each channel's state and is written to row j as the enum name.
            Dim trigStatus As _i8088W.triggerState = _i8088W.triggerState.Disabled
			Dim j As Integer
			For j = 0 To CHANNEL_COUNT - 1
				i8088W.GetHardwareTriggerChannel(slot, j, trigStatus)
				lvHardwareTrigger.Items(j).SubItems(1).Text = trigStatus.ToString()
			Next
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button11.Click
		If initialized(slot - 1) Then
			Dim di As UInteger = 0
			Dim ch(CHANNEL_COUNT - 1) As Boolean
			' di is shown as two hex digits, so 5 appears as "05". The ch array gives one ON/OFF
			' entry per channel row.
			i8088W.GetDI(slot, di, ch)

            tbDI.Text = di.ToString("X2")

			Dim i As Integer
			For i = 0 To CHANNEL_COUNT - 1
				If ch(i) Then
					lvInfo.Items(i).SubItems(1).Text = "ON"
				Else
					lvInfo.Items(i).SubItems(1).Text = "OFF"
				End If
			Next
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button10.Click
		If initialized(slot - 1) Then
			Dim activeCh As UInteger = 0
            Dim activeStates(CHANNEL_COUNT - 1) As Boolean
			' Same pattern as the DI read: the packed value goes to the text box, and each
			' channel's flag goes to column 2 of its row.
			i8088W.GetPWMActiveState(slot, activeCh, activeStates)

			tbActiveState.Text = activeCh.ToString("X2")


			Dim i As Integer
			For i = 0 To CHANNEL_COUNT - 1
				If activeStates(i) Then
					lvInfo.Items(i).SubItems(2).Text = "Yes"
				Else
					lvInfo.Items(i).SubItems(2).Text = "No"
				End If
			Next
		Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

	Private Sub button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button12.Click
		If initialized(slot - 1) Then
            Dim frequencyMultipliedBy10 As UInteger = 0
            Dim dutyCycleMultipliedBy10 As UInteger = 0
			Dim freq, duty As Single

			Dim i As Integer
			For i = 0 To CHANNEL_COUNT - 1
				' Reads every channel, not just the selected one. Both values come back times ten,
				' so 12345 is shown as 1234.5.
				i8088W.GetRealPWMDutyMultipliedBy10(slot, i, frequencyMultipliedBy10, dutyCycleMultipliedBy10)
				freq = Convert.ToSingle(frequencyMultipliedBy10) / 10
				lvInfo.Items(i).SubItems(3).Text = freq.ToString()

				duty = Convert.ToSingle(dutyCycleMultipliedBy10) / 10
				lvInfo.Items(i).SubItems(4).Text = duty.ToString()
			Next
        Else
            MessageBoxShowModuleNotInitialized("I-8088W", slot)
        End If
	End Sub

End Class
