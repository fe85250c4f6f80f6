/*
 * Parses and adjusts dates held as byte arrays. Bytes 0 and 1 hold the century and the year within
 * it, each plus 100; bytes 2 and 3 hold the month and day; ldxads treats bytes 4 to 6 as hour,
 * minute and second, each plus 1. ldxsto compiles a text format mask into (code, flags) pairs
 * using the static keyword tables. ldxstd checks that compiled mask with ldxsti, rewrites it as a
 * SimpleDateFormat pattern and parses a string into date bytes. Day arithmetic goes through day
 * numbers: ldxctj maps a civil date to a count and ldxjtc maps it back, and ldxads and ldxadm
 * change their array in place and return it. Errors surface as SQLException built from
 * CoreException messages.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using java.sql;
using java.text;
using java.util;
using oracle.core.lmx;
using System;
using System.Runtime.CompilerServices;
using Date = java.util.Date;
using Object = java.lang.Object;
using String = java.lang.String;

namespace oracle.sql
{
    [Implements(new[]
    {
        "oracle.sql.LdxLib"
    })]
    [Modifiers(Modifiers.Super)]
    internal sealed partial class LdxLibThin : Object, LdxLib
    {
        // Equals the number of entries in ldxfda, including the closing '\0' entry. ldxsto starts
        // its best-match index at this value, so a keyword that matches no entry is left pointing
        // one past the table and is rejected.
        private const int LDXFDLSZ = 50;

        // The constants from LDX_CC to LDX_EE equal the element codes that ldxfdc gives the
        // keywords, for instance CC gives 1, DDD gives 23, MONTH gives 30 and EE gives 44. The
        // switch statements in ldxsti and ldxstd test these same values as bare numbers.
        private const byte LDX_CC = 1;

        private const byte LDX_SCC = 2;

        private const byte LDX_I = 3;

        private const byte LDX_Y = 4;

        private const byte LDX_IY = 5;

        private const byte LDX_YY = 6;

        private const byte LDX_IYY = 7;

        private const byte LDX_YYY = 8;

        private const byte LDX_IYYY = 9;

        private const byte LDX_YYYY = 10;

        private const byte LDX_YCYYY = 11;

        private const byte LDX_SYYYY = 12;

        private const byte LDX_SYCYYY = 13;

        private const byte LDX_YEAR = 14;

        private const byte LDX_SYEAR = 15;

        private const byte LDX_Q = 16;

        private const byte LDX_MM = 17;

        private const byte LDX_IW = 18;

        private const byte LDX_WW = 19;

        private const byte LDX_W = 20;

        private const byte LDX_D = 21;

        private const byte LDX_DD = 22;

        private const byte LDX_DDD = 23;

        private const byte LDX_HH24 = 24;

        private const byte LDX_HH = 25;

        private const byte LDX_MI = 26;

        private const byte LDX_SS = 27;

        private const byte LDX_SSSSS = 28;

        private const byte LDX_J = 29;

        private const byte LDX_MONTH = 30;

        private const byte LDX_MON = 31;

        private const byte LDX_DAY = 32;

        private const byte LDX_DY = 33;

        private const byte LDX_AMPM = 34;

        private const byte LDX_A_M_P_M = 35;

        private const byte LDX_BCAD = 36;

        private const byte LDX_B_C_A_D = 37;

        private const byte LDX_RM = 38;

        private const byte LDX_FM = 39;

        private const byte LDX_RR = 40;

        private const byte LDX_RRRR = 41;

        private const byte LDX_FX = 42;

        private const byte LDX_E = 43;

        private const byte LDX_EE = 44;

        // 45 is the base of a literal header in a compiled mask: n characters of literal text are
        // stored as the byte 45+n. ldxsti and ldxstd treat any code of 45 or more as a literal,
        // and anything below as a keyword element.
        private const byte LDX_LIT = 45;

        // Same value that ldxsto uses as each element's starting flags. An FM element clears or
        // restores it for the elements that follow.
        private const byte LDX_JUS = 16;

        // Equals the ordinal bit that ldxfdxc supplies for the TH suffix. The spell bit below
        // equals the one it supplies for SP, and SPTH or THSP set both, giving 3.
        private const byte LDX_NTH = 1;

        private const byte LDX_SPL = 2;

        // Equal to the capitalisation bits that ldxsto ORs into an element's flags from the case
        // of the mask text: 4 for a capitalised keyword and 8 for an all-uppercase one.
        private const byte LDX_CAP = 4;

        private const byte LDX_UPR = 8;

        // These three values equal the kind byte that ldxsto writes after a literal header: 1 for
        // double-quoted text, 2 for a run of leading whitespace and 4 for other punctuation.
        private const byte LDX_QUO = 1;

        private const byte LDX_SPA = 2;

        private const byte LDX_PUN = 4;

        // Same bit value that ldxsto tests in ldxfcdlen before it looks for an SP or TH suffix.
        private const byte LDX_ALPHA = 128;

        private const byte LDXFNJUS = 64;

        private const byte LDX_NEG = 32;

        private const byte LDX_COMMA = 16;

        private const byte LDX_LEN = 15;

        private const byte LDXFL_NOT = 0;

        private const byte LDXFL_FLEX = 1;

        private const byte LDXFL_STD = 2;

        private const byte LDXFL_MDONE = 4;

        private const byte LDXFL_YDONE = 8;

        private const byte LDXFL_PUNC = 16;

        private const byte LDXFL_MSEC = 32;

        private const int LDXSBUFFERSIZE = 64;

        private const int LDXWBUFSIZE = 64;

        private const int LDXTCE = 0;

        private const int LDXTYE = 1;

        private const int LDXTMO = 2;

        private const int LDXTDA = 3;

        private const int LDXTHO = 4;

        private const int LDXTMI = 5;

        private const int LDXTSO = 6;

        private const int LDXTSIZ = 7;

        // In ldxctj's numbering, 1 January 2000, a Saturday, is day 2451545. 2451545 minus 2445029
        // is 6516, which leaves 6 modulo 7, so this day number falls on a Sunday, and ldxdow
        // counts weekdays from it.
        private const int LDX_SUNDAY = 2445029;

        [Modifiers(Modifiers.Private | Modifiers.Final)]
        private int LDXPMXYR;
        
        [Modifiers(Modifiers.Private | Modifiers.Final)]
        private int LDXPMNYR;
        
        // Every entry is uppercase, and ldxsto upper-cases the mask before comparing. Lookups
        // begin at the index ldxfdi gives for the first letter and run while the first letter
        // stays the same.
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static char[][] ldxfda;
        
        // Indexed in parallel with ldxfda. Several spellings share a code: HH and HH12 both give
        // 25, AM and PM both give 34, and A.D. and B.C. both give 37. The compiled mask therefore
        // does not record which of those was written.
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static byte[] ldxfdc;
        
        // Indexed by element code from 0 to 46. ldxsto reads only bit 128 of each entry, to decide
        // whether an SP or TH suffix may follow.
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static byte[] ldxfcdlen;
        
        // 26 entries, one per letter from A to Z. Each holds the ldxfda index of the first keyword
        // with that letter; for example, D gives 7, where D, DAY, DD, DDD and DY follow in order.
        private static Int32[] ldxfdi;
        
        // Suffixes that ldxsto tries after a keyword, in the order SP, SPTH, TH and THSP, closed
        // by a '\0' entry. Every entry is tried and the last full match wins, so SPTH beats SP on
        // the same text.
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static char[][] ldxfdx;
        
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static byte[] ldxfdxc;
        
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static byte[] NULLFMT;
        
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static byte[] DEFAULT_FORMAT;
        
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static string[] ldxpaa;
        
        // Shared by ldxcty and ldxadm. Valid indices run from 1 to 13, and index 0 only pads the
        // table so months can be used directly as indices.
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static Int32[] ldxdom;
        
        // Each row is a set of element codes that may not appear together. ldxsti sums how often a
        // compiled mask uses the codes of each row and rejects any row whose total exceeds one.
        // For example, the row {25, 24} holds the codes ldxfdc gives HH and HH24, so a mask
        // containing both is refused.
        [Modifiers(Modifiers.Private | Modifiers.Final)]
        private byte[][] ldxpmxa;

        [LineNumberTable(
            new byte[]
            {
                7,
                232,
                167,
                159,
                107,
                235,
                161,
                11
            })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal LdxLibThin()
        {
            // The year range accepted by month arithmetic runs from -4712 to 9999; ldxadm checks
            // results against these same literal bounds.
            LDXPMXYR = 9999;
            LDXPMNYR = -4712;
            // Unlike the static keyword tables, this conflict table is built for each instance.
            // ldxsti reads it after counting codes.
            ldxpmxa = new[]
            {
                new byte[]
                {
                    23,
                    29
                },

                new byte[]
                {
                    4,
                    6,
                    8,
                    10,
                    12,
                    11,
                    13
                },

                new byte[]
                {
                    25,
                    24
                },

                new byte[]
                {
                    34,
                    35
                },

                new byte[]
                {
                    36,
                    37
                },

                new byte[]
                {
                    30,
                    31,
                    17,
                    38
                },

                new byte[]
                {
                    32,
                    33,
                    21
                },

                new byte[]
                {
                    34,
                    35,
                    24
                },

                new byte[]
                {
                    12,
                    13,
                    36,
                    37
                }
            };
        }

        [LineNumberTable(970)]
        private bool ldxisl(Int32 year)
        {
            // Years not divisible by 4 are never leap years. Julian-calendar years up to 1582 are
            // leap when divisible by 4, except year -4712, which is treated as common so that
            // Julian day counting starts cleanly at that year. Gregorian years from 1583 skip
            // centuries unless they are divisible by 400, so 1900 is common and 2000 is leap.
            if (year % 4 != 0)
            {
                return false;
            }
            // C# % keeps the sign of the dividend, but the test against 0 still works for negative
            // years: -4708 % 4 is 0, so -4708 reaches here and counts as a leap year.
            if (year <= 1582)
            {
                return year != -4712;
            }
            return year % 100 != 0 || year % 400 == 0;
        }

        [LineNumberTable(new byte[]
        {
            162,
            150,
            104,
            164,
            232,
            70,
            206,
            104,
            222,
            172,
            119,
            133
        })]
        private Int32 ldxctj(Int32 year, Int32 month, Int32 day)
        {
            // Day 1 is 1 January -4712, since ldxcty returns 1 for that date and the year part is
            // 0. ldxjtc inverts this numbering, so ldxads can add days as plain integers across
            // month, year and calendar boundaries.
            Int32 julian;
            // Julian day numbers count from year -4712. Each later year adds 365 days plus one day
            // for every leap year already passed. For example, year -4711 gives 365*1 + 0/4 = 365,
            // then adds the day of year.
            if (year == -4712)
            {
                julian = 0;
            }
            else
            {
                julian = year + 4712;
                julian = 365 * julian + (julian - 1) / 4;
            }
            // From 1583 on, the 10 days dropped at the Gregorian switch are removed, along with
            // the Julian leap days that the Gregorian rule skips in century years. For 2000: -10 -
            // 499/100 + 799/400 = -10 - 4 + 1 = -13.
            if (year >= 1583)
            {
                julian = julian - 10 - (year - 1501) / 100 + (year - 1201) / 400;
            }
            // Trace for 1 January 2000: 6712 years give 365*6712 + 6711/4 = 2451557, the Gregorian
            // step of -13 gives 2451544, and day of year 1 gives 2451545.
            julian += ldxcty(year, month, day);
            // October 15, 1582 directly follows October 4, so dates in 1582 from that day on lose
            // the 10 skipped days. Without this, a late-1582 date would be off by 10.
            if (year == 1582)
            {
                if ((month == 10 && day >= 15) || month >= 11)
                {
                    julian += -10;
                }
            }
            return julian;
        }

        // Inverts ldxctj: it writes the year, month and day for a day number into bytes 0 to 3 of
        // date and returns the same array, leaving later bytes untouched. It handles three ranges:
        // days inside year -4712, Julian-calendar days below 2299161, and Gregorian days from
        // 2299161. ldxctj gives that day to 15 October 1582.
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [LineNumberTable(new byte[]
        {
            162,
            192,
            100,
            151,
            168,
            101,
            165,
            180,
            203,
            233,
            69,
            112,
            146,
            104,
            145,
            167,
            102,
            164,
            132,
            132,
            139,
            107,
            249,
            70,
            109,
            104,
            146,
            132,
            103,
            113,
            137,
            100,
            132,
            102,
            113,
            136,
            100,
            132,
            101,
            132,
            101,
            166,
            101,
            164,
            101,
            101,
            107,
            212
        })]
        private byte[] ldxjtc(Int32 jul, byte[] date)
        {
            // Day numbers below 1 fall before the earliest representable date and are rejected.
            if (jul < 1)
            {
                string message = CoreException.getMessage(10);
                throw new SQLException(message);
            }
            // Days 1 to 365 lie in year -4712, which is non-leap here, so the day number is used
            // directly as the day of the year. 53 and 28 are the excess-100 century and year bytes
            // for -4712: -47+100 and -12+100.
            if (jul < 366)
            {
                date[0] = 53;
                date[1] = 28;
                date = ldxdyc(-4712, jul, date);
            }
            else
            {
                // Below 2299161 the date falls before the Gregorian switch, so the plain Julian
                // 4-year cycle applies. Removing year -4712's 366... 365 days first (366 with the
                // 1-based day) aligns the cycles so each group of 1461 days starts at a year that
                // follows a leap year.
                if (jul < 2299161)
                {
                    jul -= 366;
                    // For day 366, the first day of -4711, jul becomes 0, so the cycle offset is 0
                    // and the day of year is 1, giving 1 January -4711. Each 1461-day group then
                    // adds exactly four years.
                    Int32 year = -4711 + jul / 1461 * 4;
                    jul %= 1461;
                    Int32 yearOffset = jul / 365;
                    Int32 dayOfYear = jul % 365;
                    // The last day of a 4-year cycle yields offset 4 with remainder 0. This is
                    // really day 366 of the cycle's third (leap) year, not day 1 of a fifth year.
                    if (dayOfYear == 0 && yearOffset == 4)
                    {
                        dayOfYear = 366;
                        yearOffset = 3;
                    }
                    else
                    {
                        dayOfYear++;
                    }
                    year += yearOffset;
                    date = ldxdyc(year, dayOfYear, date);
                    // Bytes 0 and 1 store the century and the year within the century, each offset
                    // by 100. For example, 1999 is stored as 119 and 199.
                    date[0] = (byte)(year / 100 + 100);
                    date[1] = (byte)(year % 100 + 100);
                }
                else
                {
                    // This is the standard Gregorian day-to-civil conversion with years starting
                    // in March. It works in quarter days so that 146097-day 400-year cycles and
                    // 1461-day 4-year cycles divide evenly. The step 5*day-3 over 153 maps
                    // day-of-year to month, where 153 days cover five March-based months.
                    jul = 4 * (jul - 1721119) - 1;
                    // Trace for 2451545: jul becomes 2921703, giving 19 whole centuries and a
                    // remainder. The inner 4-year step then yields year 99 of the century and
                    // March-based day 307. That maps to month index 10, day 1, and the conversion
                    // below moves it to January of 1999+1, that is 1 January 2000.
                    Int32 year = jul / 146097;
                    jul %= 146097;
                    Int32 day = jul / 4;
                    jul = 4 * day + 3;
                    day = jul % 1461;
                    jul /= 1461;
                    day /= 4;
                    day++;
                    Int32 month = 5 * day - 3;
                    day = month % 153;
                    month /= 153;
                    day /= 5;
                    day++;
                    year *= 100;
                    year += jul;
                    // The March-based month is converted back: indices 0 to 9 become March to
                    // December, and 10 to 11 become January and February of the following year.
                    if (month < 10)
                    {
                        month += 3;
                    }
                    else
                    {
                        month += -9;
                        year++;
                    }
                    // Only bytes 0 to 3 are written here, as in the other branches, so any time
                    // bytes in the array keep their values.
                    date[3] = (byte)day;
                    date[2] = (byte)month;
                    date[0] = (byte)(year / 100 + 100);
                    date[1] = (byte)(year % 100 + 100);
                }
            }
            return date;
        }

        // Compiles a textual format mask into a sequence of byte pairs. Each element is (code,
        // flags) where code is below 45; a literal is (45+length, kind) followed by its bytes,
        // where kind is 1 for quoted text, 2 for leading whitespace and 4 for punctuation. A null
        // or empty mask returns NULLFMT. The output is limited to a 512-byte buffer.
        [LineNumberTable(new byte[]
        {
            163,
            178,
            98,
            130,
            98,
            107,
            99,
            99,
            98,
            108,
            162,
            162,
            176,
            166,
            168,
            168,
            100,
            227,
            70,
            144,
            100,
            194,
            188,
            171,
            131,
            148,
            114,
            136,
            110,
            201,
            118,
            235,
            69,
            136,
            169,
            246,
            69,
            238,
            69,
            131,
            103,
            113,
            116,
            141,
            232,
            70,
            113,
            173,
            134,
            103,
            164,
            165,
            135,
            166,
            131,
            101,
            131,
            109,
            233,
            70,
            113,
            141,
            235,
            71,
            142,
            214,
            110,
            103,
            181,
            246,
            69,
            234,
            69,
            100,
            173,
            107,
            102,
            140,
            154,
            226,
            60,
            238,
            71,
            134,
            164,
            112,
            226,
            46,
            235,
            85,
            164,
            138,
            246,
            69,
            135,
            142,
            191,
            7,
            105,
            137,
            199,
            108,
            137,
            143,
            147,
            107,
            102,
            172,
            154,
            226,
            59,
            238,
            73,
            134,
            228,
            49,
            235,
            83,
            164,
            143,
            110,
            236,
            69,
            202,
            214,
            105,
            201,
            101,
            143,
            205,
            104,
            109
        })]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        public byte[] ldxsto(string format, string lan)
        {
            // pos walks the mask and outLength counts the bytes written to buffer. literal gathers
            // the characters of one literal run and holds at most 256 characters.
            Int32 pos = 0;
            Int32 outLength = 0;
            Int32 code = 0;
            // Worked example for "DD-MON-YYYY". DD gives the pair 22, 24, where 24 is the default
            // flag 16 plus 8 for uppercase. Each hyphen gives a one-character literal: header 46
            // and kind 4, followed by its byte. MON gives 31, 24 and YYYY gives 10, 24.
            byte[] buffer = new byte[512];
            Int32 literalFlag = 0;
            char[] literal = new char[256];
            if (format == null || String.instancehelper_compareTo(format, "") == 0)
            {
                return NULLFMT;
            }
            Int32 length = String.instancehelper_length(format);
            while (pos < length)
            {
                // Flag 16 marks an element as justified by default. FM toggles it for the elements
                // that follow, in the do/while below.
                Int32 flags = 16;
                Int32 literalPos = 0;
                do
                {
                    // A '|' ends the current element group and is not copied to the output.
                    if (pos < length && String.instancehelper_charAt(format, pos) == '|')
                    {
                        pos++;
                        break;
                    }
                    Int32 literalLength = 0;
                    // A run of non-alphanumeric characters, including double-quoted text, is
                    // gathered as a single literal before the next format keyword is matched.
                    while (pos < length && !Character.isLetterOrDigit(String.instancehelper_charAt(format, pos)))
                    {
                        if (String.instancehelper_charAt(format, pos) == '"')
                        {
                            // Text between double quotes is copied without the quote characters
                            // and marks the literal as kind 1.
                            literalFlag = 1;
                            while (pos != length)
                            {
                                pos++;
                                if (String.instancehelper_charAt(format, pos) == '"')
                                {
                                    break;
                                }
                                literal[literalPos++] = String.instancehelper_charAt(format, pos);
                                literalLength++;
                            }
                            // Skips the closing quote so the next character is scanned as part of
                            // the run or starts the next keyword.
                            if (String.instancehelper_charAt(format, pos) == '"')
                            {
                                pos++;
                            }
                        }
                        else
                        {
                            literal[literalPos++] = String.instancehelper_charAt(format, pos++);
                            literalLength++;
                        }
                    }
                    if (literalLength > 0)
                    {
                        // The literal length is encoded as 45+length in a single byte. Limiting it
                        // to 210 keeps the length code within the byte's range.
                        if (literalLength > 210)
                        {
                            string message = CoreException.getMessage(7);
                            throw new SQLException(message);
                        }
                        // Leading whitespace is emitted as its own literal of kind 2, so the rest
                        // of the run stays a separate punctuation or quoted literal.
                        if (Character.isWhitespace(literal[0]))
                        {
                            Int32 index = 0;
                            Int32 remaining = literalLength;
                            Int32 spaces = 0;
                            while (remaining > 0 && Character.isWhitespace(literal[index]))
                            {
                                index++;
                                spaces++;
                                remaining += -1;
                            }
                            buffer[outLength++] = (byte)(45 + spaces);
                            buffer[outLength++] = 2;
                            byte[] spaceBytes = String.instancehelper_getBytes(String.newhelper(literal, 0, spaces));
                            ByteCodeHelper.arraycopy_primitive_1(spaceBytes, 0, buffer, outLength, spaceBytes.Length);
                            outLength += spaceBytes.Length;
                            literalLength -= spaces;
                            if (literalLength == 0)
                            {
                                // continue jumps to the do/while test rather than to the top of
                                // the body. Unless the last keyword was FM, the inner loop ends
                                // there, and the next outer pass starts again with flags of 16.
                                continue;
                            }
                            // The remaining characters after the whitespace start at index in
                            // literal, so the following header and copy take only that tail.
                            literalPos = index;
                        }
                        else
                        {
                            literalPos = 0;
                        }
                        if (literalFlag != 1)
                        {
                            literalFlag = 4;
                        }
                        buffer[outLength++] = (byte)(45 + literalLength);
                        buffer[outLength++] = (byte)literalFlag;
                        byte[] literalBytes = String.instancehelper_getBytes(String.newhelper(literal, literalPos, literalLength));
                        ByteCodeHelper.arraycopy_primitive_1(literalBytes, 0, buffer, outLength, literalBytes.Length);
                        outLength += literalBytes.Length;
                    }
                    else
                    {
                        if (!Character.isLetterOrDigit(String.instancehelper_charAt(format, pos)))
                        {
                            string message = CoreException.getMessage(7);
                            throw new SQLException(message);
                        }
                        // Matching ignores case: both this first letter and every later mask
                        // character are upper-cased before they are compared with the uppercase
                        // tables.
                        Int32 first = Character.toUpperCase(String.instancehelper_charAt(format, pos));
                        Int32 letter = first - 65;
                        // ldxfdi maps each first letter A to Z to its first entry in the sorted
                        // keyword table ldxfda. MinValue marks a letter that starts no keyword, so
                        // such letters are rejected. A code point below 'A' gives a negative
                        // letter index.
                        if (letter > 25 || ldxfdi[letter] == int.MinValue)
                        {
                            string message = CoreException.getMessage(7);
                            throw new SQLException(message);
                        }
                        Int32 entry = ldxfdi[letter];
                        // match starts one past the table, so if no entry matches fully it stays
                        // at ldxfda.Length and the range check after the loop throws message 7.
                        Int32 match = LDXFDLSZ;
                        // All entries that share the first letter are scanned, keeping the last
                        // one that fully matches. Because the table is sorted with longer forms
                        // after shorter ones, this picks the longest match: "DDD" wins over "DD"
                        // and "D". The '\0' sentinel at the end of ldxfda stops the scan at the
                        // last letter.
                        while (entry < ldxfda.Length)
                        {
                            // For "DD-", the entries D, DAY, DD, DDD and DY are tried. D and DD
                            // match in full, while DAY and DDD stop at their second and third
                            // characters, so DD, with code 22, is kept.
                            Int32 entryLength = ldxfda[entry].Length;
                            Int32 matched = 0;
                            Int32 scan = pos;
                            while (matched < entryLength && scan < length && Character.toUpperCase(String.instancehelper_charAt(format, scan)) == ldxfda[entry][matched])
                            {
                                matched++;
                                scan++;
                            }
                            if (matched == entryLength)
                            {
                                match = entry;
                            }
                            if (ldxfda[entry + 1][0] != first)
                            {
                                break;
                            }
                            entry++;
                        }
                        entry = match;
                        if (entry >= ldxfda.Length)
                        {
                            string message = CoreException.getMessage(7);
                            throw new SQLException(message);
                        }
                        // Capitalisation is taken from the mask itself. An uppercase first letter
                        // followed by lowercase (looking past one separator) sets flag 4, as in
                        // "Month". An uppercase letter followed by uppercase sets flag 8, as in
                        // "MONTH".
                        if (length - pos > 1 && Character.isUpperCase(String.instancehelper_charAt(format, pos)))
                        {
                            // If the character after the first letter is not a letter or digit,
                            // the one after it decides. "A.m." therefore gets flag 4 and "A.M."
                            // gets flag 8.
                            Int32 caseChar = (!Character.isLetterOrDigit(String.instancehelper_charAt(format, pos + 1)) ? String.instancehelper_charAt(format, pos + 2) : String.instancehelper_charAt(format, pos + 1));
                            if (Character.isLowerCase((char)caseChar))
                            {
                                flags |= 4;
                            }
                            else
                            {
                                flags |= 8;
                            }
                        }
                        // The mask position advances by the matched entry's length, which equals
                        // the number of characters compared, since a match needs every character.
                        pos += ldxfda[entry].Length;
                        code = ldxfdc[entry];
                        // Bit 128 in ldxfcdlen marks codes that take no suffix. Other codes may
                        // carry SP, TH, SPTH or THSP, which set the spell (2) and ordinal (1) flag
                        // bits. Within the loop, the longest matching suffix wins.
                        if ((ldxfcdlen[code] & 128) == 0)
                        {
                            Int32 suffix = 0;
                            Int32 found = -1;
                            while (suffix < ldxfdx.Length)
                            {
                                Int32 suffixLength = ldxfdx[suffix].Length;
                                Int32 matched = 0;
                                Int32 scan = pos;
                                while (matched < suffixLength && scan < length && Character.toUpperCase(String.instancehelper_charAt(format, scan)) == ldxfdx[suffix][matched])
                                {
                                    matched++;
                                    scan++;
                                }
                                if (matched == suffixLength)
                                {
                                    found = suffix;
                                }
                                suffix++;
                            }
                            if (found >= 0 && found < ldxfdx.Length)
                            {
                                // For "DDTH" the flags gain 1; for "DDSPTH", SP and SPTH both
                                // match, and the later SPTH adds 3. The suffix is consumed, so
                                // scanning continues after it.
                                flags |= ldxfdxc[found];
                                pos += ldxfdx[found].Length;
                            }
                        }
                        // Each element needs two bytes, so a full buffer is rejected instead of
                        // overflowing.
                        if (512 - outLength < 2)
                        {
                            string message = CoreException.getMessage(7);
                            throw new SQLException(message);
                        }
                        // The code and its flags are always written as a pair, which lets ldxsti
                        // and ldxstd step through keyword elements two bytes at a time.
                        buffer[outLength++] = (byte)code;
                        buffer[outLength++] = (byte)flags;
                    }
                    // FM (code 39) changes the default justification flag and repeats the inner
                    // loop, so the element that follows starts with the toggled flags.
                    if (code == 39)
                    {
                        if ((flags & 16) == 0)
                        {
                            flags = 16;
                        }
                        else
                        {
                            flags = 0;
                        }
                    }
                } while (code == 39);
            }
            // The output is trimmed to the bytes actually written, so callers see exactly the
            // element pairs and literals.
            byte[] result = new byte[outLength];
            ByteCodeHelper.arraycopy_primitive_1(buffer, 0, result, 0, result.Length);
            return result;
        }

        [LineNumberTable(new byte[]
        {
            162,
            125,
            168,
            170,
            124,
            100,
            100
        })]
        private Int32 ldxdow(Int32 year, Int32 month, Int32 day, Locale lan)
        {
            // The day of the week is counted from the Sunday with Julian day 2445029, shifted by
            // the locale's first day of the week, so the result runs from 1 to 7 starting at the
            // locale's first day.
            Calendar instance = Calendar.getInstance(lan);
            // Trace for 1 January 2000, day 2451545. With Sunday first, (2451545 - 2445029) % 7 =
            // 6, giving 7. With Monday first, the base moves to 2445030, the remainder becomes 5
            // and the result is 6. The Calendar is used only for its first weekday.
            Int32 julian = ldxctj(year, month, day);
            Int32 dayOfWeek = (julian - (LDX_SUNDAY + (instance.getFirstDayOfWeek() - 1))) % 7;
            if (dayOfWeek < 0)
            {
                dayOfWeek += 7;
            }
            return dayOfWeek + 1;
        }

        // Returns the 1-based day of the year, which ldxctj adds to the count at the year's start.
        // 31 December gives 334 + 31 = 365, or 366 in a leap year.
        [LineNumberTable(957)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        private Int32 ldxcty(Int32 year, Int32 month, Int32 day)
        {
            // ldxdom holds the cumulative days before each 1-based month in a common year. One day
            // is added from March onward in leap years. For example, March 1 in a leap year is 59
            // + 1 + 1 = 61.
            return ldxdom[month] + day + ((month >= 3 && ldxisl(year)) ? 1 : 0);
        }

        // Formats n with the locale's number format, optionally grouped. When width is nonzero, it
        // pads on the left with the locale's zero digit up to width characters. It throws message
        // 3 when the counted length exceeds nbyte or width, or when width exceeds nbyte.
        [LineNumberTable(
            new byte[]
            {
                158,
                149,
                131,
                98,
                98,
                98,
                104,
                104,
                103,
                105,
                99,
                174,
                150,
                101,
                134,
                99,
                180,
                99,
                135,
                144,
                145,
                182,
                99,
                142,
                131,
                142,
                143,
                107,
                98,
                133,
                205
            })]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        private string lxi42b(Int32 nbyte, Int64 n, Int32 width, bool groupflag, Locale lan)
        {
            Int32 group = ((!groupflag) ? 0 : 1);
            Int32 groupCount = 0;
            Int64 rest = n;
            NumberFormat numberFormat = NumberFormat.getInstance(lan);
            // The cast requires the locale's NumberFormat to be a DecimalFormat. numberFormat and
            // decimalFormat are the same object, so turning grouping off below also affects the
            // format call.
            DecimalFormat decimalFormat = (DecimalFormat)numberFormat;
            StringBuffer stringBuffer = new StringBuffer();
            Int32 groupingSize = decimalFormat.getGroupingSize();
            Int32 separator = 0;
            Int32 zeroDigit = decimalFormat.getDecimalFormatSymbols().getZeroDigit();
            Int32 digits = 1;
            // Counts decimal digits, plus one character for a minus sign and one per grouping
            // separator. For 1234567 with grouping size 3, digits become 7 + 6/3 = 9.
            while ((rest /= 10L) != 0L)
            {
                digits++;
            }
            if (n < 0L)
            {
                digits++;
            }
            if (group != 0)
            {
                digits += (digits - 1) / groupingSize;
            }
            if (group == 0)
            {
                numberFormat.setGroupingUsed(false);
            }
            // The size check below uses the computed count, not the length of this formatted
            // string.
            stringBuffer.append(((NumberFormat)decimalFormat).format(n));
            if (digits > nbyte || width > nbyte || (width != 0 && digits > width))
            {
                string message = CoreException.getMessage(3);
                throw new SQLException(message);
            }
            if (group != 0)
            {
                separator = decimalFormat.getDecimalFormatSymbols().getGroupingSeparator();
            }
            if (width != 0)
            {
                // Without grouping, n = 42 and width = 5 give a count of 2, so three zero digits
                // are inserted in front, producing 00042.
                width -= digits;
                // The padding loop inserts zeros and, when grouping, a separator after every
                // groupingSize characters, and each separator uses up one position of the width.
                while (width-- != 0)
                {
                    if (group != 0 && groupCount++ == groupingSize && width != 0)
                    {
                        stringBuffer.insert(0, (Char)separator);
                        groupCount = 1;
                        width += -1;
                    }
                    stringBuffer.insert(0, (Char)zeroDigit);
                }
            }
            return stringBuffer.toString();
        }

        // Writes the month and day for day-of-year day into bytes 2 and 3 and returns the same
        // array. Year bytes are left to the caller, as ldxjtc sets them itself.
        [LineNumberTable(new byte[]
        {
            163,
            41,
            136,
            107,
            183,
            130,
            109,
            140,
            106,
            123,
            141
        })]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        private byte[] ldxdyc(Int32 year, Int32 day, byte[] date)
        {
            Int32 leap = (ldxisl(year) ? 1 : 0);
            // Day 366 exists only in leap years.
            if (day == 366 && leap == 0)
            {
                string message = CoreException.getMessage(9);
                throw new SQLException(message);
            }
            Int32 shifted = day;
            // Converts a day of the year into a month and day without a table. Shifting past
            // February by 2 days (1 in leap years) makes February behave as 30 days, then adding
            // 91 lets the 30.55-day month approximation hold. For day 60 in a common year: 60+2+91
            // = 153, 15300/3055 = 5, so the month is 5-2 = 3 and the day is 153 - 152 = 1, giving
            // March 1.
            if (day > 59 + ((leap == 0) ? 0 : 1))
            {
                shifted += 2 - ((leap == 0) ? 0 : 1);
            }
            // Two more traces. For day 1: 92 gives 9200/3055 = 3, so month 1, and day 92 - 91 = 1.
            // For day 60 of a leap year the shift is skipped: 151 gives month 2 and day 151 - 122
            // = 29.
            shifted += 91;
            Int32 scaled = shifted * 100;
            date[3] = (byte)(shifted - (scaled - scaled % 3055) / 100);
            date[2] = (byte)(scaled / 3055 - 2);
            return date;
        }

        // Validates a compiled mask before parsing, throwing message 7 on any failure. The first
        // pass steps over literals and counts each keyword code. It rejects a repeated code,
        // except FX (42) and FM (39), and rejects the codes in its switch, which ldxfdc gives to
        // CC, SCC, I, IY, IYY, IYYY, YEAR, SYEAR, Q, IW, WW and W. The second pass enforces the
        // ldxpmxa conflict rows.
        [LineNumberTable(
            new byte[]
            {
                166,
                48,
                168,
                170,
                138,
                228,
                69,
                149,
                246,
                69,
                174,
                255,
                61,
                78,
                150,
                226,
                69,
                233,
                23,
                233,
                118,
                140,
                131,
                112,
                50,
                168,
                133,
                246,
                55,
                233,
                77
            })]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        private void ldxsti(byte[] a)
        {
            // Slots 0 to 45 cover every keyword code, including 0, the code in NULLFMT.
            Int32[] counts = new Int32[46];
            Int32 pos = 0;
            while (pos < a.Length)
            {
                if ((sbyte)a[pos] < 45)
                {
                    Int32 code = (sbyte)a[pos];
                    if (code != 42 && code != 39 && counts[code] != 0)
                    {
                        string message = CoreException.getMessage(7);
                        throw new SQLException(message);
                    }
                    counts[code]++;
                    switch (code)
                    {
                        case 1:
                        case 2:
                        case 3:
                        case 5:
                        case 7:
                        case 9:
                        case 14:
                        case 15:
                        case 16:
                        case 18:
                        case 19:
                        case 20:
                        {
                            string message = CoreException.getMessage(7);
                            throw new SQLException(message);
                        }
                    }
                }
                else
                {
                    // For a literal, this skip plus the shared +2 step passes over the header and
                    // the text bytes.
                    pos += (sbyte)a[pos] - 45;
                }
                pos += 2;
            }
            pos = 0;
            // Example: "HH24:MI AM" counts 24 and 34 once each. The row {34, 35, 24} then totals
            // 2, so the mask is rejected, although each code on its own was allowed.
            while (pos < ldxpmxa.Length)
            {
                Int32 total = 0;
                Int32 index = 0;
                while (index < ldxpmxa[pos].Length)
                {
                    total += counts[ldxpmxa[pos][index]];
                    index++;
                }
                if (total > 1)
                {
                    string message = CoreException.getMessage(7);
                    throw new SQLException(message);
                }
                pos++;
            }
        }

        // Adds sdp months to date in place and returns the same array; the time bytes are not
        // touched. A day on its month's last day moves to the new month's last day, and a day past
        // the new month's length is cut to that length. Any other day is kept. Results beyond year
        // 9999 or before -4712 throw message 8.
        [LineNumberTable(new byte[]
        {
            28,
            145,
            130,
            132,
            132,
            172,
            132,
            109,
            150,
            146,
            100,
            230,
            69,
            111,
            150,
            210,
            223,
            5,
            107,
            148,
            101,
            191,
            5,
            147
        })]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        public byte[] ldxadm(byte[] date, Int32 sdp)
        {
            // For example, bytes 120 and 100 give (120-100)*100 + (100-100) = 2000.
            Int32 year = (date[0] - 100) * 100 + (date[1] - 100);
            Int32 newYear = year;
            Int32 month = date[2];
            Int32 day = date[3];
            // Works in total months counted as year*12 + month, so month 12 maps to a multiple of
            // 12. The branches below recover the year and a 1 to 12 month from that total.
            sdp += date[2] + newYear * 12;
            // Trace for 31 January 2000 plus 1. The total is 1 + 1 + 2000*12 = 24002, giving year
            // 2000 and month 2. Since 31 was January's last day, the day becomes 29, the length of
            // February in leap year 2000.
            if (sdp > 0)
            {
                if ((newYear = sdp / 12) > 9999)
                {
                    string message = CoreException.getMessage(8);
                    throw new SQLException(message);
                }
                sdp %= 12;
                if (sdp == 0)
                {
                    newYear += -1;
                    sdp = 12;
                }
            }
            else
            {
                // For a non-positive total, integer division truncates toward zero, so one is
                // subtracted from the year and 12 is added to the remainder to keep the month
                // positive.
                if ((newYear = sdp / 12 - 1) < -4712)
                {
                    string message = CoreException.getMessage(8);
                    throw new SQLException(message);
                }
                // For a total of -11, which is January of year -1, the year is -11/12 - 1 = -1 and
                // the month is -11 + 12 = 1. A total of 0 gives December of year -1.
                sdp = sdp % 12 + 12;
            }
            // Month lengths come from differences of ldxdom, with 29 used for February in a leap
            // year. The old month's length decides whether the date sits on a month end.
            Int32 lastDayOld = ((month != 2 || !ldxisl(year)) ? ldxdom[month + 1] - ldxdom[month] : 29);
            date[0] = (byte)(newYear / 100 + 100);
            date[1] = (byte)(newYear % 100 + 100);
            date[2] = (byte)sdp;
            Int32 lastDayNew = ((sdp != 2 || !ldxisl(newYear)) ? ldxdom[sdp + 1] - ldxdom[sdp] : 29);
            // 30 April plus one month gives 31 May, because 30 is April's last day. 30 March plus
            // one month stays 30 April, because 30 is neither March's last day nor beyond April's
            // length.
            date[3] = (byte)((day != lastDayOld && day <= lastDayNew) ? day : lastDayNew);
            return date;
        }

        // Adds sld days and stm seconds to the date in place and returns the array. Seconds are
        // folded into the time bytes first, carrying whole days into sld. Any day change then goes
        // through ldxctj and ldxjtc, so month, year and 1582 boundaries follow the same rules as
        // those two methods. A result before day 1 or after year 9999 throws message 8.
        [LineNumberTable(
            new byte[]
            {
                92,
                134,
                123,
                139,
                150,
                105,
                165,
                109,
                121,
                223,
                3,
                177,
                131,
                145,
                100,
                214,
                202,
                177,
                104,
                182
            })]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        public byte[] ldxads(byte[] dty, Int32 sld, Int32 stm)
        {
            if (stm != 0)
            {
                // The time bytes are stored plus 1, so 1, 1, 1 is midnight; the sum is seconds
                // since midnight plus stm. 23:59:59 plus one second gives 86400, which carries one
                // day and leaves 0.
                stm += (((dty[4] - 1) * 60 + (dty[5] - 1)) * 60 + (dty[6] - 1));
                sld += stm / 86400;
                stm %= 86400;
                // The C#-style remainder can be negative. Borrowing one day keeps the time of day
                // between 0 and 86399.
                if (stm < 0)
                {
                    stm += 86400;
                    sld += -1;
                }
                // Adding 1 back restores the stored form: 3661 seconds become 2, 2, 2, that is
                // 01:01:01.
                dty[4] = (byte)(stm / 3600 + 1);
                dty[5] = (byte)(stm % 3600 / 60 + 1);
                dty[6] = (byte)(stm % 3600 % 60 + 1);
            }
            Int32 year = (dty[0] - 100) * 100 + (dty[1] - 100);
            if (sld != 0)
            {
                // Adding -1 day to 1 January 2000 gives 2451545 - 1 = 2451544, which ldxjtc turns
                // into 31 December 1999.
                sld += ldxctj(year, dty[2], dty[3]);
                if (sld < 1)
                {
                    string message = CoreException.getMessage(8);
                    throw new SQLException(message);
                }
                dty = ldxjtc(sld, dty);
            }
            // Year bytes are re-read because ldxjtc may have changed them. Years past 9999 cannot
            // be stored.
            year = (dty[0] - 100) * 100 + (dty[1] - 100);
            if (year > 9999)
            {
                string message = CoreException.getMessage(8);
                throw new SQLException(message);
            }
            return dty;
        }

        [LineNumberTable(214)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public Int32 ldxchk(byte[] date)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(230)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte[] ldxdfd(Int32 dos, Int32 doaddp)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(246)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void ldxdtd(byte[] tdsin, Int32[] otim, Int32[] odat)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [LineNumberTable(270)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public string ldxdts(byte[] date, string format, string lan)
        {
            // Compiles the text mask with ldxsto and passes the compiled bytes, with the same
            // language string, to the ldxdts overload that takes a byte mask.
            return ldxdts(date, ldxsto(format, lan), lan);
        }

        [LineNumberTable(1327)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte[] ldxdyf(byte[] drb)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(1339)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void ldxftd(byte[] ftin, Int32[] odat, Int32[] ots)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(1350)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte[] ldxgdt()
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(1361)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte[] ldxldd(byte[] crb)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(1375)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte[] ldxnxd(byte[] drb, Int32 nxtnum)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(1389)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte[] ldxrnd(byte[] rounddate, string fmt)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(1403)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte[] ldxsbm(byte[] indate, byte[] badate)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(1417)]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public void ldxsub(byte[] beg, byte[] sub, Int32[] ms, Int32[] ds)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        // Parses str with a mask. The mask is compiled by ldxsto and checked by ldxsti, and each
        // element is rewritten as SimpleDateFormat pattern letters. The string is then parsed
        // non-leniently, and the resulting instant is converted through DATE.toBytes. Elements
        // with no mapping, such as RR, RRRR, J, SSSSS, RM, E, EE, FM, FX and the comma or signed
        // year forms, throw message 1. A string that does not match throws message 6.
        [LineNumberTable(
            new byte[]
            {
                165,
                105,
                98,
                98,
                98,
                98,
                107,
                98,
                98,
                98,
                98,
                103,
                167,
                170,
                136,
                197,
                136,
                106,
                138,
                223,
                160,
                83,
                214,
                214,
                214,
                105,
                165,
                107,
                41,
                232,
                69,
                107,
                41,
                232,
                69,
                107,
                41,
                232,
                71,
                214,
                214,
                105,
                105,
                165,
                107,
                41,
                232,
                69,
                107,
                41,
                232,
                70,
                105,
                165,
                107,
                41,
                232,
                69,
                105,
                165,
                105,
                165,
                214,
                105,
                165,
                105,
                165,
                105,
                165,
                105,
                165,
                246,
                69,
                105,
                197,
                105,
                165,
                182,
                103,
                140,
                133,
                105,
                145,
                101,
                101,
                206,
                145,
                101,
                133,
                229,
                71,
                106,
                105,
                104,
                107,
                132,
                185
            })]
        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        public byte[] ldxstd(string str, string format, string lan)
        {
            // Holds the pattern being built. A quoted literal takes its length plus two quote
            // characters.
            Char[] pattern = new Char[512];
            Int32 pos = 0;
            Int32 count = 0;
            ParsePosition position = new ParsePosition(0);
            // The no-argument constructor takes its symbols from the default locale, and those
            // symbols decide the month, weekday, meridian and era names that the input must
            // contain.
            SimpleDateFormat simpleDateFormat = new SimpleDateFormat();
            byte[] codes = ldxsto(format, lan);
            ldxsti(codes);
            Int32 length = codes.Length;
            while (pos < length)
            {
                // Each step reads one code and its flags. Here the flags matter only for literals,
                // where 1 marks quoted text; capitalisation, spell and ordinal bits are ignored.
                Int32 code = (sbyte)codes[pos++];
                Int32 flag = (sbyte)codes[pos++];
                switch (code)
                {
                    case 43:
                    case 44:
                    case 41:
                    case 40:
                    case 11:
                    case 12:
                    case 13:
                    case 38:
                    case 29:
                    case 28:
                    case 39:
                    case 42:
                    {
                        string message = CoreException.getMessage(1);
                        throw new SQLException(message);
                    }
                    // Each Y becomes one 'y', so YY becomes yy. Under SimpleDateFormat rules a
                    // two-digit yy value is placed in its century window rather than read as the
                    // literal year.
                    case 4:
                        pattern[count++] = 'y';
                        continue;
                    case 6:
                        for (Int32 i = 0; i < 2; i++)
                        {
                            pattern[count++] = 'y';
                        }
                        continue;
                    case 8:
                        for (Int32 i = 0; i < 3; i++)
                        {
                            pattern[count++] = 'y';
                        }
                        continue;
                    case 10:
                        for (Int32 i = 0; i < 4; i++)
                        {
                            pattern[count++] = 'y';
                        }
                        continue;
                    case 17:
                        pattern[count++] = 'M';
                        pattern[count++] = 'M';
                        continue;
                    case 31:
                        for (Int32 i = 0; i < 3; i++)
                        {
                            pattern[count++] = 'M';
                        }
                        continue;
                    case 30:
                        for (Int32 i = 0; i < 4; i++)
                        {
                            pattern[count++] = 'M';
                        }
                        continue;
                    // D and DY both become E, while DAY becomes EEEE. DD becomes d, the day of the
                    // month, and DDD becomes D, the day of the year.
                    case 21:
                    case 33:
                        pattern[count++] = 'E';
                        continue;
                    case 32:
                        for (Int32 i = 0; i < 4; i++)
                        {
                            pattern[count++] = 'E';
                        }
                        continue;
                    case 22:
                        pattern[count++] = 'd';
                        continue;
                    case 23:
                        pattern[count++] = 'D';
                        continue;
                    // HH and HH12 share code 25 and become h, the 1 to 12 hour; HH24 becomes H,
                    // the 0 to 23 hour.
                    case 25:
                        pattern[count++] = 'h';
                        continue;
                    case 24:
                        pattern[count++] = 'H';
                        continue;
                    case 26:
                        pattern[count++] = 'm';
                        continue;
                    case 27:
                        pattern[count++] = 's';
                        continue;
                    // Both meridian codes become a and both era codes become G, so dotted and
                    // undotted spellings in the mask parse the same way.
                    case 34:
                    case 35:
                        pattern[count++] = 'a';
                        continue;
                    case 36:
                    case 37:
                        pattern[count++] = 'G';
                        continue;
                }
                // Only literal elements reach this point, with code 45 or above. Their text
                // follows in codes, and pos is moved past it in both branches.
                Int32 literalLength = code - 45;
                string text = String.newhelper(codes, pos, literalLength);
                // Quoted literals are wrapped in single quotes so SimpleDateFormat treats them as
                // text. Other literal characters are copied as-is and may be read as pattern
                // letters.
                if (flag == 1)
                {
                    pattern[count++] = '\'';
                    ByteCodeHelper.arraycopy_primitive_2(String.instancehelper_toCharArray(text), 0, pattern, count, literalLength);
                    count += literalLength;
                    pos += literalLength;
                    pattern[count++] = '\'';
                }
                else
                {
                    ByteCodeHelper.arraycopy_primitive_2(String.instancehelper_toCharArray(text), 0, pattern, count, literalLength);
                    count += literalLength;
                    pos += literalLength;
                }
            }
            string text2 = String.newhelper(pattern, 0, count);
            simpleDateFormat.applyPattern(text2);
            ((DateFormat)simpleDateFormat).setLenient(false);
            Date date = simpleDateFormat.parse(str, position);
            // A null result means the string did not match the pattern.
            if (date != null)
            {
                // getTime gives milliseconds since the epoch, which are wrapped in a Timestamp for
                // DATE.toBytes.
                return DATE.toBytes(new Timestamp(date.getTime()));
            }
            string failure = CoreException.getMessage(6);
            throw new SQLException(failure);
        }

        [Throws(new[]
        {
            "java.sql.SQLException"
        })]
        [LineNumberTable(1691)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public byte[] ldxtrn(byte[] trin, string lan)
        {
            string message = CoreException.getMessage(1);
            throw new SQLException(message);
        }

        [LineNumberTable(
            new byte[]
            {
                167,
                107,
                255,
                164,
                68,
                120,
                255,
                160,
                199,
                127,
                255,
                160,
                162,
                119,
                255,
                160,
                90,
                94,
                255,
                89,
                73,
                255,
                0,
                75,
                244,
                69,
                255,
                42,
                71,
                255,
                12,
                73
            })]
        static LdxLibThin()
        {
            // ldxfda is the keyword table, sorted by first letter and then with longer forms after
            // their prefixes, and ending with a '\0' sentinel. ldxfdc gives the format code of
            // each entry at the same index.
            ldxfda = new[]
            {
                new []
                {
                    'A',
                    '.',
                    'D',
                    '.'
                },

                new []
                {
                    'A',
                    '.',
                    'M',
                    '.'
                },

                new []
                {
                    'A',
                    'D'
                },

                new []
                {
                    'A',
                    'M'
                },

                new []
                {
                    'B',
                    '.',
                    'C',
                    '.'
                },

                new []
                {
                    'B',
                    'C'
                },

                new []
                {
                    'C',
                    'C'
                },

                new []
                {
                    'D'
                },

                new []
                {
                    'D',
                    'A',
                    'Y'
                },

                new []
                {
                    'D',
                    'D'
                },

                new []
                {
                    'D',
                    'D',
                    'D'
                },

                new []
                {
                    'D',
                    'Y'
                },

                new []
                {
                    'E'
                },

                new []
                {
                    'E',
                    'E'
                },

                new []
                {
                    'F',
                    'M'
                },

                new []
                {
                    'F',
                    'X'
                },

                new []
                {
                    'H',
                    'H'
                },

                new []
                {
                    'H',
                    'H',
                    '1',
                    '2'
                },

                new []
                {
                    'H',
                    'H',
                    '2',
                    '4'
                },

                new []
                {
                    'I'
                },

                new []
                {
                    'I',
                    'W'
                },

                new []
                {
                    'I',
                    'Y'
                },

                new []
                {
                    'I',
                    'Y',
                    'Y'
                },

                new []
                {
                    'I',
                    'Y',
                    'Y',
                    'Y'
                },

                new []
                {
                    'J'
                },

                new []
                {
                    'M',
                    'I'
                },

                new []
                {
                    'M',
                    'M'
                },

                new []
                {
                    'M',
                    'O',
                    'N'
                },

                new []
                {
                    'M',
                    'O',
                    'N',
                    'T',
                    'H'
                },

                new []
                {
                    'P',
                    '.',
                    'M',
                    '.'
                },

                new []
                {
                    'P',
                    'M'
                },

                new []
                {
                    'Q'
                },

                new []
                {
                    'R',
                    'M'
                },

                new []
                {
                    'R',
                    'R'
                },

                new []
                {
                    'R',
                    'R',
                    'R',
                    'R'
                },

                new []
                {
                    'S',
                    'C',
                    'C'
                },

                new []
                {
                    'S',
                    'S'
                },

                new []
                {
                    'S',
                    'S',
                    'S',
                    'S',
                    'S'
                },

                new []
                {
                    'S',
                    'Y',
                    ',',
                    'Y',
                    'Y',
                    'Y'
                },

                new []
                {
                    'S',
                    'Y',
                    'E',
                    'A',
                    'R'
                },

                new []
                {
                    'S',
                    'Y',
                    'Y',
                    'Y',
                    'Y'
                },

                new []
                {
                    'W'
                },

                new []
                {
                    'W',
                    'W'
                },

                new []
                {
                    'Y'
                },

                new []
                {
                    'Y',
                    ',',
                    'Y',
                    'Y',
                    'Y'
                },

                new []
                {
                    'Y',
                    'E',
                    'A',
                    'R'
                },

                new []
                {
                    'Y',
                    'Y'
                },

                new []
                {
                    'Y',
                    'Y',
                    'Y'
                },

                new []
                {
                    'Y',
                    'Y',
                    'Y',
                    'Y'
                },

                new[]
                {
                    '\0'
                }
            };
            ldxfdc = new byte[]
            {
                37,
                35,
                36,
                34,
                37,
                36,
                1,
                21,
                32,
                22,
                23,
                33,
                43,
                44,
                39,
                42,
                25,
                25,
                24,
                3,
                18,
                5,
                7,
                9,
                29,
                26,
                17,
                31,
                30,
                35,
                34,
                16,
                38,
                40,
                41,
                2,
                27,
                28,
                13,
                15,
                12,
                20,
                19,
                4,
                11,
                14,
                6,
                8,
                10,
                0
            };
            // ldxfcdlen is indexed by format code. Bit 128 marks codes that take no SP/TH suffix.
            ldxfcdlen = new byte[]
            {
                0,
                2,
                35,
                1,
                1,
                2,
                2,
                3,
                3,
                4,
                4,
                21,
                37,
                54,
                196,
                229,
                1,
                2,
                2,
                2,
                1,
                1,
                2,
                3,
                2,
                2,
                2,
                2,
                5,
                7,
                128,
                128,
                128,
                128,
                194,
                196,
                194,
                196,
                132,
                0,
                2,
                4,
                0,
                143,
                158,
                128,
                128
            };
            // The MinValue entries are the letters G, K, L, N, O, T, U, V, X and Z, which start no
            // keyword in ldxfda.
            ldxfdi = new[]
            {
                0,
                4,
                6,
                7,
                12,
                14,
                Int32.MinValue,
                16,
                19,
                24,
                Int32.MinValue,
                Int32.MinValue,
                25,
                Int32.MinValue,
                Int32.MinValue,
                29,
                31,
                32,
                35,
                Int32.MinValue,
                Int32.MinValue,
                Int32.MinValue,
                41,
                Int32.MinValue,
                43,
                Int32.MinValue
            };
            ldxfdx = new[]
            {
                new []
                {
                    'S',
                    'P'
                },

                new []
                {
                    'S',
                    'P',
                    'T',
                    'H'
                },

                new []
                {
                    'T',
                    'H'
                },

                new []
                {
                    'T',
                    'H',
                    'S',
                    'P'
                },

                new[]
                {
                    '\0'
                }
            };
            // Flag bits per suffix, in ldxfdx order: SP gives 2, SPTH 3, TH 1 and THSP 3, and the
            // closing entry gives 0.
            ldxfdxc = new byte[]
            {
                2,
                3,
                1,
                3,
                0
            };
            // The result for an empty mask: a single element with code 0 and flag 16.
            NULLFMT = new byte[]
            {
                0,
                16
            };
            // Held in the compiled layout that ldxsto produces: (code, flags) pairs, and literal
            // headers followed by their text bytes.
            DEFAULT_FORMAT = new byte[]
            {
                22,
                24,
                46,
                4,
                47,
                31,
                24,
                46,
                4,
                47,
                10,
                24
            };
            ldxpaa = new []
            {
                "A.D.",
                "A.M.",
                "B.C.",
                "P.M."
            };
            // Cumulative days before each month, indexed 1 to 12 for a common year. Index 13 is
            // 365, so ldxdom[m+1] - ldxdom[m] gives month m's length.
            ldxdom = new []
            {
                0,
                0,
                31,
                59,
                90,
                120,
                151,
                181,
                212,
                243,
                273,
                304,
                334,
                365
            };
        }
    }
}
