/*
 * Command-line example that parses a slot, channel, frequency and duty cycle, then initialises the
 * module and sets that channel's PWM. It then starts the channel, prints the library version and
 * date, the frequency and duty the module reports, the active-state mask and the digital inputs,
 * and stops the channel. Initialise and set must both succeed before the start, but results of the
 * later calls are not checked.
 */
using System;
using System.Globalization;

namespace XPAC_IO.Example
{
    /// <summary>
    /// Example of the XPAC_IO wrapper: sets the PWM of one channel, starts it, reads back what the
    /// module applies, and stops it again.
    /// </summary>
    internal static class Program
    {
        /// <summary>
        /// Size of the per-channel arrays that the read calls fill, one entry per channel.
        /// </summary>
        private const int CHANNEL_COUNT = 8;

        private static int Main(string[] args)
        {
            int slot, channel;
            float frequency, dutyCycle;
            // Floats parse with the invariant culture, so "12.5" reads the same under any locale.
            // Any missing, extra or unparsable argument exits with code 2.
            if (args.Length != 4
                || !int.TryParse(args[0], out slot)
                || !int.TryParse(args[1], out channel)
                || !float.TryParse(args[2], NumberStyles.Float, CultureInfo.InvariantCulture, out frequency)
                || !float.TryParse(args[3], NumberStyles.Float, CultureInfo.InvariantCulture, out dutyCycle))
            {
                Console.Error.WriteLine("usage: XPAC_IO.Example <slot> <channel> <frequency in Hz> <duty cycle in %>");
                return 2;
            }

            int status = i8088W.Initial(slot);
            // Status keeps the first non-zero result, so a failed Initial skips the set and is
            // reported as is, with exit code 1.
            if (status == 0)
                status = i8088W.SetPWMDutyInFloat(slot, channel, frequency, dutyCycle);
            if (status != 0)
            {
                Console.Error.WriteLine("the module refused slot " + slot + ", channel " + channel + ": status " + status);
                return 1;
            }
            i8088W.PWMStart(slot, channel);

            Console.WriteLine("library version " + i8088W.GetLibraryVersion() + ", date " + i8088W.GetLibraryDate().TrimEnd('\0'));

            uint realFrequency = 0, realDutyCycle = 0;
            i8088W.GetRealPWMDutyMultipliedBy10(slot, channel, ref realFrequency, ref realDutyCycle);
            // Both values come back in tenths, so 400 and 125 print as 40 Hz and 12.5 %.
            Console.WriteLine("frequency = " + (realFrequency / 10.0) + " Hz, duty cycle = " + (realDutyCycle / 10.0) + " %");

            uint activeState = 0;
            bool[] active = new bool[CHANNEL_COUNT];
            i8088W.GetPWMActiveState(slot, ref activeState, active);
            Console.WriteLine("active state = 0x" + activeState.ToString("X2") + ", channel " + channel + (active[channel] ? " active" : " not active"));

            uint di = 0;
            i8088W.GetDI(slot, ref di, new bool[CHANNEL_COUNT]);
            Console.WriteLine("DI = 0x" + di.ToString("X2"));

            i8088W.PWMStop(slot, channel);
            return 0;
        }
    }
}
