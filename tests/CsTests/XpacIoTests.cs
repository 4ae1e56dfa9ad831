/*
 * xUnit tests that drive the XPAC_IO.i8088W wrapper against the module in slot 3. They check the
 * PWM, count-mode, start/stop, synchronisation, hardware-trigger, digital-input and version calls
 * by what they read back. xUnit builds a new instance for each test, so the constructor's Initial
 * runs, and must return 0, before every test. Two helpers turn read-backs into values that compare
 * directly.
 */
using System;
using System.Threading;
using Xunit;
using XPAC_IO;
using XPAC_IO._i8088W;

// The stand-in keeps one module state for the whole process, so the tests run one at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// One test per purpose of the C# wrapper XPAC_IO.i8088W; the enum and Boolean overloads are
/// checked against the int ones.
/// </summary>
public class XpacIoTests
{
    private const int Slot = 3;

    public XpacIoTests()
    {
        Assert.Equal(0, i8088W.Initial(Slot));
    }

    /// <summary>
    /// Joins frequency and duty, both in tenths, as "frequency/duty", so 40 Hz at 12.5 % gives
    /// "400/125".
    /// </summary>
    private static string RealPwm(int channel)
    {
        uint frequency = 0, duty = 0;
        i8088W.GetRealPWMDutyMultipliedBy10(Slot, channel, ref frequency, ref duty);
        return frequency + "/" + duty;
    }

    /// <summary>
    /// Returns only the mask, where bit n stands for channel n; the per-channel array is discarded.
    /// </summary>
    private static uint ActiveState()
    {
        uint state = 0;
        i8088W.GetPWMActiveState(Slot, ref state, new int[8]);
        return state;
    }

    [Fact]
    public void PwmSetFourWaysReadsBack()
    {
        i8088W.SetPWMDuty(Slot, 0, 250, 20);
        i8088W.SetPWMDutyMultipliedBy10(Slot, 1, 125, 333);
        i8088W.SetPWMDutyInFloat(Slot, 2, 40f, 12.5f);
        // With counts 300 and 700, the expected duty is 300, which is 30.0 % of 1000 counts, and
        // the expected frequency is 10000, which is 1000.0 Hz.
        i8088W.SetPWMDutyCount(Slot, 3, 300, 700);
        Assert.Equal("2500/200", RealPwm(0));
        Assert.Equal("125/333", RealPwm(1));
        Assert.Equal("400/125", RealPwm(2));
        Assert.Equal("10000/300", RealPwm(3));
    }

    [Fact]
    public void CountModeAndBurstEndTheRunAfterThePulses()
    {
        i8088W.SetPWMCountMode(Slot, 0, CountMode.BurstCount);
        i8088W.SetPWMCountMode(Slot, 1, 0);
        i8088W.SetBurstCount(Slot, 0, 1000);
        i8088W.SetBurstCount(Slot, 1, 5);
        i8088W.PWMStart(Slot, 0);
        i8088W.PWMStart(Slot, 1);
        i8088W.PWMStart(Slot, 2);
        // The expected mask 0x5 is channels 0 and 2, so after 100 ms channel 1's five-pulse run
        // has ended while channel 0's 1000 pulses have not.
        Thread.Sleep(100);
        Assert.Equal(0x5u, ActiveState());

        // Switching channel 1 to Continuous and restarting it adds bit 1, which gives 0x7.
        Assert.Equal(0, i8088W.SetPWMCountMode(Slot, 1, CountMode.Continuous));
        i8088W.PWMStart(Slot, 1);
        Assert.Equal(0x7u, ActiveState());
    }

    [Fact]
    public void StartStopShowInTheActiveStateBothWays()
    {
        i8088W.PWMStart(Slot, 2);
        i8088W.PWMStart(Slot, 5);
        i8088W.PWMStop(Slot, 2);
        uint state = 0;
        var flags = new bool[8];
        i8088W.GetPWMActiveState(Slot, ref state, flags);
        // 0x20 is bit 5 alone, because channel 2 was stopped after its start.
        Assert.Equal(0x20u, state);
        Assert.Equal(new[] { false, false, false, false, false, true, false, false }, flags);
        var values = new int[8];
        i8088W.GetPWMActiveState(Slot, ref state, values);
        Assert.Equal(new[] { 0, 0, 0, 0, 0, 1, 0, 0 }, values);
    }

    [Fact]
    public void SynchronizedChannelsStartAndStopTogether()
    {
        // The bool and int overloads each mark one channel, 1 and 6, and both reads must agree.
        i8088W.SetSynchronizedChannel(Slot, 1, true);
        i8088W.SetSynchronizedChannel(Slot, 6, 1);
        var flags = new bool[8];
        var values = new int[8];
        i8088W.GetSynchronizedChannel(Slot, flags);
        i8088W.GetSynchronizedChannel(Slot, values);
        Assert.Equal(new[] { false, true, false, false, false, false, true, false }, flags);
        Assert.Equal(new[] { 0, 1, 0, 0, 0, 0, 1, 0 }, values);

        i8088W.SyncStart(Slot);
        // 0x42 is bits 1 and 6, so SyncStart starts just the marked channels and SyncStop stops
        // them both.
        Assert.Equal(0x42u, ActiveState());
        i8088W.SyncStop(Slot);
        Assert.Equal(0u, ActiveState());
    }

    [Fact]
    public void HardwareTriggerEnumAndIntAgree()
    {
        // The enum and int overloads share values: Stop reads back as 2, and 1 reads back as
        // Start.
        i8088W.SetHardwareTriggerChannel(Slot, 4, triggerState.Stop);
        int raw = 0;
        i8088W.GetHardwareTriggerChannel(Slot, 4, ref raw);
        Assert.Equal(2, raw);
        i8088W.SetHardwareTriggerChannel(Slot, 4, 1);
        var state = triggerState.Disabled;
        i8088W.GetHardwareTriggerChannel(Slot, 4, ref state);
        Assert.Equal(triggerState.Start, state);
    }

    [Fact]
    public void DIComesBackAsMaskAndPerChannel()
    {
        // The variable is set to "81" and the mask 0x81, bits 0 and 7, is expected. The finally
        // block clears it so no later test sees it.
        Environment.SetEnvironmentVariable("PAC_I8088W_DI", "81");
        try
        {
            uint mask = 0;
            var flags = new bool[8];
            var values = new int[8];
            i8088W.GetDI(Slot, ref mask, flags);
            Assert.Equal(0x81u, mask);
            Assert.Equal(new[] { true, false, false, false, false, false, false, true }, flags);
            i8088W.GetDI(Slot, ref mask, values);
            Assert.Equal(new[] { 1, 0, 0, 0, 0, 0, 0, 1 }, values);
        }
        finally
        {
            Environment.SetEnvironmentVariable("PAC_I8088W_DI", null);
        }
    }

    [Fact]
    public void VersionsAndDateAreShownInHex()
    {
        Assert.Equal("1005", i8088W.GetLibraryVersion());
        Assert.Equal("103", i8088W.GetFirmwareVersion(Slot));
        // The date is trimmed of trailing NUL characters before it is compared.
        Assert.Equal("2026/12/16", i8088W.GetLibraryDate().TrimEnd('\0'));
    }
}
