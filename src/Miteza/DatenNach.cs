/*
 * Defines one-bit flags in a 64-bit mask, one per message block from the measuring device, so
 * several received blocks can be recorded in one UInt64 by OR-ing and tested by AND-ing;
 * NACH_KEINE, zero, means no block.
 */
using System;

namespace Miteza
{
    public partial class Daten
    {
        // Nachrichtenbits: SeriellerMessPort.SetNachrOK setzt sie, wenn der Block vom Messgerät angekommen ist
        public const UInt64 NACH_KEINE = 0;
        /// <summary>
        /// Each value is 1 shifted left by the index in its name, e.g. NACH_3_IEA = 1UL &lt;&lt; 3
        /// = 8, so no two flags share a bit.
        /// </summary>
        public const UInt64 NACH_0_STEUER = 1UL << 0;
        public const UInt64 NACH_1_RSL = 1UL << 1;
        public const UInt64 NACH_2_RISO = 1UL << 2;
        public const UInt64 NACH_3_IEA = 1UL << 3;
        public const UInt64 NACH_4_IABL = 1UL << 4;
        public const UInt64 NACH_5_IB = 1UL << 5;
        public const UInt64 NACH_6_FUNKT = 1UL << 6;
        public const UInt64 NACH_7_PELV = 1UL << 7;
        public const UInt64 NACH_8_KABEL = 1UL << 8;
        public const UInt64 NACH_9_DURCH = 1UL << 9;
        public const UInt64 NACH_10_SHORTLN_PE = 1UL << 10;
        public const UInt64 NACH_11_KALIB = 1UL << 11;
        public const UInt64 NACH_12_SYSGW = 1UL << 12;
        public const UInt64 NACH_13_MW = 1UL << 13;
        /// <summary>
        /// NACH_14_GW and NACH_15_GW share a suffix but are separate bits, 16384 and 32768.
        /// </summary>
        public const UInt64 NACH_14_GW = 1UL << 14;
        public const UInt64 NACH_15_GW = 1UL << 15;
        public const UInt64 NACH_17_SPG_PE = 1UL << 17;
    }
}
