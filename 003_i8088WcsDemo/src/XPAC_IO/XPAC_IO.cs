/*
 * Wraps functions exported by pac_i8088W.dll for .NET callers through P/Invoke, as static members
 * of i8088W. The PWM setters, start/stop and sync calls are direct public imports under clearer
 * names. The version, count-mode, sync-channel, trigger, DI and active-state calls go through the
 * private nested LANNOTRA_i8088W class. Those calls come in two overload sets: one converts
 * between enums or Boolean arrays and the int values the library takes, the other passes ints and
 * int arrays through unchanged. The int-returning wrappers hand back the library's result as is.
 */
using System;
using System.Runtime.InteropServices;
using System.Text;

namespace XPAC_IO
{
    public class i8088W
    {
        #region enum, array
        /// <summary>
        /// Sets the size of the temporary int buffers used by the Boolean-array wrappers. A
        /// caller's Boolean array must hold at least this many elements, or the copy loops throw
        /// IndexOutOfRangeException.
        /// </summary>
        private const int CHANNEL_COUNT = 8;
        #endregion

        #region function declaration
        /// <summary>
        /// Public method names differ from the exported names, so each EntryPoint must match the
        /// DLL export exactly. A mismatch only surfaces at first call, as
        /// EntryPointNotFoundException.
        /// </summary>
        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_Init")]
        public static extern int Initial(int slot);

        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SetPWMDuty")]
        public static extern int SetPWMDuty(int slot, int channel, uint frequency, uint dutyCycle);

        /// <summary>
        /// Going by the parameter names, frequency and duty arrive as whole numbers scaled by ten,
        /// e.g. 12.5 passed as 125.
        /// </summary>
        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SetPWMDutyDeci")]
        public static extern int SetPWMDutyMultipliedBy10(int slot, int channel, uint frequencyMultipliedBy10, uint dutyCycleMultipliedBy10);

        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SetPWMDutyFloat")]
        public static extern int SetPWMDutyInFloat(int slot, int channel, Single frequency, Single dutyCycle);

        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SetPWMDutyCount")]
        public static extern int SetPWMDutyCount(int slot, int channel, uint highDutyCount, uint lowDutyCount);

        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SetBurstCount")]
        public static extern int SetBurstCount(int slot, int channel, uint burstCount);

        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_PWMStart")]
        public static extern int PWMStart(int slot, int channel);

        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_PWMStop")]
        public static extern int PWMStop(int slot, int channel);

        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SyncStart")]
        public static extern int SyncStart(int slot);

        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SyncStop")]
        public static extern int SyncStop(int slot);

        /// <summary>
        /// Both outputs are passed by ref, so the library can write the reported values into the
        /// caller's variables.
        /// </summary>
        [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_GetRealPWMDutyDeci")]
        public static extern int GetRealPWMDutyMultipliedBy10(int slot, int channel, ref uint realFrequencyMultipliedBy10, ref uint RealDutyCycleMultipliedBy10);

        public static string GetFirmwareVersion(int slot)
        {
            // Formats the int as uppercase hexadecimal with no prefix or padding, e.g. 0x1A3
            // becomes "1A3". A negative result would appear as its 32-bit pattern, such as -1 as
            // "FFFFFFFF".
            return LANNOTRA_i8088W._GetFirmwareVersion(slot).ToString("X");
        }

        public static string GetLibraryVersion()
        {
            return LANNOTRA_i8088W._GetLibVersion().ToString("X");
        }

        public static string GetLibraryDate()
        {
            // Fixed 64-byte buffer that the library fills in place.
            Byte[] byteLibDate = new Byte[64];
            LANNOTRA_i8088W._GetLibDate(byteLibDate);

            Encoding ascii = Encoding.ASCII;
            // The whole buffer is decoded, not just up to the first zero byte, so unused trailing
            // bytes remain in the string as '\0' characters. Bytes above 0x7F decode as '?'.
            char[] asciiChars = new char[ascii.GetCharCount(byteLibDate, 0, byteLibDate.Length)];
            ascii.GetChars(byteLibDate, 0, byteLibDate.Length, asciiChars, 0);
            return new string(asciiChars);
        }
        #endregion

        #region for VC, C++
        public static int SetPWMCountMode(int slot, int channel, _i8088W.CountMode countMode)
        {
            // The enum is cast to its underlying value, so BurstCount goes out as 0 and Continuous
            // as 1.
            return LANNOTRA_i8088W._SetPWMCountMode(slot, channel, (int)countMode);
        }

        public static int SetSynchronizedChannel(int slot, int channel, bool enableBit)
        {
            // Converts true to 1 and false to 0 for the native int flag.
            int _enableBit = 0;
            if (enableBit == true)
                _enableBit = 1;
            else
                _enableBit = 0;
            return LANNOTRA_i8088W._SetSynchronizedChannel(slot, channel, _enableBit);
        }

        public static int GetSynchronizedChannel(int slot, Boolean[] synchronizedChannels)
        {
            // Local buffer that the library fills. The copy below runs whatever intResult is, so
            // on failure the caller's array still receives this buffer's contents, which start as
            // zeros.
            int[] intSynchronizedChannels = new int[CHANNEL_COUNT];
            int intResult = LANNOTRA_i8088W._GetSynchronizedChannel(slot, intSynchronizedChannels);
            for (int i = 0; i < CHANNEL_COUNT; i++)
            {
                // Only positive values count as synchronized. GetDI and GetPWMActiveState instead
                // test for zero, so a negative value is false here but true there.
                if (intSynchronizedChannels[i] > 0)
                {
                    synchronizedChannels[i] = true;
                }
                else
                {
                    synchronizedChannels[i] = false;
                }
            }
            return intResult;
        }

        public static int SetHardwareTriggerChannel(int slot, int channel, _i8088W.triggerState trigStat)
        {
            return LANNOTRA_i8088W._SetHardwareTriggerChannel(slot, channel, (int)trigStat);
        }

        public static int GetHardwareTriggerChannel(int slot, int channel, ref _i8088W.triggerState trigStat)
        {
            int intTrigStat = 0;
            int intResult = LANNOTRA_i8088W._GetHardwareTriggerChannel(slot, channel, ref intTrigStat);
            // The cast does not validate: a value other than 0, 1 or 2 becomes an unnamed
            // triggerState rather than an error.
            trigStat = (_i8088W.triggerState)intTrigStat;

            return intResult;
        }

        public static int GetDI(int slot, ref uint diValue, Boolean[] diArray)
        {
            int[] intDiArray = new int[CHANNEL_COUNT];
            // diValue goes straight through by ref. The per-channel values are copied from the int
            // buffer into the caller's Boolean array, with any nonzero value counting as true.
            int intResult = LANNOTRA_i8088W._GetDI(slot, ref diValue, intDiArray);
            for (int i = 0; i < CHANNEL_COUNT; i++)
            {
                if (intDiArray[i] == 0)
                {
                    diArray[i] = false;
                }
                else
                {
                    diArray[i] = true;
                }
            }
            return intResult;
        }

        public static int GetPWMActiveState(int slot, ref uint activeState, Boolean[] activeStateArray)
        {
            int[] intActiveStateArray = new int[CHANNEL_COUNT];
            // Same pattern as GetDI: the packed value comes back through activeState, and each
            // nonzero buffer entry becomes true.
            int intResult = LANNOTRA_i8088W._GetPWMActiveState(slot, ref activeState, intActiveStateArray);
            for (int i = 0; i < CHANNEL_COUNT; i++)
            {
                if (intActiveStateArray[i] == 0)
                {
                    activeStateArray[i] = false;
                }
                else
                {
                    activeStateArray[i] = true;
                }
            }
            return intResult;
        }
        #endregion

        #region for VB
        //VB.NET
        public static int SetPWMCountMode(int slot, int channel, int countMode)
        {
            // The int overloads skip conversion: the caller supplies the raw mode value, and no
            // range check is made here.
            return LANNOTRA_i8088W._SetPWMCountMode(slot, channel, countMode);
        }

        public static int SetSynchronizedChannel(int slot, int channel, int enableBit)
        {
            return LANNOTRA_i8088W._SetSynchronizedChannel(slot, channel, enableBit);
        }

        public static int GetSynchronizedChannel(int slot, int[] synchronizedChannels)
        {
            // The caller's int array is handed to the library as is, with no CHANNEL_COUNT buffer
            // in between. Its length is therefore left to the caller.
            return LANNOTRA_i8088W._GetSynchronizedChannel(slot, synchronizedChannels);
        }

        public static int SetHardwareTriggerChannel(int slot, int channel, int triggerState)
        {
            return LANNOTRA_i8088W._SetHardwareTriggerChannel(slot, channel, triggerState);
        }

        public static int GetHardwareTriggerChannel(int slot, int channel, ref int triggerState)
        {
            return LANNOTRA_i8088W._GetHardwareTriggerChannel(slot, channel, ref triggerState);
        }

        public static int GetDI(int slot, ref uint diValue, int[] diArray)
        {
            return LANNOTRA_i8088W._GetDI(slot, ref diValue, diArray);
        }

        public static int GetPWMActiveState(int slot, ref uint activeState, int[] activeStateArray)
        {
            return LANNOTRA_i8088W._GetPWMActiveState(slot, ref activeState, activeStateArray);
        }

        /// <summary>
        /// Nested without an access modifier, so it is private to i8088W and its imports are
        /// reachable only through the wrappers above.
        /// </summary>
        class LANNOTRA_i8088W
        {
            #region function declaration
            //////////////////////////
            //detailed library functions
            //////////////////////////
            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_GetFirmwareVersion")]
            public static extern int _GetFirmwareVersion(int slot);

            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_GetLibVersion")]
            public static extern int _GetLibVersion();

            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_GetLibDate")]
            public static extern int _GetLibDate(byte[] libDate);

            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SetPWMCountMode")]
            public static extern int _SetPWMCountMode(int slot, int channel, int countMode);

            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SetSyncChannel")]
            public static extern int _SetSynchronizedChannel(int slot, int channel, int enableBit);

            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_GetSyncChannel")]
            public static extern int _GetSynchronizedChannel(int slot, int[] synchronizedChannels);

            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_SetHardwareTrigChannel")]
            public static extern int _SetHardwareTriggerChannel(int slot, int channel, int triggerState);

            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_GetHardwareTrigChannel")]
            public static extern int _GetHardwareTriggerChannel(int slot, int channel, ref int triggerState);

            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_GetDI")]
            public static extern int _GetDI(int slot, ref uint diValue, int[] diArray);

            [DllImport("pac_i8088W.dll", EntryPoint = "pac_i8088W_GetPWMActiveState")]
            public static extern int _GetPWMActiveState(int slot, ref uint activeState, int[] activeStateArray);
            #endregion
        }
        #endregion
    }
}

namespace XPAC_IO._i8088W
{
    #region enum
    /// <summary>
    /// These numeric values are what SetPWMCountMode sends to the library, so renumbering them
    /// changes the native call.
    /// </summary>
    public enum CountMode
    {
        BurstCount = 0,
        Continuous = 1
    }

    /// <summary>
    /// The Set/GetHardwareTriggerChannel wrappers cast these values to and from the library's int
    /// trigger state, so the numbers are part of the interface.
    /// </summary>
    public enum triggerState
    {
        Disabled = 0,
        Start = 1,
        Stop = 2
    }
    #endregion
}
