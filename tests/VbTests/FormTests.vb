' The stand-in keeps one module state for the whole process, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One test per job of Form1, driven through its controls, plus the error paths it checks.
''' </summary>
Public Class FormTests
    ''' <summary>
    ''' Slot the tests drive through the form. FormDriver.Initialize subtracts one to get the
    ''' cbbSlot index, so slot 1 is list index 0.
    ''' </summary>
    Const SLOT As Integer = 1

    ''' <summary>The module's real frequency and duty cycle, both × 10, as "frequency/duty".</summary>
    Friend Shared Function RealPwm(ByVal slot As Integer, ByVal channel As Integer) As String
        ' Both start at zero and are filled through the ByRef arguments of the call below. Joining
        ' them lets one Assert.Equal check both: 250 Hz at 20 % reads "2500/200".
        Dim frequency As UInteger = 0
        Dim duty As UInteger = 0
        i8088W.GetRealPWMDutyMultipliedBy10(slot, channel, frequency, duty)
        Return frequency & "/" & duty
    End Function

    ''' <summary>
    ''' Checks the three lvBasics rows Form1 fills as soon as it is shown, before any slot is
    ''' initialized. The second row is matched by prefix only, so any text after the expected start
    ''' still passes.
    ''' </summary>
    <Fact>
    Public Sub StartShowsVersionsAndDateOnTheBasicsTab()
        Using ui As New FormDriver()
            Assert.Equal("1005", ui.Cell("lvBasics", 0, 1))
            Assert.StartsWith("2026/12/16", ui.Cell("lvBasics", 1, 1))
            Assert.Equal("103", ui.Cell("lvBasics", 2, 1))
        End Using
    End Sub

    ''' <summary>
    ''' cbbSlot is zero-based, so index 2 is slot 3. Every tab's slot label must follow that choice,
    ''' while the third lvBasics row keeps the value it had at start.
    ''' </summary>
    <Fact>
    Public Sub ChosenSlotShowsOnEveryTab()
        Using ui As New FormDriver()
            ui.Choose("cbbSlot", 2)
            For Each label As String In {"lbMode", "lbLPF", "lbFreq", "lbReadings", "lbDI"}
                Assert.Equal("3", ui.Find(Of Label)(label).Text)
            Next
            Assert.Equal("103", ui.Cell("lvBasics", 2, 1))
        End Using
    End Sub

    <Fact>
    Public Sub InitializeAllowsActionsOnlyOnItsOwnSlot()
        ' The module is initialized here, outside the form. The refusal below can therefore come
        ' only from the form's own record of which slot it initialized.
        i8088W.Initial(SLOT)
        Using ui As New FormDriver()
            ui.Type("tbFrequency", "250")
            ui.Type("tbDutyCycle", "20")
            ' The form initializes slot 2, then the chooser is moved back to slot 1 without
            ' initializing it through the form.
            ui.Initialize(2)
            ui.Choose("cbbSlot", SLOT - 1)
            Assert.Equal("Error! I-8088W on slot 1 is not initialized!", ui.ClickForBox("tabPage2", "button4"))
            ' The refused click leaves the module at 1000 Hz and 50 %, which ×10 reads
            ' "10000/500", the values it has after Initial.
            Assert.Equal("10000/500", RealPwm(SLOT, 0))

            ' Once slot 1 is initialized through the form, the same click shows no message box.
            ' ClickForBox returns Nothing, and the 250 Hz and 20 % typed earlier reach the module.
            ui.Initialize(SLOT)
            Assert.Null(ui.ClickForBox("tabPage2", "button4"))
            Assert.Equal("2500/200", RealPwm(SLOT, 0))
        End Using
    End Sub

    ''' <summary>
    ''' A fresh FormDriver has never run Initialize. Each listed tab and button must therefore show
    ''' the not-initialized box for slot 1, the slot the form starts on.
    ''' </summary>
    <Theory>
    <InlineData("tabPage2", "button6")>
    <InlineData("tabPage2", "button13")>
    <InlineData("tabPage3", "button8")>
    <InlineData("tabPage3", "button7")>
    <InlineData("tabPage4", "button5")>
    <InlineData("tabPage4", "button2")>
    <InlineData("tabPage4", "button15")>
    <InlineData("tabPage4", "button14")>
    <InlineData("tabPage5", "button9")>
    <InlineData("tabPage5", "button3")>
    <InlineData("tabPage6", "button11")>
    <InlineData("tabPage6", "button10")>
    <InlineData("tabPage6", "button12")>
    Public Sub EveryActionIsRefusedBeforeInitialize(ByVal tabPage As String, ByVal button As String)
        Using ui As New FormDriver()
            Assert.Equal("Error! I-8088W on slot 1 is not initialized!", ui.ClickForBox(tabPage, button))
        End Using
    End Sub

    <Fact>
    Public Sub SetPwmDutyRedrawsWhatTheModuleApplies()
        Using ui As New FormDriver()
            ui.Initialize(SLOT)
            ui.Type("tbFrequency", "250")
            ui.Type("tbDutyCycle", "20")
            ui.Click("tabPage2", "button4")
            ' The period comes from the typed frequency: 1 / 250 Hz = 4.000 ms.
            Assert.Equal("4.000 ms (freq= 250 Hz)", ui.Find(Of Label)("lbPeriod").Text)
            Assert.Equal("duty cycle = 20 %", ui.Find(Of Label)("lbDutyCycle").Text)

            ' A frequency that is not a number shows a box titled "Error". The module keeps the
            ' 2500/200 set by the first click.
            ui.Type("tbFrequency", "fast")
            Assert.Equal("Error", ui.ClickForBox("tabPage2", "button4"))
            Assert.Equal("2500/200", RealPwm(SLOT, 0))
        End Using
    End Sub

    <Fact>
    Public Sub SetDutyCountRedrawsAndRefusesANegativeCount()
        Using ui As New FormDriver()
            ui.Initialize(SLOT)
            ui.Type("tbHighCount", "300")
            ui.Type("tbLowCount", "700")
            ui.Click("tabPage2", "button6")
            ' 300 high plus 700 low counts make 1000 counts per period, shown as 1.000 ms and 1000
            ' Hz. The duty is 300 / 1000 = 30 %.
            Assert.Equal("1.000 ms (freq= 1000 Hz)", ui.Find(Of Label)("lbPeriod").Text)
            Assert.Equal("duty cycle = 30 %", ui.Find(Of Label)("lbDutyCycle").Text)

            ' A negative low count is refused. The module keeps 1000 Hz and 30 %, which reads
            ' "10000/300".
            ui.Type("tbLowCount", "-5")
            Assert.Equal("Error", ui.ClickForBox("tabPage2", "button6"))
            Assert.Equal("10000/300", RealPwm(SLOT, 0))
        End Using
    End Sub

    <Fact>
    Public Sub SetModeCountEndsABurstAfterItsPulses()
        Using ui As New FormDriver()
            ui.Initialize(SLOT)
            ' Index 0 of cbbCountMode with a burst count of 5 lets the channel stop by itself, so
            ' lvInfo row 0 column 2 reads "No". Index 1 leaves it running, so the same cell reads
            ' "Yes".
            ui.Choose("cbbCountMode", 0)
            ui.Type("tbBurstCount", "5")
            ui.Click("tabPage2", "button13")
            ui.Click("tabPage3", "button8")
            ' At the 1000 Hz the channel has after initialize, 5 pulses take 5 ms. The 100 ms
            ' pause leaves time for the burst to end before button10 reads the active state.
            Threading.Thread.Sleep(100)
            ui.Click("tabPage6", "button10")
            Assert.Equal("No", ui.Cell("lvInfo", 0, 2))

            ui.Choose("cbbCountMode", 1)
            ui.Click("tabPage2", "button13")
            ui.Click("tabPage3", "button8")
            Threading.Thread.Sleep(100)
            ui.Click("tabPage6", "button10")
            Assert.Equal("Yes", ui.Cell("lvInfo", 0, 2))
        End Using
    End Sub

    <Fact>
    Public Sub ChannelListsMirrorEachOther()
        Using ui As New FormDriver()
            ' Choosing an index in any one of the three channel lists must move the other two to
            ' it. The index steps 3, 5, 7, so each pass differs from the one before.
            Dim lists As String() = {"cbbChannel", "cbbChannel_Normal", "cbbChannel_HardwareTrigger"}
            Dim index As Integer = 3
            For Each chosen As String In lists
                ui.Choose(chosen, index)
                For Each list As String In lists
                    Assert.Equal(index, ui.Find(Of ComboBox)(list).SelectedIndex)
                Next
                index += 2
            Next
        End Using
    End Sub

    <Fact>
    Public Sub PwmStartAndStopTheChosenChannel()
        Using ui As New FormDriver()
            ui.Initialize(SLOT)
            ui.Choose("cbbChannel_Normal", 3)
            ui.Click("tabPage3", "button8")
            Dim state As UInteger = 0
            ' Channel index 3 is bit 3 of the active mask, &H8. Stopping it with button7 clears
            ' the mask to 0. The Boolean array only receives per-channel flags and is not checked.
            i8088W.GetPWMActiveState(SLOT, state, New Boolean(7) {})
            Assert.Equal(CUInt(&H8), state)

            ui.Click("tabPage3", "button7")
            i8088W.GetPWMActiveState(SLOT, state, New Boolean(7) {})
            Assert.Equal(CUInt(0), state)
        End Using
    End Sub

    <Fact>
    Public Sub SynchronizationSetGetStartAndStop()
        Using ui As New FormDriver()
            ui.Initialize(SLOT)
            ' Checkbox i stands for channel i - 1. Boxes 2 and 5 are set and saved with button5,
            ' then inverted, so button2 must restore them from the module.
            For i As Integer = 1 To 8
                ui.Find(Of CheckBox)("checkBox" & i).Checked = (i = 2 OrElse i = 5)
            Next
            ui.Click("tabPage4", "button5")
            For i As Integer = 1 To 8
                ui.Find(Of CheckBox)("checkBox" & i).Checked = Not (i = 2 OrElse i = 5)
            Next
            ui.Click("tabPage4", "button2")
            For i As Integer = 1 To 8
                Assert.Equal(i = 2 OrElse i = 5, ui.Find(Of CheckBox)("checkBox" & i).Checked)
            Next

            ui.Click("tabPage4", "button15")
            Dim state As UInteger = 0
            i8088W.GetPWMActiveState(SLOT, state, New Boolean(7) {})
            ' Channels 1 and 4 are bits &H2 and &H10, so after the synchronized start the mask is
            ' &H12.
            Assert.Equal(CUInt(&H12), state)
            ui.Click("tabPage4", "button14")
            i8088W.GetPWMActiveState(SLOT, state, New Boolean(7) {})
            Assert.Equal(CUInt(0), state)
        End Using
    End Sub

    <Fact>
    Public Sub HardwareTriggerSetAndGetForAllChannels()
        Using ui As New FormDriver()
            ui.Initialize(SLOT)
            ' Channel 2 gets trigger-state index 1 and channel 5 gets index 2. Button3 then reads
            ' every channel, and channel 0, which was never set, shows "Disabled".
            ui.Choose("cbbChannel_HardwareTrigger", 2)
            ui.Choose("cbbTriggerState", 1)
            ui.Click("tabPage5", "button9")
            ui.Choose("cbbChannel_HardwareTrigger", 5)
            ui.Choose("cbbTriggerState", 2)
            ui.Click("tabPage5", "button9")
            ui.Click("tabPage5", "button3")
            Assert.Equal("Disabled", ui.Cell("lvHardwareTrigger", 0, 1))
            Assert.Equal("Start", ui.Cell("lvHardwareTrigger", 2, 1))
            Assert.Equal("Stop", ui.Cell("lvHardwareTrigger", 5, 1))
        End Using
    End Sub

    <Fact>
    Public Sub GetDIShowsTheMaskAndEachInput()
        ' The variable sets, in hex, the input mask the module reports. &HA5 is binary 1010 0101,
        ' so inputs 0, 2, 5 and 7 read ON. It is cleared in Finally so later tests see no mask.
        Environment.SetEnvironmentVariable("PAC_I8088W_DI", "A5")
        Try
            Using ui As New FormDriver()
                ui.Initialize(SLOT)
                ui.Click("tabPage6", "button11")
                Assert.Equal("A5", ui.Find(Of TextBox)("tbDI").Text)
                For i As Integer = 0 To 7
                    ' This takes bit i of &HA5. For i = 1, &HA5 >> 1 is &H52, and &H52 And 1 is 0,
                    ' so the cell must read OFF.
                    Assert.Equal(If((&HA5 >> i And 1) = 1, "ON", "OFF"), ui.Cell("lvInfo", i, 1))
                Next
            End Using
        Finally
            Environment.SetEnvironmentVariable("PAC_I8088W_DI", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub GetActiveStateShowsTheRunningChannels()
        Using ui As New FormDriver()
            ui.Initialize(SLOT)
            ui.Choose("cbbChannel", 6)
            ui.Click("tabPage3", "button8")
            ui.Click("tabPage6", "button10")
            ' Channel index 6 is bit 6, &H40, which tbActiveState shows in hex as "40".
            Assert.Equal("40", ui.Find(Of TextBox)("tbActiveState").Text)
            Assert.Equal("Yes", ui.Cell("lvInfo", 6, 2))
            Assert.Equal("No", ui.Cell("lvInfo", 0, 2))
        End Using
    End Sub

    <Fact>
    Public Sub GetFrequencyAndDutyCycleOfAllChannels()
        Using ui As New FormDriver()
            ui.Initialize(SLOT)
            ' Channel 7 is set directly through the module, not the form. Button12 must read 12.5
            ' Hz and 33.3 % back, while channel 0 shows the 1000 Hz and 50 % it has after
            ' initialize.
            i8088W.SetPWMDutyInFloat(SLOT, 7, 12.5F, 33.3F)
            ui.Click("tabPage6", "button12")
            Assert.Equal("12.5", ui.Cell("lvInfo", 7, 3))
            Assert.Equal("33.3", ui.Cell("lvInfo", 7, 4))
            Assert.Equal("1000", ui.Cell("lvInfo", 0, 3))
            Assert.Equal("50", ui.Cell("lvInfo", 0, 4))
        End Using
    End Sub
End Class
