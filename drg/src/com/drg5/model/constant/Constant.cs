/*
 * Holds the fixed values that other grouping code compares against: single flag characters, short
 * digit strings, integer thresholds, bit-valued warning codes, sequential error codes, and long
 * runs of code strings gathered into regions. Nothing here runs, and nothing holds per-call state.
 * Apart from two static char arrays, every member is a compile-time const, so each reader has the
 * literal compiled into its own code and sees a change here only after it is rebuilt. The string
 * codes are zero-padded text, and comparing them as strings keeps leading zeros that a numeric
 * parse would drop.
 */
using System;
using System.Collections.Concurrent;
using java.lang;
using java.text;
using java.util;

namespace com.drg5.model.constant {
    /// <summary>
    /// Derives from java.lang.Object and declares no constructor, so C# supplies a public
    /// parameterless one. Instances carry no fields of their own. Every member is reached through
    /// the type name, as in Constant.DC_0101, and needs no instance.
    /// </summary>
    public class Constant : java.lang.Object {

        public const string nullStr = "";

        /// <summary>
        /// Held as char, not string. Comparing one of these with a string field needs a conversion
        /// first. Char comparison is by code point, so the lowercase letter 'y' does not equal Y.
        /// </summary>
        public const char Y = 'Y';
        public const char N = 'N';

        /// <summary>
        /// B holds the same letter as the string TWOSEX but has a different type. Constant.B ==
        /// Constant.TWOSEX does not compile, because C# defines no == between char and string; one
        /// side has to be converted first, for example with B.ToString().
        /// </summary>
        public const char B = 'B';
        public const char M = 'M';
        public const char F = 'F';
        public const char C = 'C';
        /// <summary>
        /// c0 is the digit character '0', code point 48, not the integer zero. In arithmetic it
        /// counts as 48, so a digit char minus c0 gives that digit's numeric value: '7' - c0 = 55 -
        /// 48 = 7.
        /// </summary>
        public const char c0 = '0';

        /// <summary>
        /// These digit strings line up with other codes in this class. str265 has the same text as
        /// ERR_265. str28 matches the first two characters of the PDC_28 codes, so
        /// Constant.PDC_28PB.StartsWith(Constant.str28) is true. str15, str24 and str25 likewise
        /// match the starts of AX_15BX, AX_24PBX and AX_25BX.
        /// </summary>
        public const string str00 = "00";
        public const string str15 = "15";
        public const string str24 = "24";
        public const string str25 = "25";
        public const string str28 = "28";
        public const string str265 = "265";

        /// <summary>
        /// sixHrs is exactly three times twoHrs (360 = 3 × 120). Neither name carries a unit in
        /// code, so the value being compared against has to be expressed in the same unit as these
        /// numbers.
        /// </summary>
        public const int twoHrs = 120;
        public const int sixHrs = 360;
        /// <summary>
        /// Four doubles whose names carry no unit. const3 is four times const4 (0.0096 = 4 ×
        /// 0.0024), and the four add up to 0.0718. Decimal fractions like 0.0481 have no exact
        /// binary double form, so products built from them should be compared within a tolerance,
        /// not with ==.
        /// </summary>
        public const double const1 = 0.0481;
        public const double const2 = 0.0117;
        public const double const3 = 0.0096;
        public const double const4 = 0.0024;

        /// <summary>
        /// The four PCCL_ values are the single digits 0 to 3 in string form. Because each is one
        /// character, ordinal string order agrees with numeric order here ("1" sorts before "3").
        /// That would stop holding if a two-digit value were added, since "10" sorts before "2".
        /// </summary>
        public const string PCCL_0 = "0";
        public const string PCCL_1 = "1";
        public const string PCCL_2 = "2";
        public const string PCCL_3 = "3";

        /// <summary>
        /// Zero-padded two-digit strings. "08" does not equal "8" under string equality, so a value
        /// read without the padding matches neither MDC08 nor MDC14.
        /// </summary>
        public const string MDC08 = "08";
        public const string MDC14 = "14";

        /// <summary>
        /// Nine single-digit strings, "1" to "9", one per DISCHT name. No entry holds "0", so an
        /// input of "0", or of any two-character text, matches none of them.
        /// </summary>
        public const string DISCHT1 = "1";
        public const string DISCHT2 = "2";
        public const string DISCHT3 = "3";
        public const string DISCHT4 = "4";
        public const string DISCHT5 = "5";
        public const string DISCHT6 = "6";
        public const string DISCHT7 = "7";
        public const string DISCHT8 = "8";
        public const string DISCHT9 = "9";

        /// <summary>
        /// Integer thresholds of 21 and 28. days28 has the same digits as str28 but is an int, so
        /// the two cannot be compared with each other without a conversion.
        /// </summary>
        public const int days21 = 21;
        public const int days28 = 28;

        /// <summary>
        /// Integer boundaries in ascending order from 0 to 124. Adjacent pairs let a range be
        /// written either way for whole numbers: x &gt; year64 and x &gt;= year65 select the same
        /// values. youngerAge and youngerAge2 at the end of the file equal year14 and year17.
        /// </summary>
        public const int year0 = 0;
        public const int year9 = 9;
        public const int year11 = 11;
        public const int year14 = 14;
        public const int year17 = 17;
        public const int year59 = 59;
        public const int year64 = 64;
        public const int year65 = 65;
        public const int year124 = 124;

        /// <summary>
        /// Each value is one below a round figure (1000, 1500, 2500). For integer input, x &lt;=
        /// admWt999 is the same test as x &lt; 1000. For a non-integer input such as 999.5 the two
        /// tests give different answers.
        /// </summary>
        public const int admWt999 = 999;
        public const int admWt1499 = 1499;
        public const int admWt2499 = 2499;

        /// <summary>
        /// Each warning value is a single power of two, so several can share one int through | and
        /// be tested with &amp;. For example, W_INVALID_SDX | W_INVALID_SDX_SEX = 1 | 4 = 5, and 5
        /// &amp; W_INVALID_SDX_DATE = 0 shows the date bit is not set. W_INVALID_PROC and
        /// W_DUPLICATE_PROC both equal 8, so setting either one sets the same bit.
        /// </summary>
        public const int W_INVALID_PROC = 8/*2 ^ 3*/;
        public const int W_DUPLICATE_PROC = 8/*2 ^ 3*/;
        /// <summary>
        /// 16 is two to the fourth power and sits between the shared 8 bit and the 32 bit. None of
        /// the warning values shown here uses 64, the bit for two to the sixth.
        /// </summary>
        public const int W_CONFLICT_PROC_SEX = 16;
        public const int W_INVALID_SDX = 1/*2 ^ 0*/;
        public const int W_INVALID_SDX_DATE = 2/*2 ^ 1*/;
        public const int W_INVALID_SDX_SEX = 4/*2 ^ 2*/;
        /// <summary>
        /// W_INVALID_AGE, W_INVALID_DOB and W_INVALID_SEX all equal 32. Any of the three sets the
        /// same bit, and a test of value &amp; 32 is true whichever of them was set.
        /// </summary>
        public const int W_INVALID_AGE = 32/*2 ^ 5*/;
        public const int W_INVALID_DOB = 32/*2 ^ 5*/;
        public const int W_INVALID_SEX = 32/*2 ^ 5*/;
        /// <summary>
        /// The top three warning bits, 128, 256 and 512, are distinct, so a value carrying all
        /// three is 896. With every distinct warning value set, the total is 1 + 2 + 4 + 8 + 16 +
        /// 32 + 128 + 256 + 512 = 959.
        /// </summary>
        public const int W_INVALID_DSCT = 128/*2 ^ 7*/;
        public const int W_INVALID_ADM_DATE = 256/*2 ^ 8*/;
        public const int W_INVALID_DSC_DATE = 512/*2 ^ 9*/;

        /// <summary>
        /// Error codes count up from 1 to 10 instead of doubling, so each number names a single
        /// error. They cannot be combined like the warnings: E_NO_PDX | E_INVALID_PDX = 1 | 2 = 3,
        /// which is E_UNACCEPT_PDX. No error code is 0, so 0 differs from every code.
        /// </summary>
        public const int E_NO_PDX = 1;
        public const int E_INVALID_PDX = 2;
        public const int E_UNACCEPT_PDX = 3;
        public const int E_INVALID_PDX_AGE = 4;
        public const int E_INVALID_PDX_SEX = 5;
        public const int E_ERROR_AGE = 6;
        public const int E_UNGROUP_SEX = 7;
        public const int E_UNGROUP_DISCHT = 8;
        public const int E_ERROR_LOS = 9;
        public const int E_UNGROUP_ADMW = 10;

        /// <summary>
        /// Same text as str265. Two string consts with equal content compare equal with both == and
        /// Equals, so either name can be used in a comparison.
        /// </summary>
        public const string ERR_265 = "265";
        /// <summary>
        /// The four longer ERR codes are five characters long, start with the text of ERR_265, and
        /// end in 9, like most DRG_ values. Under ordinal comparison, DRG_26529 falls between
        /// ERR_26519 and ERR_26539.
        /// </summary>
        public const string ERR_26509 = "26509";
        public const string ERR_26519 = "26519";
        public const string ERR_26539 = "26539";
        public const string ERR_26549 = "26549";

        /// <summary>
        /// Bounds for a character range check. 'A' (65) to 'Z' (90) covers the 26 uppercase ASCII
        /// letters. Comparison is by code point, so lowercase letters fall outside the range: 'a'
        /// is 97, above 'Z'.
        /// </summary>
        public const char ICD10_FISRT_CHAR = 'A';
        public const char ICD10_LAST_CHAR = 'Z';

        /// <summary>
        /// A static array, not a const, because C# allows no const arrays. The array is built once
        /// when the type initializes, and every reader shares that one instance, so a write to any
        /// element is seen by all later reads. All four letters lie inside the ICD10_FISRT_CHAR to
        /// ICD10_LAST_CHAR range.
        /// </summary>
        public static char[] ICD10_FORBIDDEN_CHAR = new char[]{'V','W','X','Y'};

        /// <summary>
        /// A one-character string holding the same letter as char B. Being a string, it compares
        /// directly with other string fields such as the PCCL_ or DISCHT values.
        /// </summary>
        public const string TWOSEX = "B";

        /// <summary>
        /// 54 falls between year17 and year59 and equals none of the year constants.
        /// </summary>
        public const int olderAge = 54;

        #region PDC///

        /// <summary>
        /// The PDC_ strings follow one pattern: a leading number, then either a single letter or
        /// 'P' (in places 'Q') plus a letter, and the names repeat their values. This first run,
        /// 1PA to 1PL, has no 1PI, so an input of "1PI" matches no named code.
        /// </summary>
        public const string PDC_1PA = "1PA";
        public const string PDC_1PB = "1PB";
        public const string PDC_1PC = "1PC";
        public const string PDC_1PD = "1PD";
        public const string PDC_1PE = "1PE";
        public const string PDC_1PF = "1PF";
        public const string PDC_1PG = "1PG";
        public const string PDC_1PH = "1PH";
        public const string PDC_1PJ = "1PJ";
        public const string PDC_1PK = "1PK";
        public const string PDC_1PL = "1PL";
        /// <summary>
        /// The plain-letter run for prefix 1 goes from 1A to 1V and has neither 1I nor 1O.
        /// </summary>
        public const string PDC_1A = "1A";
        public const string PDC_1B = "1B";
        public const string PDC_1C = "1C";
        public const string PDC_1D = "1D";
        public const string PDC_1E = "1E";
        public const string PDC_1F = "1F";
        public const string PDC_1G = "1G";
        public const string PDC_1H = "1H";
        public const string PDC_1J = "1J";
        public const string PDC_1K = "1K";
        public const string PDC_1L = "1L";
        public const string PDC_1M = "1M";
        public const string PDC_1N = "1N";
        public const string PDC_1P = "1P";
        public const string PDC_1Q = "1Q";
        public const string PDC_1R = "1R";
        public const string PDC_1S = "1S";
        public const string PDC_1T = "1T";
        public const string PDC_1U = "1U";
        public const string PDC_1V = "1V";
        public const string PDC_2PA = "2PA";
        public const string PDC_2PB = "2PB";
        public const string PDC_2PC = "2PC";
        public const string PDC_2PD = "2PD";
        public const string PDC_2PE = "2PE";
        public const string PDC_2PF = "2PF";
        public const string PDC_2PG = "2PG";
        public const string PDC_2PH = "2PH";
        public const string PDC_2PI = "2PI";
        public const string PDC_2PJ = "2PJ";
        public const string PDC_2PK = "2PK";
        public const string PDC_2PL = "2PL";
        public const string PDC_2PM = "2PM";
        public const string PDC_2PN = "2PN";
        public const string PDC_2PO = "2PO";
        public const string PDC_2PP = "2PP";
        public const string PDC_2PQ = "2PQ";
        public const string PDC_2PR = "2PR";
        public const string PDC_2PS = "2PS";
        public const string PDC_2PT = "2PT";
        public const string PDC_2PU = "2PU";
        public const string PDC_2PV = "2PV";
        public const string PDC_2PW = "2PW";
        public const string PDC_2PX = "2PX";
        public const string PDC_2PY = "2PY";
        public const string PDC_2PZ = "2PZ";
        /// <summary>
        /// 2A to 2Z is also complete, with 26 values including 2I and 2O.
        /// </summary>
        public const string PDC_2A = "2A";
        public const string PDC_2B = "2B";
        public const string PDC_2C = "2C";
        public const string PDC_2D = "2D";
        public const string PDC_2E = "2E";
        public const string PDC_2F = "2F";
        public const string PDC_2G = "2G";
        public const string PDC_2H = "2H";
        public const string PDC_2I = "2I";
        public const string PDC_2J = "2J";
        public const string PDC_2K = "2K";
        public const string PDC_2L = "2L";
        public const string PDC_2M = "2M";
        public const string PDC_2N = "2N";
        public const string PDC_2O = "2O";
        public const string PDC_2P = "2P";
        public const string PDC_2Q = "2Q";
        public const string PDC_2R = "2R";
        public const string PDC_2S = "2S";
        public const string PDC_2T = "2T";
        public const string PDC_2U = "2U";
        public const string PDC_2V = "2V";
        public const string PDC_2W = "2W";
        public const string PDC_2X = "2X";
        public const string PDC_2Y = "2Y";
        public const string PDC_2Z = "2Z";
        /// <summary>
        /// Prefix 0 has only a P run, 0PA to 0PZ with all 26 letters, and no plain-letter codes.
        /// AX_0BX to AX_0EX further down have plain forms with no PDC counterpart.
        /// </summary>
        public const string PDC_0PA = "0PA";
        public const string PDC_0PB = "0PB";
        public const string PDC_0PC = "0PC";
        public const string PDC_0PD = "0PD";
        public const string PDC_0PE = "0PE";
        public const string PDC_0PF = "0PF";
        public const string PDC_0PG = "0PG";
        public const string PDC_0PH = "0PH";
        public const string PDC_0PI = "0PI";
        public const string PDC_0PJ = "0PJ";
        public const string PDC_0PK = "0PK";
        public const string PDC_0PL = "0PL";
        public const string PDC_0PM = "0PM";
        public const string PDC_0PN = "0PN";
        public const string PDC_0PO = "0PO";
        public const string PDC_0PP = "0PP";
        public const string PDC_0PQ = "0PQ";
        public const string PDC_0PR = "0PR";
        public const string PDC_0PS = "0PS";
        public const string PDC_0PT = "0PT";
        public const string PDC_0PU = "0PU";
        public const string PDC_0PV = "0PV";
        public const string PDC_0PW = "0PW";
        public const string PDC_0PX = "0PX";
        public const string PDC_0PY = "0PY";
        public const string PDC_0PZ = "0PZ";
        /// <summary>
        /// 3PA to 3PZ is complete. The plain run that follows is short and stops at 3H.
        /// </summary>
        public const string PDC_3PA = "3PA";
        public const string PDC_3PB = "3PB";
        public const string PDC_3PC = "3PC";
        public const string PDC_3PD = "3PD";
        public const string PDC_3PE = "3PE";
        public const string PDC_3PF = "3PF";
        public const string PDC_3PG = "3PG";
        public const string PDC_3PH = "3PH";
        public const string PDC_3PI = "3PI";
        public const string PDC_3PJ = "3PJ";
        public const string PDC_3PK = "3PK";
        public const string PDC_3PL = "3PL";
        public const string PDC_3PM = "3PM";
        public const string PDC_3PN = "3PN";
        public const string PDC_3PO = "3PO";
        public const string PDC_3PP = "3PP";
        public const string PDC_3PQ = "3PQ";
        public const string PDC_3PR = "3PR";
        public const string PDC_3PS = "3PS";
        public const string PDC_3PT = "3PT";
        public const string PDC_3PU = "3PU";
        public const string PDC_3PV = "3PV";
        public const string PDC_3PW = "3PW";
        public const string PDC_3PX = "3PX";
        public const string PDC_3PY = "3PY";
        public const string PDC_3PZ = "3PZ";
        public const string PDC_3A = "3A";
        public const string PDC_3B = "3B";
        public const string PDC_3C = "3C";
        public const string PDC_3D = "3D";
        public const string PDC_3E = "3E";
        public const string PDC_3F = "3F";
        public const string PDC_3G = "3G";
        public const string PDC_3H = "3H";
        /// <summary>
        /// For prefix 4 the plain run 4A to 4Z comes before the P run, the reverse of prefixes 1 to
        /// 3. Declaration order has no effect on const values or on lookups by name.
        /// </summary>
        public const string PDC_4A = "4A";
        public const string PDC_4B = "4B";
        public const string PDC_4C = "4C";
        public const string PDC_4D = "4D";
        public const string PDC_4E = "4E";
        public const string PDC_4F = "4F";
        public const string PDC_4G = "4G";
        public const string PDC_4H = "4H";
        public const string PDC_4I = "4I";
        public const string PDC_4J = "4J";
        public const string PDC_4K = "4K";
        public const string PDC_4L = "4L";
        public const string PDC_4M = "4M";
        public const string PDC_4N = "4N";
        public const string PDC_4O = "4O";
        public const string PDC_4P = "4P";
        public const string PDC_4Q = "4Q";
        public const string PDC_4R = "4R";
        public const string PDC_4S = "4S";
        public const string PDC_4T = "4T";
        public const string PDC_4U = "4U";
        public const string PDC_4V = "4V";
        public const string PDC_4W = "4W";
        public const string PDC_4X = "4X";
        public const string PDC_4Y = "4Y";
        public const string PDC_4Z = "4Z";
        /// <summary>
        /// 4PA to 4PZ is complete, so prefix 4 has 52 codes in all.
        /// </summary>
        public const string PDC_4PA = "4PA";
        public const string PDC_4PB = "4PB";
        public const string PDC_4PC = "4PC";
        public const string PDC_4PD = "4PD";
        public const string PDC_4PE = "4PE";
        public const string PDC_4PF = "4PF";
        public const string PDC_4PG = "4PG";
        public const string PDC_4PH = "4PH";
        public const string PDC_4PI = "4PI";
        public const string PDC_4PJ = "4PJ";
        public const string PDC_4PK = "4PK";
        public const string PDC_4PL = "4PL";
        public const string PDC_4PM = "4PM";
        public const string PDC_4PN = "4PN";
        public const string PDC_4PO = "4PO";
        public const string PDC_4PP = "4PP";
        public const string PDC_4PQ = "4PQ";
        public const string PDC_4PR = "4PR";
        public const string PDC_4PS = "4PS";
        public const string PDC_4PT = "4PT";
        public const string PDC_4PU = "4PU";
        public const string PDC_4PV = "4PV";
        public const string PDC_4PW = "4PW";
        public const string PDC_4PX = "4PX";
        public const string PDC_4PY = "4PY";
        public const string PDC_4PZ = "4PZ";
        /// <summary>
        /// Prefixes 5 and 6 each have a full plain run, 5A to 5Z and 6A to 6Z, and a full P run,
        /// for 52 codes apiece.
        /// </summary>
        public const string PDC_5A = "5A";
        public const string PDC_5B = "5B";
        public const string PDC_5C = "5C";
        public const string PDC_5D = "5D";
        public const string PDC_5E = "5E";
        public const string PDC_5F = "5F";
        public const string PDC_5G = "5G";
        public const string PDC_5H = "5H";
        public const string PDC_5I = "5I";
        public const string PDC_5J = "5J";
        public const string PDC_5K = "5K";
        public const string PDC_5L = "5L";
        public const string PDC_5M = "5M";
        public const string PDC_5N = "5N";
        public const string PDC_5O = "5O";
        public const string PDC_5P = "5P";
        public const string PDC_5Q = "5Q";
        public const string PDC_5R = "5R";
        public const string PDC_5S = "5S";
        public const string PDC_5T = "5T";
        public const string PDC_5U = "5U";
        public const string PDC_5V = "5V";
        public const string PDC_5W = "5W";
        public const string PDC_5X = "5X";
        public const string PDC_5Y = "5Y";
        public const string PDC_5Z = "5Z";
        public const string PDC_5PA = "5PA";
        public const string PDC_5PB = "5PB";
        public const string PDC_5PC = "5PC";
        public const string PDC_5PD = "5PD";
        public const string PDC_5PE = "5PE";
        public const string PDC_5PF = "5PF";
        public const string PDC_5PG = "5PG";
        public const string PDC_5PH = "5PH";
        public const string PDC_5PI = "5PI";
        public const string PDC_5PJ = "5PJ";
        public const string PDC_5PK = "5PK";
        public const string PDC_5PL = "5PL";
        public const string PDC_5PM = "5PM";
        public const string PDC_5PN = "5PN";
        public const string PDC_5PO = "5PO";
        public const string PDC_5PP = "5PP";
        public const string PDC_5PQ = "5PQ";
        public const string PDC_5PR = "5PR";
        public const string PDC_5PS = "5PS";
        public const string PDC_5PT = "5PT";
        public const string PDC_5PU = "5PU";
        public const string PDC_5PV = "5PV";
        public const string PDC_5PW = "5PW";
        public const string PDC_5PX = "5PX";
        public const string PDC_5PY = "5PY";
        public const string PDC_5PZ = "5PZ";
        public const string PDC_6A = "6A";
        public const string PDC_6B = "6B";
        public const string PDC_6C = "6C";
        public const string PDC_6D = "6D";
        public const string PDC_6E = "6E";
        public const string PDC_6F = "6F";
        public const string PDC_6G = "6G";
        public const string PDC_6H = "6H";
        public const string PDC_6I = "6I";
        public const string PDC_6J = "6J";
        public const string PDC_6K = "6K";
        public const string PDC_6L = "6L";
        public const string PDC_6M = "6M";
        public const string PDC_6N = "6N";
        public const string PDC_6O = "6O";
        public const string PDC_6P = "6P";
        public const string PDC_6Q = "6Q";
        public const string PDC_6R = "6R";
        public const string PDC_6S = "6S";
        public const string PDC_6T = "6T";
        public const string PDC_6U = "6U";
        public const string PDC_6V = "6V";
        public const string PDC_6W = "6W";
        public const string PDC_6X = "6X";
        public const string PDC_6Y = "6Y";
        public const string PDC_6Z = "6Z";
        public const string PDC_6PA = "6PA";
        public const string PDC_6PB = "6PB";
        public const string PDC_6PC = "6PC";
        public const string PDC_6PD = "6PD";
        public const string PDC_6PE = "6PE";
        public const string PDC_6PF = "6PF";
        public const string PDC_6PG = "6PG";
        public const string PDC_6PH = "6PH";
        public const string PDC_6PI = "6PI";
        public const string PDC_6PJ = "6PJ";
        public const string PDC_6PK = "6PK";
        public const string PDC_6PL = "6PL";
        public const string PDC_6PM = "6PM";
        public const string PDC_6PN = "6PN";
        public const string PDC_6PO = "6PO";
        public const string PDC_6PP = "6PP";
        public const string PDC_6PQ = "6PQ";
        public const string PDC_6PR = "6PR";
        public const string PDC_6PS = "6PS";
        public const string PDC_6PT = "6PT";
        public const string PDC_6PU = "6PU";
        public const string PDC_6PV = "6PV";
        public const string PDC_6PW = "6PW";
        public const string PDC_6PX = "6PX";
        public const string PDC_6PY = "6PY";
        public const string PDC_6PZ = "6PZ";
        /// <summary>
        /// Prefix 7 is short: 7A to 7E and then 7PA to 7PH.
        /// </summary>
        public const string PDC_7A = "7A";
        public const string PDC_7B = "7B";
        public const string PDC_7C = "7C";
        public const string PDC_7D = "7D";
        public const string PDC_7E = "7E";
        public const string PDC_7PA = "7PA";
        public const string PDC_7PB = "7PB";
        public const string PDC_7PC = "7PC";
        public const string PDC_7PD = "7PD";
        public const string PDC_7PE = "7PE";
        public const string PDC_7PF = "7PF";
        public const string PDC_7PG = "7PG";
        public const string PDC_7PH = "7PH";
        /// <summary>
        /// This run uses Q where other runs use P. AX_8QA, AX_8QB and AX_8QC further down hold the
        /// same text as the first three codes here, so PDC_8QA == AX_8QA is true.
        /// </summary>
        public const string PDC_8QA = "8QA";
        public const string PDC_8QB = "8QB";
        public const string PDC_8QC = "8QC";
        public const string PDC_8QD = "8QD";
        public const string PDC_8QE = "8QE";
        public const string PDC_8QF = "8QF";
        /// <summary>
        /// 8PA to 8PZ and 8A to 8Z are both complete runs of 26.
        /// </summary>
        public const string PDC_8PA = "8PA";
        public const string PDC_8PB = "8PB";
        public const string PDC_8PC = "8PC";
        public const string PDC_8PD = "8PD";
        public const string PDC_8PE = "8PE";
        public const string PDC_8PF = "8PF";
        public const string PDC_8PG = "8PG";
        public const string PDC_8PH = "8PH";
        public const string PDC_8PI = "8PI";
        public const string PDC_8PJ = "8PJ";
        public const string PDC_8PK = "8PK";
        public const string PDC_8PL = "8PL";
        public const string PDC_8PM = "8PM";
        public const string PDC_8PN = "8PN";
        public const string PDC_8PO = "8PO";
        public const string PDC_8PP = "8PP";
        public const string PDC_8PQ = "8PQ";
        public const string PDC_8PR = "8PR";
        public const string PDC_8PS = "8PS";
        public const string PDC_8PT = "8PT";
        public const string PDC_8PU = "8PU";
        public const string PDC_8PV = "8PV";
        public const string PDC_8PW = "8PW";
        public const string PDC_8PX = "8PX";
        public const string PDC_8PY = "8PY";
        public const string PDC_8PZ = "8PZ";
        public const string PDC_8A = "8A";
        public const string PDC_8B = "8B";
        public const string PDC_8C = "8C";
        public const string PDC_8D = "8D";
        public const string PDC_8E = "8E";
        public const string PDC_8F = "8F";
        public const string PDC_8G = "8G";
        public const string PDC_8H = "8H";
        public const string PDC_8I = "8I";
        public const string PDC_8J = "8J";
        public const string PDC_8K = "8K";
        public const string PDC_8L = "8L";
        public const string PDC_8M = "8M";
        public const string PDC_8N = "8N";
        public const string PDC_8O = "8O";
        public const string PDC_8P = "8P";
        public const string PDC_8Q = "8Q";
        public const string PDC_8R = "8R";
        public const string PDC_8S = "8S";
        public const string PDC_8T = "8T";
        public const string PDC_8U = "8U";
        public const string PDC_8V = "8V";
        public const string PDC_8W = "8W";
        public const string PDC_8X = "8X";
        public const string PDC_8Y = "8Y";
        public const string PDC_8Z = "8Z";
        /// <summary>
        /// 9PA to 9PJ includes 9PI, unlike the P runs for prefixes 1, 11 and 13. The plain run is
        /// 9A to 9H.
        /// </summary>
        public const string PDC_9PA = "9PA";
        public const string PDC_9PB = "9PB";
        public const string PDC_9PC = "9PC";
        public const string PDC_9PD = "9PD";
        public const string PDC_9PE = "9PE";
        public const string PDC_9PF = "9PF";
        public const string PDC_9PG = "9PG";
        public const string PDC_9PH = "9PH";
        public const string PDC_9PI = "9PI";
        public const string PDC_9PJ = "9PJ";
        public const string PDC_9A = "9A";
        public const string PDC_9B = "9B";
        public const string PDC_9C = "9C";
        public const string PDC_9D = "9D";
        public const string PDC_9E = "9E";
        public const string PDC_9F = "9F";
        public const string PDC_9G = "9G";
        public const string PDC_9H = "9H";
        /// <summary>
        /// From prefix 10 upward the leading number has two digits, so values are four characters
        /// (10PA) or three (10A). Code that reads a fixed-width prefix, such as only the first
        /// character, gets "1" for both PDC_1A and PDC_10A. A StartsWith("1") test is true for both
        /// as well.
        /// </summary>
        public const string PDC_10PA = "10PA";
        public const string PDC_10PB = "10PB";
        public const string PDC_10PC = "10PC";
        public const string PDC_10PD = "10PD";
        public const string PDC_10PE = "10PE";
        public const string PDC_10PF = "10PF";
        public const string PDC_10PG = "10PG";
        public const string PDC_10PH = "10PH";
        public const string PDC_10PJ = "10PJ";
        /// <summary>
        /// The plain run for prefix 10 is 10A to 10F, and the P run above it skips 10PI.
        /// </summary>
        public const string PDC_10A = "10A";
        public const string PDC_10B = "10B";
        public const string PDC_10C = "10C";
        public const string PDC_10D = "10D";
        public const string PDC_10E = "10E";
        public const string PDC_10F = "10F";
        /// <summary>
        /// 11PA to 11PL skips 11PI, and 11A to 11K skips 11I.
        /// </summary>
        public const string PDC_11PA = "11PA";
        public const string PDC_11PB = "11PB";
        public const string PDC_11PC = "11PC";
        public const string PDC_11PD = "11PD";
        public const string PDC_11PE = "11PE";
        public const string PDC_11PF = "11PF";
        public const string PDC_11PG = "11PG";
        public const string PDC_11PH = "11PH";
        public const string PDC_11PJ = "11PJ";
        public const string PDC_11PK = "11PK";
        public const string PDC_11PL = "11PL";
        public const string PDC_11A = "11A";
        public const string PDC_11B = "11B";
        public const string PDC_11C = "11C";
        public const string PDC_11D = "11D";
        public const string PDC_11E = "11E";
        public const string PDC_11F = "11F";
        public const string PDC_11G = "11G";
        public const string PDC_11H = "11H";
        public const string PDC_11J = "11J";
        public const string PDC_11K = "11K";
        /// <summary>
        /// Prefix 12 lists its plain run, 12A to 12E, before its P run, 12PA to 12PG.
        /// </summary>
        public const string PDC_12A = "12A";
        public const string PDC_12B = "12B";
        public const string PDC_12C = "12C";
        public const string PDC_12D = "12D";
        public const string PDC_12E = "12E";
        public const string PDC_12PA = "12PA";
        public const string PDC_12PB = "12PB";
        public const string PDC_12PC = "12PC";
        public const string PDC_12PD = "12PD";
        public const string PDC_12PE = "12PE";
        public const string PDC_12PF = "12PF";
        public const string PDC_12PG = "12PG";
        /// <summary>
        /// 13PA to 13PL skips 13PI, and the plain run 13A to 13F follows it.
        /// </summary>
        public const string PDC_13PA = "13PA";
        public const string PDC_13PB = "13PB";
        public const string PDC_13PC = "13PC";
        public const string PDC_13PD = "13PD";
        public const string PDC_13PE = "13PE";
        public const string PDC_13PF = "13PF";
        public const string PDC_13PG = "13PG";
        public const string PDC_13PH = "13PH";
        public const string PDC_13PJ = "13PJ";
        public const string PDC_13PK = "13PK";
        public const string PDC_13PL = "13PL";
        public const string PDC_13A = "13A";
        public const string PDC_13B = "13B";
        public const string PDC_13C = "13C";
        public const string PDC_13D = "13D";
        public const string PDC_13E = "13E";
        public const string PDC_13F = "13F";
        /// <summary>
        /// Prefix 14 has only a plain run, 14A to 14L without 14I. No PDC prefix 15 is declared,
        /// though AX_15 codes exist further down.
        /// </summary>
        public const string PDC_14A = "14A";
        public const string PDC_14B = "14B";
        public const string PDC_14C = "14C";
        public const string PDC_14D = "14D";
        public const string PDC_14E = "14E";
        public const string PDC_14F = "14F";
        public const string PDC_14G = "14G";
        public const string PDC_14H = "14H";
        public const string PDC_14J = "14J";
        public const string PDC_14K = "14K";
        public const string PDC_14L = "14L";
        /// <summary>
        /// 16PA to 16PC and 16A to 16C. Prefix 17 then has a single P code, 17PA, plus 17A to 17C.
        /// </summary>
        public const string PDC_16PA = "16PA";
        public const string PDC_16PB = "16PB";
        public const string PDC_16PC = "16PC";
        public const string PDC_16A = "16A";
        public const string PDC_16B = "16B";
        public const string PDC_16C = "16C";
        public const string PDC_17PA = "17PA";
        public const string PDC_17A = "17A";
        public const string PDC_17B = "17B";
        public const string PDC_17C = "17C";
        /// <summary>
        /// 18A to 18K and 19A to 19M both skip the letter I.
        /// </summary>
        public const string PDC_18A = "18A";
        public const string PDC_18B = "18B";
        public const string PDC_18C = "18C";
        public const string PDC_18D = "18D";
        public const string PDC_18E = "18E";
        public const string PDC_18F = "18F";
        public const string PDC_18G = "18G";
        public const string PDC_18H = "18H";
        public const string PDC_18J = "18J";
        public const string PDC_18K = "18K";
        public const string PDC_19A = "19A";
        public const string PDC_19B = "19B";
        public const string PDC_19C = "19C";
        public const string PDC_19D = "19D";
        public const string PDC_19E = "19E";
        public const string PDC_19F = "19F";
        public const string PDC_19G = "19G";
        public const string PDC_19H = "19H";
        public const string PDC_19J = "19J";
        public const string PDC_19K = "19K";
        public const string PDC_19L = "19L";
        public const string PDC_19M = "19M";
        /// <summary>
        /// 20A to 20F come next. Prefix 21 has a P run (21PA to 21PF) and a plain run (21A to 21E).
        /// Prefix 22 lists plain codes 22A to 22C before its single P code, 22PA.
        /// </summary>
        public const string PDC_20A = "20A";
        public const string PDC_20B = "20B";
        public const string PDC_20C = "20C";
        public const string PDC_20D = "20D";
        public const string PDC_20E = "20E";
        public const string PDC_20F = "20F";
        public const string PDC_21PA = "21PA";
        public const string PDC_21PB = "21PB";
        public const string PDC_21PC = "21PC";
        public const string PDC_21PD = "21PD";
        public const string PDC_21PE = "21PE";
        public const string PDC_21PF = "21PF";
        public const string PDC_21A = "21A";
        public const string PDC_21B = "21B";
        public const string PDC_21C = "21C";
        public const string PDC_21D = "21D";
        public const string PDC_21E = "21E";
        public const string PDC_22A = "22A";
        public const string PDC_22B = "22B";
        public const string PDC_22C = "22C";
        public const string PDC_22PA = "22PA";
        /// <summary>
        /// 23A to 23D is the last plain run. No PDC code uses the prefixes 24 to 27.
        /// </summary>
        public const string PDC_23A = "23A";
        public const string PDC_23B = "23B";
        public const string PDC_23C = "23C";
        public const string PDC_23D = "23D";
        /// <summary>
        /// Prefix 28 has only P and Q runs: 28PB to 28PZ, without 28PA, 28PI or 28PO, and 28QA to
        /// 28QK, without 28QI. Every one of them starts with str28.
        /// </summary>
        public const string PDC_28PB = "28PB";
        public const string PDC_28PC = "28PC";
        public const string PDC_28PD = "28PD";
        public const string PDC_28PE = "28PE";
        public const string PDC_28PF = "28PF";
        public const string PDC_28PG = "28PG";
        public const string PDC_28PH = "28PH";
        public const string PDC_28PJ = "28PJ";
        public const string PDC_28PK = "28PK";
        public const string PDC_28PL = "28PL";
        public const string PDC_28PM = "28PM";
        public const string PDC_28PN = "28PN";
        public const string PDC_28PP = "28PP";
        public const string PDC_28PQ = "28PQ";
        public const string PDC_28PR = "28PR";
        public const string PDC_28PS = "28PS";
        public const string PDC_28PT = "28PT";
        public const string PDC_28PU = "28PU";
        public const string PDC_28PV = "28PV";
        public const string PDC_28PW = "28PW";
        public const string PDC_28PX = "28PX";
        public const string PDC_28PY = "28PY";
        public const string PDC_28PZ = "28PZ";
        public const string PDC_28QA = "28QA";
        public const string PDC_28QB = "28QB";
        public const string PDC_28QC = "28QC";
        public const string PDC_28QD = "28QD";
        public const string PDC_28QE = "28QE";
        public const string PDC_28QF = "28QF";
        public const string PDC_28QG = "28QG";
        public const string PDC_28QH = "28QH";
        public const string PDC_28QJ = "28QJ";
        public const string PDC_28QK = "28QK";

        #endregion

        #region AX///

        /// <summary>
        /// AX_ values end in X except AX_8QA, AX_8QB and AX_8QC, so a test such as
        /// value.EndsWith("X") is true for every AX_ string but those three. Many AX_ values are a
        /// PDC_ value with X appended: AX_1BX is PDC_1B plus "X".
        /// </summary>
        public const string AX_1BX = "1BX";
        public const string AX_1CX = "1CX";
        /// <summary>
        /// The 99 prefix appears only in AX_ values (99BX, 99CX and 99PBX to 99PFX). No PDC_ code
        /// starts with 99, so removing the trailing X from these gives text that matches no PDC_
        /// value.
        /// </summary>
        public const string AX_99BX = "99BX";
        public const string AX_99CX = "99CX";
        public const string AX_1PBX = "1PBX";
        public const string AX_99PBX = "99PBX";
        public const string AX_99PCX = "99PCX";
        public const string AX_99PDX = "99PDX";
        public const string AX_99PEX = "99PEX";
        public const string AX_99PFX = "99PFX";
        public const string AX_2BX = "2BX";
        public const string AX_2PCX = "2PCX";
        public const string AX_2PDX = "2PDX";
        /// <summary>
        /// Prefix 0 has plain forms here, 0BX to 0EX, and a P form, 0PCX. Among PDC_ values, prefix
        /// 0 has only the P run.
        /// </summary>
        public const string AX_0BX = "0BX";
        public const string AX_0CX = "0CX";
        public const string AX_0DX = "0DX";
        public const string AX_0EX = "0EX";
        public const string AX_0PCX = "0PCX";
        public const string AX_3BX = "3BX";
        public const string AX_3PCX = "3PCX";
        public const string AX_3PBX = "3PBX";
        public const string AX_3PDX = "3PDX";
        public const string AX_3PEX = "3PEX";
        public const string AX_4PCX = "4PCX";
        public const string AX_4PBX = "4PBX";
        public const string AX_4PDX = "4PDX";
        public const string AX_4PEX = "4PEX";
        public const string AX_4BX = "4BX";
        /// <summary>
        /// Prefix 5 has a full plain run, 5AX to 5ZX, and a full P run, 5PAX to 5PZX: 52 values,
        /// matching the two complete PDC 5 runs letter for letter.
        /// </summary>
        public const string AX_5AX = "5AX";
        public const string AX_5BX = "5BX";
        public const string AX_5CX = "5CX";
        public const string AX_5DX = "5DX";
        public const string AX_5EX = "5EX";
        public const string AX_5FX = "5FX";
        public const string AX_5GX = "5GX";
        public const string AX_5HX = "5HX";
        public const string AX_5IX = "5IX";
        public const string AX_5JX = "5JX";
        public const string AX_5KX = "5KX";
        public const string AX_5LX = "5LX";
        public const string AX_5MX = "5MX";
        public const string AX_5NX = "5NX";
        public const string AX_5OX = "5OX";
        public const string AX_5PX = "5PX";
        public const string AX_5QX = "5QX";
        public const string AX_5RX = "5RX";
        public const string AX_5SX = "5SX";
        public const string AX_5TX = "5TX";
        public const string AX_5UX = "5UX";
        public const string AX_5VX = "5VX";
        public const string AX_5WX = "5WX";
        public const string AX_5XX = "5XX";
        public const string AX_5YX = "5YX";
        public const string AX_5ZX = "5ZX";
        public const string AX_5PAX = "5PAX";
        public const string AX_5PBX = "5PBX";
        public const string AX_5PCX = "5PCX";
        public const string AX_5PDX = "5PDX";
        public const string AX_5PEX = "5PEX";
        public const string AX_5PFX = "5PFX";
        public const string AX_5PGX = "5PGX";
        public const string AX_5PHX = "5PHX";
        public const string AX_5PIX = "5PIX";
        public const string AX_5PJX = "5PJX";
        public const string AX_5PKX = "5PKX";
        public const string AX_5PLX = "5PLX";
        public const string AX_5PMX = "5PMX";
        public const string AX_5PNX = "5PNX";
        public const string AX_5POX = "5POX";
        public const string AX_5PPX = "5PPX";
        public const string AX_5PQX = "5PQX";
        public const string AX_5PRX = "5PRX";
        public const string AX_5PSX = "5PSX";
        public const string AX_5PTX = "5PTX";
        public const string AX_5PUX = "5PUX";
        public const string AX_5PVX = "5PVX";
        public const string AX_5PWX = "5PWX";
        public const string AX_5PXX = "5PXX";
        public const string AX_5PYX = "5PYX";
        public const string AX_5PZX = "5PZX";
        /// <summary>
        /// Prefixes 6 and 7 are sparse: 6BX, 6CX and 6PBX, then 7PBX to 7PDX.
        /// </summary>
        public const string AX_6BX = "6BX";
        public const string AX_6CX = "6CX";
        public const string AX_6PBX = "6PBX";
        public const string AX_7PBX = "7PBX";
        public const string AX_7PCX = "7PCX";
        public const string AX_7PDX = "7PDX";
        /// <summary>
        /// With no trailing X, these three have exactly the text of PDC_8QA to PDC_8QC. Removing a
        /// final X from them would leave them unchanged, unlike the other AX_ values.
        /// </summary>
        public const string AX_8QA = "8QA";
        public const string AX_8QB = "8QB";
        public const string AX_8QC = "8QC";
        public const string AX_8PAX = "8PAX";
        public const string AX_8PBX = "8PBX";
        public const string AX_8PCX = "8PCX";
        public const string AX_8PDX = "8PDX";
        public const string AX_8PEX = "8PEX";
        public const string AX_8PFX = "8PFX";
        /// <summary>
        /// Prefix 9 has one plain form, 9BX, and the P forms 9PBX to 9PFX. Prefixes 10 to 13 have
        /// only P forms with B or C.
        /// </summary>
        public const string AX_9BX = "9BX";
        public const string AX_9PBX = "9PBX";
        public const string AX_9PCX = "9PCX";
        public const string AX_9PDX = "9PDX";
        public const string AX_9PEX = "9PEX";
        public const string AX_9PFX = "9PFX";
        public const string AX_10PBX = "10PBX";
        public const string AX_11PBX = "11PBX";
        public const string AX_11PCX = "11PCX";
        public const string AX_12PBX = "12PBX";
        public const string AX_13PBX = "13PBX";
        /// <summary>
        /// Prefix 14 has the largest mixed group here, 14BX to 14KX and 14PBX to 14PJX, and
        /// declares them out of alphabetical order. Order does not matter for consts, but a search
        /// by eye for one value has to scan the whole block.
        /// </summary>
        public const string AX_14BX = "14BX";
        public const string AX_14CX = "14CX";
        public const string AX_14DX = "14DX";
        public const string AX_14PBX = "14PBX";
        public const string AX_14PCX = "14PCX";
        public const string AX_14PGX = "14PGX";
        public const string AX_14PHX = "14PHX";
        public const string AX_14FX = "14FX";
        public const string AX_14GX = "14GX";
        public const string AX_14HX = "14HX";
        public const string AX_14JX = "14JX";
        public const string AX_14EX = "14EX";
        public const string AX_14KX = "14KX";
        public const string AX_14PDX = "14PDX";
        public const string AX_14PEX = "14PEX";
        public const string AX_14PFX = "14PFX";
        public const string AX_14PJX = "14PJX";
        /// <summary>
        /// Prefix 15 appears only in AX_ codes. str15 matches their first two characters.
        /// </summary>
        public const string AX_15BX = "15BX";
        public const string AX_15CX = "15CX";
        public const string AX_15PBX = "15PBX";
        public const string AX_15PCX = "15PCX";
        public const string AX_15PDX = "15PDX";
        public const string AX_15PEX = "15PEX";
        public const string AX_16PBX = "16PBX";
        public const string AX_17PBX = "17PBX";
        public const string AX_18BX = "18BX";
        public const string AX_19PBX = "19PBX";
        /// <summary>
        /// These cover prefixes 22 to 25 and 28. AX_24PBX begins with str24, and AX_25BX to AX_25DX
        /// begin with str25; neither prefix has any PDC_ code.
        /// </summary>
        public const string AX_22BX = "22BX";
        public const string AX_23BX = "23BX";
        public const string AX_23PBX = "23PBX";
        public const string AX_24PBX = "24PBX";
        public const string AX_25BX = "25BX";
        public const string AX_25CX = "25CX";
        public const string AX_25DX = "25DX";
        public const string AX_28BX = "28BX";
        public const string AX_28CX = "28CX";
        public const string AX_28DX = "28DX";
        public const string AX_28EX = "28EX";
        public const string AX_28PBX = "28PBX";

        /// <summary>
        /// Four-character strings that start with the letter Z rather than a digit, unlike the AX_
        /// values around them. Z lies inside the ICD10_FISRT_CHAR to ICD10_LAST_CHAR range and is
        /// not in ICD10_FORBIDDEN_CHAR.
        /// </summary>
        public const string PDX_Z510 = "Z510";
        public const string PDX_Z511 = "Z511";

        #endregion

        /// <summary>
        /// Nine letters, A to J without I, in a shared static array like ICD10_FORBIDDEN_CHAR.
        /// Array.IndexOf(bodySite, 'J') gives 8, and a search for 'I' gives -1.
        /// </summary>
        public static char[] bodySite = new char[] { 'A', 'B', 'C', 'D', 'E', 'F', 'G', 'H', 'J' };

        /// <summary>
        /// CASE_ADJ_S and CASE_ADJ_L are one-letter strings, so a comparison has to match the case
        /// exactly: "s" equals neither.
        /// </summary>
        public const string CASE_ADJ_S = "S";
        public const string CASE_ADJ_L = "L";
        /// <summary>
        /// DC_TYPE_NP ends with the text of DC_TYPE_P, so value.EndsWith(DC_TYPE_P) is true for
        /// both values and only full equality tells them apart. StartsWith(DC_TYPE_P) is true only
        /// for "P".
        /// </summary>
        public const string DC_TYPE_P = "P";
        public const string DC_TYPE_NP = "NP";
        #region DC010
        /// <summary>
        /// The DC_ strings are four digits, and the names repeat their values. The first two digits
        /// match the number in the region label. The last two form a low run from 01 and a high run
        /// from 50. This group has 0001, 0002 and 0004, with no 0003. int.Parse("0001") gives 1, so
        /// matching has to stay on the text to keep the padding.
        /// </summary>
        public const string DC_0001 = "0001";
        public const string DC_0002 = "0002";
        public const string DC_0004 = "0004";
        #endregion
        #region DC0101P

        /// <summary>
        /// Region 01 has a low run of 0101 to 0117 and a high run of 0150 to 0176, 44 values in
        /// all. With four digits throughout, ordinal string order follows numeric order: "0117"
        /// sorts before "0150".
        /// </summary>
        public const string DC_0101 = "0101";
        public const string DC_0102 = "0102";
        public const string DC_0103 = "0103";
        public const string DC_0104 = "0104";
        public const string DC_0105 = "0105";
        public const string DC_0106 = "0106";
        public const string DC_0107 = "0107";
        public const string DC_0108 = "0108";
        public const string DC_0109 = "0109";
        public const string DC_0110 = "0110";
        public const string DC_0111 = "0111";
        public const string DC_0112 = "0112";
        public const string DC_0113 = "0113";
        public const string DC_0114 = "0114";
        public const string DC_0115 = "0115";
        public const string DC_0116 = "0116";
        public const string DC_0117 = "0117";
        public const string DC_0150 = "0150";
        public const string DC_0151 = "0151";
        public const string DC_0152 = "0152";
        public const string DC_0153 = "0153";
        public const string DC_0154 = "0154";
        public const string DC_0155 = "0155";
        public const string DC_0156 = "0156";
        public const string DC_0157 = "0157";
        public const string DC_0158 = "0158";
        public const string DC_0159 = "0159";
        public const string DC_0160 = "0160";
        public const string DC_0161 = "0161";
        public const string DC_0162 = "0162";
        public const string DC_0163 = "0163";
        public const string DC_0164 = "0164";
        public const string DC_0165 = "0165";
        public const string DC_0166 = "0166";
        public const string DC_0167 = "0167";
        public const string DC_0168 = "0168";
        public const string DC_0169 = "0169";
        public const string DC_0170 = "0170";
        public const string DC_0171 = "0171";
        public const string DC_0172 = "0172";
        public const string DC_0173 = "0173";
        public const string DC_0174 = "0174";
        public const string DC_0175 = "0175";
        public const string DC_0176 = "0176";
        #endregion
        #region DC0201P
        /// <summary>
        /// Region 02: 0201 to 0215 and 0250 to 0255, 21 values.
        /// </summary>
        public const string DC_0201 = "0201";
        public const string DC_0202 = "0202";
        public const string DC_0203 = "0203";
        public const string DC_0204 = "0204";
        public const string DC_0205 = "0205";
        public const string DC_0206 = "0206";
        public const string DC_0207 = "0207";
        public const string DC_0208 = "0208";
        public const string DC_0209 = "0209";
        public const string DC_0210 = "0210";
        public const string DC_0211 = "0211";
        public const string DC_0212 = "0212";
        public const string DC_0213 = "0213";
        public const string DC_0214 = "0214";
        public const string DC_0215 = "0215";
        public const string DC_0250 = "0250";
        public const string DC_0251 = "0251";
        public const string DC_0252 = "0252";
        public const string DC_0253 = "0253";
        public const string DC_0254 = "0254";
        public const string DC_0255 = "0255";

        #endregion
        #region DC0301P

        /// <summary>
        /// Region 03: 0301 to 0323 and 0350 to 0362, 36 values.
        /// </summary>
        public const string DC_0301 = "0301";
        public const string DC_0302 = "0302";
        public const string DC_0303 = "0303";
        public const string DC_0304 = "0304";
        public const string DC_0305 = "0305";
        public const string DC_0306 = "0306";
        public const string DC_0307 = "0307";
        public const string DC_0308 = "0308";
        public const string DC_0309 = "0309";
        public const string DC_0310 = "0310";
        public const string DC_0311 = "0311";
        public const string DC_0312 = "0312";
        public const string DC_0313 = "0313";
        public const string DC_0314 = "0314";
        public const string DC_0315 = "0315";
        public const string DC_0316 = "0316";
        public const string DC_0317 = "0317";
        public const string DC_0318 = "0318";
        public const string DC_0319 = "0319";
        public const string DC_0320 = "0320";
        public const string DC_0321 = "0321";
        public const string DC_0322 = "0322";
        public const string DC_0323 = "0323";
        public const string DC_0350 = "0350";
        public const string DC_0351 = "0351";
        public const string DC_0352 = "0352";
        public const string DC_0353 = "0353";
        public const string DC_0354 = "0354";
        public const string DC_0355 = "0355";
        public const string DC_0356 = "0356";
        public const string DC_0357 = "0357";
        public const string DC_0358 = "0358";
        public const string DC_0359 = "0359";
        public const string DC_0360 = "0360";
        public const string DC_0361 = "0361";
        public const string DC_0362 = "0362";
        #endregion
        #region DC0401P
        /// <summary>
        /// Region 04: 0401 to 0408 and 0450 to 0472, 31 values.
        /// </summary>
        public const string DC_0401 = "0401";
        public const string DC_0402 = "0402";
        public const string DC_0403 = "0403";
        public const string DC_0404 = "0404";
        public const string DC_0405 = "0405";
        public const string DC_0406 = "0406";
        public const string DC_0407 = "0407";
        public const string DC_0408 = "0408";
        public const string DC_0450 = "0450";
        public const string DC_0451 = "0451";
        public const string DC_0452 = "0452";
        public const string DC_0453 = "0453";
        public const string DC_0454 = "0454";
        public const string DC_0455 = "0455";
        public const string DC_0456 = "0456";
        public const string DC_0457 = "0457";
        public const string DC_0458 = "0458";
        public const string DC_0459 = "0459";
        public const string DC_0460 = "0460";
        public const string DC_0461 = "0461";
        public const string DC_0462 = "0462";
        public const string DC_0463 = "0463";
        public const string DC_0464 = "0464";
        public const string DC_0465 = "0465";
        public const string DC_0466 = "0466";
        public const string DC_0467 = "0467";
        public const string DC_0468 = "0468";
        public const string DC_0469 = "0469";
        public const string DC_0470 = "0470";
        public const string DC_0471 = "0471";
        public const string DC_0472 = "0472";
        #endregion
        #region DC0501P

        /// <summary>
        /// Region 05 is one of the largest: 0501 to 0537 and 0550 to 0570, 58 values.
        /// </summary>
        public const string DC_0501 = "0501";
        public const string DC_0502 = "0502";
        public const string DC_0503 = "0503";
        public const string DC_0504 = "0504";
        public const string DC_0505 = "0505";
        public const string DC_0506 = "0506";
        public const string DC_0507 = "0507";
        public const string DC_0508 = "0508";
        public const string DC_0509 = "0509";
        public const string DC_0510 = "0510";
        public const string DC_0511 = "0511";
        public const string DC_0512 = "0512";
        public const string DC_0513 = "0513";
        public const string DC_0514 = "0514";
        public const string DC_0515 = "0515";
        public const string DC_0516 = "0516";
        public const string DC_0517 = "0517";
        public const string DC_0518 = "0518";
        public const string DC_0519 = "0519";
        public const string DC_0520 = "0520";
        public const string DC_0521 = "0521";
        public const string DC_0522 = "0522";
        public const string DC_0523 = "0523";
        public const string DC_0524 = "0524";
        public const string DC_0525 = "0525";
        public const string DC_0526 = "0526";
        public const string DC_0527 = "0527";
        public const string DC_0528 = "0528";
        public const string DC_0529 = "0529";
        public const string DC_0530 = "0530";
        public const string DC_0531 = "0531";
        public const string DC_0532 = "0532";
        public const string DC_0533 = "0533";
        public const string DC_0534 = "0534";
        public const string DC_0535 = "0535";
        public const string DC_0536 = "0536";
        public const string DC_0537 = "0537";
        public const string DC_0550 = "0550";
        public const string DC_0551 = "0551";
        public const string DC_0552 = "0552";
        public const string DC_0553 = "0553";
        public const string DC_0554 = "0554";
        public const string DC_0555 = "0555";
        public const string DC_0556 = "0556";
        public const string DC_0557 = "0557";
        public const string DC_0558 = "0558";
        public const string DC_0559 = "0559";
        public const string DC_0560 = "0560";
        public const string DC_0561 = "0561";
        public const string DC_0562 = "0562";
        public const string DC_0563 = "0563";
        public const string DC_0564 = "0564";
        public const string DC_0565 = "0565";
        public const string DC_0566 = "0566";
        public const string DC_0567 = "0567";
        public const string DC_0568 = "0568";
        public const string DC_0569 = "0569";
        public const string DC_0570 = "0570";

        #endregion
        #region DC0601P

        /// <summary>
        /// Region 06: 0601 to 0634 and 0650 to 0675, 60 values.
        /// </summary>
        public const string DC_0601 = "0601";
        public const string DC_0602 = "0602";
        public const string DC_0603 = "0603";
        public const string DC_0604 = "0604";
        public const string DC_0605 = "0605";
        public const string DC_0606 = "0606";
        public const string DC_0607 = "0607";
        public const string DC_0608 = "0608";
        public const string DC_0609 = "0609";
        public const string DC_0610 = "0610";
        public const string DC_0611 = "0611";
        public const string DC_0612 = "0612";
        public const string DC_0613 = "0613";
        public const string DC_0614 = "0614";
        public const string DC_0615 = "0615";
        public const string DC_0616 = "0616";
        public const string DC_0617 = "0617";
        public const string DC_0618 = "0618";
        public const string DC_0619 = "0619";
        public const string DC_0620 = "0620";
        public const string DC_0621 = "0621";
        public const string DC_0622 = "0622";
        public const string DC_0623 = "0623";
        public const string DC_0624 = "0624";
        public const string DC_0625 = "0625";
        public const string DC_0626 = "0626";
        public const string DC_0627 = "0627";
        public const string DC_0628 = "0628";
        public const string DC_0629 = "0629";
        public const string DC_0630 = "0630";
        public const string DC_0631 = "0631";
        public const string DC_0632 = "0632";
        public const string DC_0633 = "0633";
        public const string DC_0634 = "0634";
        public const string DC_0650 = "0650";
        public const string DC_0651 = "0651";
        public const string DC_0652 = "0652";
        public const string DC_0653 = "0653";
        public const string DC_0654 = "0654";
        public const string DC_0655 = "0655";
        public const string DC_0656 = "0656";
        public const string DC_0657 = "0657";
        public const string DC_0658 = "0658";
        public const string DC_0659 = "0659";
        public const string DC_0660 = "0660";
        public const string DC_0661 = "0661";
        public const string DC_0662 = "0662";
        public const string DC_0663 = "0663";
        public const string DC_0664 = "0664";
        public const string DC_0665 = "0665";
        public const string DC_0666 = "0666";
        public const string DC_0667 = "0667";
        public const string DC_0668 = "0668";
        public const string DC_0669 = "0669";
        public const string DC_0670 = "0670";
        public const string DC_0671 = "0671";
        public const string DC_0672 = "0672";
        public const string DC_0673 = "0673";
        public const string DC_0674 = "0674";
        public const string DC_0675 = "0675";

        #endregion
        #region DC0701P
        /// <summary>
        /// Region 07: 0701 to 0713 and 0750 to 0761, 25 values.
        /// </summary>
        public const string DC_0701 = "0701";
        public const string DC_0702 = "0702";
        public const string DC_0703 = "0703";
        public const string DC_0704 = "0704";
        public const string DC_0705 = "0705";
        public const string DC_0706 = "0706";
        public const string DC_0707 = "0707";
        public const string DC_0708 = "0708";
        public const string DC_0709 = "0709";
        public const string DC_0710 = "0710";
        public const string DC_0711 = "0711";
        public const string DC_0712 = "0712";
        public const string DC_0713 = "0713";
        public const string DC_0750 = "0750";
        public const string DC_0751 = "0751";
        public const string DC_0752 = "0752";
        public const string DC_0753 = "0753";
        public const string DC_0754 = "0754";
        public const string DC_0755 = "0755";
        public const string DC_0756 = "0756";
        public const string DC_0757 = "0757";
        public const string DC_0758 = "0758";
        public const string DC_0759 = "0759";
        public const string DC_0760 = "0760";
        public const string DC_0761 = "0761";

        #endregion

        #region DC0801P
        /// <summary>
        /// Region 08: 0801 to 0836 and 0850 to 0873, 60 values.
        /// </summary>
        public const string DC_0801 = "0801";
        public const string DC_0802 = "0802";
        public const string DC_0803 = "0803";
        public const string DC_0804 = "0804";
        public const string DC_0805 = "0805";
        public const string DC_0806 = "0806";
        public const string DC_0807 = "0807";
        public const string DC_0808 = "0808";
        public const string DC_0809 = "0809";
        public const string DC_0810 = "0810";
        public const string DC_0811 = "0811";
        public const string DC_0812 = "0812";
        public const string DC_0813 = "0813";
        public const string DC_0814 = "0814";
        public const string DC_0815 = "0815";
        public const string DC_0816 = "0816";
        public const string DC_0817 = "0817";
        public const string DC_0818 = "0818";
        public const string DC_0819 = "0819";
        public const string DC_0820 = "0820";
        public const string DC_0821 = "0821";
        public const string DC_0822 = "0822";
        public const string DC_0823 = "0823";
        public const string DC_0824 = "0824";
        public const string DC_0825 = "0825";
        public const string DC_0826 = "0826";
        public const string DC_0827 = "0827";
        public const string DC_0828 = "0828";
        public const string DC_0829 = "0829";
        public const string DC_0830 = "0830";
        public const string DC_0831 = "0831";
        public const string DC_0832 = "0832";
        public const string DC_0833 = "0833";
        public const string DC_0834 = "0834";
        public const string DC_0835 = "0835";
        public const string DC_0836 = "0836";
        public const string DC_0850 = "0850";
        public const string DC_0851 = "0851";
        public const string DC_0852 = "0852";
        public const string DC_0853 = "0853";
        public const string DC_0854 = "0854";
        public const string DC_0855 = "0855";
        public const string DC_0856 = "0856";
        public const string DC_0857 = "0857";
        public const string DC_0858 = "0858";
        public const string DC_0859 = "0859";
        public const string DC_0860 = "0860";
        public const string DC_0861 = "0861";
        public const string DC_0862 = "0862";
        public const string DC_0863 = "0863";
        public const string DC_0864 = "0864";
        public const string DC_0865 = "0865";
        public const string DC_0866 = "0866";
        public const string DC_0867 = "0867";
        public const string DC_0868 = "0868";
        public const string DC_0869 = "0869";
        public const string DC_0870 = "0870";
        public const string DC_0871 = "0871";
        public const string DC_0872 = "0872";
        public const string DC_0873 = "0873";
        #endregion
        #region DC0901P
        /// <summary>
        /// Region 09: 0901 to 0915 and 0950 to 0964, 30 values. From region 10 on the values carry
        /// no leading zero.
        /// </summary>
        public const string DC_0901 = "0901";
        public const string DC_0902 = "0902";
        public const string DC_0903 = "0903";
        public const string DC_0904 = "0904";
        public const string DC_0905 = "0905";
        public const string DC_0906 = "0906";
        public const string DC_0907 = "0907";
        public const string DC_0908 = "0908";
        public const string DC_0909 = "0909";
        public const string DC_0910 = "0910";
        public const string DC_0911 = "0911";
        public const string DC_0912 = "0912";
        public const string DC_0913 = "0913";
        public const string DC_0914 = "0914";
        public const string DC_0915 = "0915";
        public const string DC_0950 = "0950";
        public const string DC_0951 = "0951";
        public const string DC_0952 = "0952";
        public const string DC_0953 = "0953";
        public const string DC_0954 = "0954";
        public const string DC_0955 = "0955";
        public const string DC_0956 = "0956";
        public const string DC_0957 = "0957";
        public const string DC_0958 = "0958";
        public const string DC_0959 = "0959";
        public const string DC_0960 = "0960";
        public const string DC_0961 = "0961";
        public const string DC_0962 = "0962";
        public const string DC_0963 = "0963";
        public const string DC_0964 = "0964";

        #endregion
        #region DC1001P
        /// <summary>
        /// Region 10: 1001 to 1012 and 1050 to 1057, 20 values.
        /// </summary>
        public const string DC_1001 = "1001";
        public const string DC_1002 = "1002";
        public const string DC_1003 = "1003";
        public const string DC_1004 = "1004";
        public const string DC_1005 = "1005";
        public const string DC_1006 = "1006";
        public const string DC_1007 = "1007";
        public const string DC_1008 = "1008";
        public const string DC_1009 = "1009";
        public const string DC_1010 = "1010";
        public const string DC_1011 = "1011";
        public const string DC_1012 = "1012";
        public const string DC_1050 = "1050";
        public const string DC_1051 = "1051";
        public const string DC_1052 = "1052";
        public const string DC_1053 = "1053";
        public const string DC_1054 = "1054";
        public const string DC_1055 = "1055";
        public const string DC_1056 = "1056";
        public const string DC_1057 = "1057";

        #endregion
        #region DC1101P
        /// <summary>
        /// Region 11: 1101 to 1116 and 1150 to 1167, 34 values.
        /// </summary>
        public const string DC_1101 = "1101";
        public const string DC_1102 = "1102";
        public const string DC_1103 = "1103";
        public const string DC_1104 = "1104";
        public const string DC_1105 = "1105";
        public const string DC_1106 = "1106";
        public const string DC_1107 = "1107";
        public const string DC_1108 = "1108";
        public const string DC_1109 = "1109";
        public const string DC_1110 = "1110";
        public const string DC_1111 = "1111";
        public const string DC_1112 = "1112";
        public const string DC_1113 = "1113";
        public const string DC_1114 = "1114";
        public const string DC_1115 = "1115";
        public const string DC_1116 = "1116";
        public const string DC_1150 = "1150";
        public const string DC_1151 = "1151";
        public const string DC_1152 = "1152";
        public const string DC_1153 = "1153";
        public const string DC_1154 = "1154";
        public const string DC_1155 = "1155";
        public const string DC_1156 = "1156";
        public const string DC_1157 = "1157";
        public const string DC_1158 = "1158";
        public const string DC_1159 = "1159";
        public const string DC_1160 = "1160";
        public const string DC_1161 = "1161";
        public const string DC_1162 = "1162";
        public const string DC_1163 = "1163";
        public const string DC_1164 = "1164";
        public const string DC_1165 = "1165";
        public const string DC_1166 = "1166";
        public const string DC_1167 = "1167";

        #endregion
        #region DC1201P
        /// <summary>
        /// Region 12: 1201 to 1211 and 1250 to 1259, 21 values.
        /// </summary>
        public const string DC_1201 = "1201";
        public const string DC_1202 = "1202";
        public const string DC_1203 = "1203";
        public const string DC_1204 = "1204";
        public const string DC_1205 = "1205";
        public const string DC_1206 = "1206";
        public const string DC_1207 = "1207";
        public const string DC_1208 = "1208";
        public const string DC_1209 = "1209";
        public const string DC_1210 = "1210";
        public const string DC_1211 = "1211";
        public const string DC_1250 = "1250";
        public const string DC_1251 = "1251";
        public const string DC_1252 = "1252";
        public const string DC_1253 = "1253";
        public const string DC_1254 = "1254";
        public const string DC_1255 = "1255";
        public const string DC_1256 = "1256";
        public const string DC_1257 = "1257";
        public const string DC_1258 = "1258";
        public const string DC_1259 = "1259";

        #endregion
        #region DC1301P
        /// <summary>
        /// Region 13: 1301 to 1319 and 1350 to 1365, 35 values.
        /// </summary>
        public const string DC_1301 = "1301";
        public const string DC_1302 = "1302";
        public const string DC_1303 = "1303";
        public const string DC_1304 = "1304";
        public const string DC_1305 = "1305";
        public const string DC_1306 = "1306";
        public const string DC_1307 = "1307";
        public const string DC_1308 = "1308";
        public const string DC_1309 = "1309";
        public const string DC_1310 = "1310";
        public const string DC_1311 = "1311";
        public const string DC_1312 = "1312";
        public const string DC_1313 = "1313";
        public const string DC_1314 = "1314";
        public const string DC_1315 = "1315";
        public const string DC_1316 = "1316";
        public const string DC_1317 = "1317";
        public const string DC_1318 = "1318";
        public const string DC_1319 = "1319";
        public const string DC_1350 = "1350";
        public const string DC_1351 = "1351";
        public const string DC_1352 = "1352";
        public const string DC_1353 = "1353";
        public const string DC_1354 = "1354";
        public const string DC_1355 = "1355";
        public const string DC_1356 = "1356";
        public const string DC_1357 = "1357";
        public const string DC_1358 = "1358";
        public const string DC_1359 = "1359";
        public const string DC_1360 = "1360";
        public const string DC_1361 = "1361";
        public const string DC_1362 = "1362";
        public const string DC_1363 = "1363";
        public const string DC_1364 = "1364";
        public const string DC_1365 = "1365";

        #endregion
        #region DC1401P
        /// <summary>
        /// Region 14: 1401 to 1414 and 1450 to 1458, 23 values.
        /// </summary>
        public const string DC_1401 = "1401";
        public const string DC_1402 = "1402";
        public const string DC_1403 = "1403";
        public const string DC_1404 = "1404";
        public const string DC_1405 = "1405";
        public const string DC_1406 = "1406";
        public const string DC_1407 = "1407";
        public const string DC_1408 = "1408";
        public const string DC_1409 = "1409";
        public const string DC_1410 = "1410";
        public const string DC_1411 = "1411";
        public const string DC_1412 = "1412";
        public const string DC_1413 = "1413";
        public const string DC_1414 = "1414";
        public const string DC_1450 = "1450";
        public const string DC_1451 = "1451";
        public const string DC_1452 = "1452";
        public const string DC_1453 = "1453";
        public const string DC_1454 = "1454";
        public const string DC_1455 = "1455";
        public const string DC_1456 = "1456";
        public const string DC_1457 = "1457";
        public const string DC_1458 = "1458";

        #endregion
        #region DC1501P
        /// <summary>
        /// Region 15: 1501 to 1512 and 1550 to 1555, 18 values.
        /// </summary>
        public const string DC_1501 = "1501";
        public const string DC_1502 = "1502";
        public const string DC_1503 = "1503";
        public const string DC_1504 = "1504";
        public const string DC_1505 = "1505";
        public const string DC_1506 = "1506";
        public const string DC_1507 = "1507";
        public const string DC_1508 = "1508";
        public const string DC_1509 = "1509";
        public const string DC_1510 = "1510";
        public const string DC_1511 = "1511";
        public const string DC_1512 = "1512";
        public const string DC_1550 = "1550";
        public const string DC_1551 = "1551";
        public const string DC_1552 = "1552";
        public const string DC_1553 = "1553";
        public const string DC_1554 = "1554";
        public const string DC_1555 = "1555";

        #endregion
        #region DC1601P
        /// <summary>
        /// Region 16: 1601 to 1605 and 1650 to 1656, 12 values.
        /// </summary>
        public const string DC_1601 = "1601";
        public const string DC_1602 = "1602";
        public const string DC_1603 = "1603";
        public const string DC_1604 = "1604";
        public const string DC_1605 = "1605";
        public const string DC_1650 = "1650";
        public const string DC_1651 = "1651";
        public const string DC_1652 = "1652";
        public const string DC_1653 = "1653";
        public const string DC_1654 = "1654";
        public const string DC_1655 = "1655";
        public const string DC_1656 = "1656";

        #endregion
        #region DC1701P
        /// <summary>
        /// This region holds both 17 and 18 values. The 17 part is 1701 to 1706, 1750 to 1752, and
        /// 1756 to 1770, with no 1753 to 1755.
        /// </summary>
        public const string DC_1701 = "1701";
        public const string DC_1702 = "1702";
        public const string DC_1703 = "1703";
        public const string DC_1704 = "1704";
        public const string DC_1705 = "1705";
        public const string DC_1706 = "1706";
        public const string DC_1750 = "1750";
        public const string DC_1751 = "1751";
        public const string DC_1752 = "1752";
        public const string DC_1756 = "1756";
        public const string DC_1757 = "1757";
        public const string DC_1758 = "1758";
        public const string DC_1759 = "1759";
        public const string DC_1760 = "1760";
        public const string DC_1761 = "1761";
        public const string DC_1762 = "1762";
        public const string DC_1763 = "1763";
        public const string DC_1764 = "1764";
        public const string DC_1765 = "1765";
        public const string DC_1766 = "1766";
        public const string DC_1767 = "1767";
        public const string DC_1768 = "1768";
        public const string DC_1769 = "1769";
        public const string DC_1770 = "1770";
        /// <summary>
        /// The 18 low run is declared in descending order, 1809 down to 1801, then 1850 to 1872
        /// ascending. The order has no effect on the values.
        /// </summary>
        public const string DC_1809 = "1809";
        public const string DC_1808 = "1808";
        public const string DC_1807 = "1807";
        public const string DC_1806 = "1806";
        public const string DC_1805 = "1805";
        public const string DC_1804 = "1804";
        public const string DC_1803 = "1803";
        public const string DC_1802 = "1802";
        public const string DC_1801 = "1801";
        public const string DC_1850 = "1850";
        public const string DC_1851 = "1851";
        public const string DC_1852 = "1852";
        public const string DC_1853 = "1853";
        public const string DC_1854 = "1854";
        public const string DC_1855 = "1855";
        public const string DC_1856 = "1856";
        public const string DC_1857 = "1857";
        public const string DC_1858 = "1858";
        public const string DC_1859 = "1859";
        public const string DC_1860 = "1860";
        public const string DC_1861 = "1861";
        public const string DC_1862 = "1862";
        public const string DC_1863 = "1863";
        public const string DC_1864 = "1864";
        public const string DC_1865 = "1865";
        public const string DC_1866 = "1866";
        public const string DC_1867 = "1867";
        public const string DC_1868 = "1868";
        public const string DC_1869 = "1869";
        public const string DC_1870 = "1870";
        public const string DC_1871 = "1871";
        public const string DC_1872 = "1872";

        #endregion
        #region DC1901P
        /// <summary>
        /// Region 19: 1901 to 1903 and 1950 to 1961.
        /// </summary>
        public const string DC_1901 = "1901";
        public const string DC_1902 = "1902";
        public const string DC_1903 = "1903";
        public const string DC_1950 = "1950";
        public const string DC_1951 = "1951";
        public const string DC_1952 = "1952";
        public const string DC_1953 = "1953";
        public const string DC_1954 = "1954";
        public const string DC_1955 = "1955";
        public const string DC_1956 = "1956";
        public const string DC_1957 = "1957";
        public const string DC_1958 = "1958";
        public const string DC_1959 = "1959";
        public const string DC_1960 = "1960";
        public const string DC_1961 = "1961";

        #endregion

        #region DC2000P
        /// <summary>
        /// Region 20 has only a high run, 2050 to 2055, so no 20 value below 2050 is named.
        /// </summary>
        public const string DC_2050 = "2050";
        public const string DC_2051 = "2051";
        public const string DC_2052 = "2052";
        public const string DC_2053 = "2053";
        public const string DC_2054 = "2054";
        public const string DC_2055 = "2055";

        #endregion
        #region DC2100P

        /// <summary>
        /// Region 21: 2101 to 2107 and 2150 to 2157.
        /// </summary>
        public const string DC_2101 = "2101";
        public const string DC_2102 = "2102";
        public const string DC_2103 = "2103";
        public const string DC_2104 = "2104";
        public const string DC_2105 = "2105";
        public const string DC_2106 = "2106";
        public const string DC_2107 = "2107";
        public const string DC_2150 = "2150";
        public const string DC_2151 = "2151";
        public const string DC_2152 = "2152";
        public const string DC_2153 = "2153";
        public const string DC_2154 = "2154";
        public const string DC_2155 = "2155";
        public const string DC_2156 = "2156";
        public const string DC_2157 = "2157";
        #endregion
        #region DC2201P
        /// <summary>
        /// Region 22: 2201 to 2204 and 2250 to 2252.
        /// </summary>
        public const string DC_2201 = "2201";
        public const string DC_2202 = "2202";
        public const string DC_2203 = "2203";
        public const string DC_2204 = "2204";
        public const string DC_2250 = "2250";
        public const string DC_2251 = "2251";
        public const string DC_2252 = "2252";

        #endregion
        #region DC2300P
        /// <summary>
        /// Region 23 starts its low run at 2303, with no 2301 or 2302, and has a high run of 2350
        /// to 2355.
        /// </summary>
        public const string DC_2303 = "2303";
        public const string DC_2304 = "2304";
        public const string DC_2305 = "2305";
        public const string DC_2306 = "2306";
        public const string DC_2307 = "2307";
        public const string DC_2308 = "2308";
        public const string DC_2309 = "2309";
        public const string DC_2310 = "2310";
        public const string DC_2311 = "2311";
        public const string DC_2312 = "2312";
        public const string DC_2350 = "2350";
        public const string DC_2351 = "2351";
        public const string DC_2352 = "2352";
        public const string DC_2353 = "2353";
        public const string DC_2354 = "2354";
        public const string DC_2355 = "2355";

        #endregion

        #region DC2400P
        /// <summary>
        /// Region 24: 2401 to 2417, and a single high value, 2450.
        /// </summary>
        public const string DC_2401 = "2401";
        public const string DC_2402 = "2402";
        public const string DC_2403 = "2403";
        public const string DC_2404 = "2404";
        public const string DC_2405 = "2405";
        public const string DC_2406 = "2406";
        public const string DC_2407 = "2407";
        public const string DC_2408 = "2408";
        public const string DC_2409 = "2409";
        public const string DC_2410 = "2410";
        public const string DC_2411 = "2411";
        public const string DC_2412 = "2412";
        public const string DC_2413 = "2413";
        public const string DC_2414 = "2414";
        public const string DC_2415 = "2415";
        public const string DC_2416 = "2416";
        public const string DC_2417 = "2417";
        public const string DC_2450 = "2450";
        #endregion
        #region DC2500P
        /// <summary>
        /// Region 25: 2501 to 2509 and 2550 to 2554.
        /// </summary>
        public const string DC_2501 = "2501";
        public const string DC_2502 = "2502";
        public const string DC_2503 = "2503";
        public const string DC_2504 = "2504";
        public const string DC_2505 = "2505";
        public const string DC_2506 = "2506";
        public const string DC_2507 = "2507";
        public const string DC_2508 = "2508";
        public const string DC_2509 = "2509";
        public const string DC_2550 = "2550";
        public const string DC_2551 = "2551";
        public const string DC_2552 = "2552";
        public const string DC_2553 = "2553";
        public const string DC_2554 = "2554";

        #endregion
        #region DC2600P
        /// <summary>
        /// Region 26: 2601 to 2607 and 2650 to 2652. No DC_ value starts with 27.
        /// </summary>
        public const string DC_2601 = "2601";
        public const string DC_2602 = "2602";
        public const string DC_2603 = "2603";
        public const string DC_2604 = "2604";
        public const string DC_2605 = "2605";
        public const string DC_2606 = "2606";
        public const string DC_2607 = "2607";
        public const string DC_2650 = "2650";
        public const string DC_2651 = "2651";
        public const string DC_2652 = "2652";

        #endregion
        #region DC2800P
        /// <summary>
        /// Region 28: 2801 to 2837 and 2850 to 2869, 57 values, each starting with str28.
        /// </summary>
        public const string DC_2801 = "2801";
        public const string DC_2802 = "2802";
        public const string DC_2803 = "2803";
        public const string DC_2804 = "2804";
        public const string DC_2805 = "2805";
        public const string DC_2806 = "2806";
        public const string DC_2807 = "2807";
        public const string DC_2808 = "2808";
        public const string DC_2809 = "2809";
        public const string DC_2810 = "2810";
        public const string DC_2811 = "2811";
        public const string DC_2812 = "2812";
        public const string DC_2813 = "2813";
        public const string DC_2814 = "2814";
        public const string DC_2815 = "2815";
        public const string DC_2816 = "2816";
        public const string DC_2817 = "2817";
        public const string DC_2818 = "2818";
        public const string DC_2819 = "2819";
        public const string DC_2820 = "2820";
        public const string DC_2821 = "2821";
        public const string DC_2822 = "2822";
        public const string DC_2823 = "2823";
        public const string DC_2824 = "2824";
        public const string DC_2825 = "2825";
        public const string DC_2826 = "2826";
        public const string DC_2827 = "2827";
        public const string DC_2828 = "2828";
        public const string DC_2829 = "2829";
        public const string DC_2830 = "2830";
        public const string DC_2831 = "2831";
        public const string DC_2832 = "2832";
        public const string DC_2833 = "2833";
        public const string DC_2834 = "2834";
        public const string DC_2835 = "2835";
        public const string DC_2836 = "2836";
        public const string DC_2837 = "2837";
        public const string DC_2850 = "2850";
        public const string DC_2851 = "2851";
        public const string DC_2852 = "2852";
        public const string DC_2853 = "2853";
        public const string DC_2854 = "2854";
        public const string DC_2855 = "2855";
        public const string DC_2856 = "2856";
        public const string DC_2857 = "2857";
        public const string DC_2858 = "2858";
        public const string DC_2859 = "2859";
        public const string DC_2860 = "2860";
        public const string DC_2861 = "2861";
        public const string DC_2862 = "2862";
        public const string DC_2863 = "2863";
        public const string DC_2864 = "2864";
        public const string DC_2865 = "2865";
        public const string DC_2866 = "2866";
        public const string DC_2867 = "2867";
        public const string DC_2868 = "2868";
        public const string DC_2869 = "2869";

        #endregion

        #region OUTDRG
        /// <summary>
        /// DRG_ values are five-digit strings, and the names repeat their values. Most end in 9.
        /// DRG_14120, DRG_14121, DRG_14520, DRG_14521, DRG_15032 and DRG_15033 end in 0 to 3
        /// instead. int.Parse("00019") gives 19, so the padding survives only while the codes stay
        /// as text.
        /// </summary>
        public const string DRG_00019 = "00019";
        public const string DRG_00029 = "00029";
        public const string DRG_00049 = "00049";
        public const string DRG_06209 = "06209";
        public const string DRG_06229 = "06229";
        public const string DRG_06259 = "06259";
        public const string DRG_06269 = "06269";

        /// <summary>
        /// These four rise by ten: 14039, 14049, 14059 and 14069.
        /// </summary>
        public const string DRG_14039 = "14039";
        public const string DRG_14049 = "14049";
        public const string DRG_14059 = "14059";
        public const string DRG_14069 = "14069";

        /// <summary>
        /// Two pairs in this run break the trailing-9 pattern: 14120/14121 and 14520/14521.
        /// DRG_14521 is declared before DRG_14520, which has no effect on the values.
        /// </summary>
        public const string DRG_14109 = "14109";
        public const string DRG_14119 = "14119";
        public const string DRG_14120 = "14120";
        public const string DRG_14121 = "14121";
        public const string DRG_14139 = "14139";
        public const string DRG_14149 = "14149";
        public const string DRG_14519 = "14519";
        public const string DRG_14521 = "14521";
        public const string DRG_14520 = "14520";
        public const string DRG_14539 = "14539";
        public const string DRG_14549 = "14549";
        public const string DRG_14559 = "14559";
        public const string DRG_14569 = "14569";
        public const string DRG_14579 = "14579";
        public const string DRG_14589 = "14589";

        /// <summary>
        /// DRG_15129 ends in 9, while DRG_15033 and DRG_15032 end in 3 and 2. All three share the
        /// leading "15" with str15 and the AX_15 codes.
        /// </summary>
        public const string DRG_15129 = "15129";
        public const string DRG_15033 = "15033";
        public const string DRG_15032 = "15032";

        /// <summary>
        /// Shares its "265" start with ERR_265 and the ERR_265x9 codes.
        /// </summary>
        public const string DRG_26529 = "26529";

        /// <summary>
        /// 28019 to 28379 rise by ten, 37 values, each starting with str28 and ending in 9.
        /// </summary>
        public const string DRG_28019 = "28019";
        public const string DRG_28029 = "28029";
        public const string DRG_28039 = "28039";
        public const string DRG_28049 = "28049";
        public const string DRG_28059 = "28059";
        public const string DRG_28069 = "28069";
        public const string DRG_28079 = "28079";
        public const string DRG_28089 = "28089";
        public const string DRG_28099 = "28099";
        public const string DRG_28109 = "28109";
        public const string DRG_28119 = "28119";
        public const string DRG_28129 = "28129";
        public const string DRG_28139 = "28139";
        public const string DRG_28149 = "28149";
        public const string DRG_28159 = "28159";
        public const string DRG_28169 = "28169";
        public const string DRG_28179 = "28179";
        public const string DRG_28189 = "28189";
        public const string DRG_28199 = "28199";
        public const string DRG_28209 = "28209";
        public const string DRG_28219 = "28219";
        public const string DRG_28229 = "28229";
        public const string DRG_28239 = "28239";
        public const string DRG_28249 = "28249";
        public const string DRG_28259 = "28259";
        public const string DRG_28269 = "28269";
        public const string DRG_28279 = "28279";
        public const string DRG_28289 = "28289";
        public const string DRG_28299 = "28299";
        public const string DRG_28309 = "28309";
        public const string DRG_28319 = "28319";
        public const string DRG_28329 = "28329";
        public const string DRG_28339 = "28339";
        public const string DRG_28349 = "28349";
        public const string DRG_28359 = "28359";
        public const string DRG_28369 = "28369";
        public const string DRG_28379 = "28379";

        /// <summary>
        /// 28509 to 28699 also rise by ten, 20 values. No constant falls between 28379 and 28509.
        /// </summary>
        public const string DRG_28509 = "28509";
        public const string DRG_28519 = "28519";
        public const string DRG_28529 = "28529";
        public const string DRG_28539 = "28539";
        public const string DRG_28549 = "28549";
        public const string DRG_28559 = "28559";
        public const string DRG_28569 = "28569";
        public const string DRG_28579 = "28579";
        public const string DRG_28589 = "28589";
        public const string DRG_28599 = "28599";
        public const string DRG_28609 = "28609";
        public const string DRG_28619 = "28619";
        public const string DRG_28629 = "28629";
        public const string DRG_28639 = "28639";
        public const string DRG_28649 = "28649";
        public const string DRG_28659 = "28659";
        public const string DRG_28669 = "28669";
        public const string DRG_28679 = "28679";
        public const string DRG_28689 = "28689";
        public const string DRG_28699 = "28699";

        /// <summary>
        /// Two ints placed inside the OUTDRG region. #region only groups lines for editors and has
        /// no effect on the compiled values. They equal year14 and year17, and like olderAge they
        /// are integers, not strings.
        /// </summary>
        public const int youngerAge = 14;
        public const int youngerAge2 = 17;

        #endregion
    }
}
