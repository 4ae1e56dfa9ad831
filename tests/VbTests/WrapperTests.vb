''' <summary>
''' The VB wrapper's calls that Form1 doesn't make: whole-unit and ×10 PWM settings, and the
''' Integer overloads kept for older programs, checked against their Boolean and enum twins.
''' </summary>
Public Class WrapperTests
    ''' <summary>
    ''' These tests use slot 2, not the slot 1 that FormTests drives.
    ''' </summary>
    Const SLOT As Integer = 2

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts right after Initial on slot
    ''' 2.
    ''' </summary>
    Public Sub New()
        i8088W.Initial(SLOT)
    End Sub

    <Fact>
    Public Sub SetPwmDutyInWholeUnitsAndMultipliedBy10ReadBack()
        ' SetPWMDuty takes whole units, so 250 Hz and 20 % read back as 2500/200. The
        ' MultipliedBy10 call takes values already ×10, so 125 and 333 mean 12.5 Hz and 33.3 %.
        Assert.Equal(0, i8088W.SetPWMDuty(SLOT, 0, 250, 20))
        Assert.Equal("2500/200", FormTests.RealPwm(SLOT, 0))
        Assert.Equal(0, i8088W.SetPWMDutyMultipliedBy10(SLOT, 1, 125, 333))
        Assert.Equal("125/333", FormTests.RealPwm(SLOT, 1))
    End Sub

    <Fact>
    Public Sub IntegerCountModeActsAsTheEnum()
        i8088W.SetBurstCount(SLOT, 0, 1)
        ' Integer 0 on channel 0 and the enum BurstCount on channel 1 must both stop their channel
        ' within 50 ms. Masking with 3UI keeps only bits 0 and 1, which must be clear.
        Assert.Equal(0, i8088W.SetPWMCountMode(SLOT, 0, 0))
        i8088W.PWMStart(SLOT, 0)
        i8088W.SetPWMCountMode(SLOT, 1, _i8088W.CountMode.BurstCount)
        i8088W.PWMStart(SLOT, 1)
        Threading.Thread.Sleep(50)
        Dim state As UInteger = 0
        i8088W.GetPWMActiveState(SLOT, state, New Integer(7) {})
        Assert.Equal(CUInt(0), state And 3UI)
        ' An integer mode of 2 makes the call return a nonzero code.
        Assert.NotEqual(0, i8088W.SetPWMCountMode(SLOT, 0, 2))
    End Sub

    <Fact>
    Public Sub IntegerSynchronizationAndTriggerMatchTheirTwins()
        ' Integer 1 and Boolean True must mark channels 3 and 6 alike. Both Get overloads then
        ' read the same two channels.
        i8088W.SetSynchronizedChannel(SLOT, 3, 1)
        i8088W.SetSynchronizedChannel(SLOT, 6, True)
        Dim flags(7) As Boolean
        Dim values(7) As Integer
        i8088W.GetSynchronizedChannel(SLOT, flags)
        i8088W.GetSynchronizedChannel(SLOT, values)
        Assert.Equal({False, False, False, True, False, False, True, False}, flags)
        Assert.Equal({0, 0, 0, 1, 0, 0, 1, 0}, values)

        ' Integer 2 must read back as triggerState.Stop, and the enum Start must read back as
        ' integer 1.
        i8088W.SetHardwareTriggerChannel(SLOT, 4, 2)
        Dim trigger As _i8088W.triggerState = _i8088W.triggerState.Disabled
        i8088W.GetHardwareTriggerChannel(SLOT, 4, trigger)
        Assert.Equal(_i8088W.triggerState.Stop, trigger)
        i8088W.SetHardwareTriggerChannel(SLOT, 4, _i8088W.triggerState.Start)
        Dim raw As Integer = 0
        i8088W.GetHardwareTriggerChannel(SLOT, 4, raw)
        Assert.Equal(1, raw)
    End Sub

    <Fact>
    Public Sub IntegerDIAndActiveStateMatchTheirTwins()
        ' Hex 3C is binary 0011 1100, so inputs 2 to 5 read set. Starting channel 7 alone makes
        ' the active mask &H80.
        Environment.SetEnvironmentVariable("PAC_I8088W_DI", "3C")
        Try
            i8088W.PWMStart(SLOT, 7)
            Dim mask As UInteger = 0
            Dim flags(7) As Boolean
            Dim values(7) As Integer
            i8088W.GetDI(SLOT, mask, flags)
            Assert.Equal(&H3CUI, mask)
            Assert.Equal({False, False, True, True, True, True, False, False}, flags)
            i8088W.GetDI(SLOT, mask, values)
            Assert.Equal({0, 0, 1, 1, 1, 1, 0, 0}, values)

            i8088W.GetPWMActiveState(SLOT, mask, flags)
            Assert.Equal(&H80UI, mask)
            Assert.Equal({False, False, False, False, False, False, False, True}, flags)
            i8088W.GetPWMActiveState(SLOT, mask, values)
            Assert.Equal({0, 0, 0, 0, 0, 0, 0, 1}, values)
        Finally
            Environment.SetEnvironmentVariable("PAC_I8088W_DI", Nothing)
        End Try
    End Sub
End Class
