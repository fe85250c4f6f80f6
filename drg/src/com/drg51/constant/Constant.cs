/*
 * Holds the shared values of a code-grouping program: database selection and connection pieces,
 * single-letter and short-string codes, age, weight and time limits, bit flags, numbered error
 * codes, and long tables of string codes. Most members are compile-time constants that other code
 * reads directly. The static fields are filled once, top to bottom, when the type is first used.
 * The Oracle settings are read from ApplicationConfig.getKey at that moment, and ORACLE_URL and
 * MYSQL_URL are joined from the fields declared above them right then. The getter and setter pairs
 * at the end only read or overwrite one static field each, so a setter changes what later getters
 * return but leaves both URLs as they were first built.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;
using ikvm.@internal;

using com.drg51.util;



namespace com.drg51.constant
{
	
	/// <summary>
	/// Every member is static or const, so callers never need an instance; the base type is the
	/// Java root object class from the IKVM runtime. Const members are copied into each calling
	/// assembly at build time, so changing a const value here reaches an already built caller only
	/// when that caller is rebuilt. The static fields, by contrast, are read live on every access.
	/// </summary>
	public class Constant : global::java.lang.Object
	{
		/// <summary>
		/// Database kind codes, meant to be compared against CURRENTDB. The four values 0 to 3 are
		/// all distinct, so a switch over them has one arm per kind.
		/// </summary>
		public const int MYSQL = 1;
		/// <summary>
		/// ACCESS is 2 and is the value CURRENTDB starts with.
		/// </summary>
		public const int ACCESS = 2;
		/// <summary>
		/// ORACLE is 3; ORACLE_URL below is the connection string that goes with this kind.
		/// </summary>
		public const int ORACLE = 3;
		/// <summary>
		/// EXTERNAL is 0, which is also the default value of any int field, so an int that was
		/// never assigned compares equal to EXTERNAL.
		/// </summary>
		public const int EXTERNAL = 0;
		
		/// <summary>
		/// Public and mutable, starting at ACCESS (2). Nothing here checks what is assigned:
		/// writing 5 is accepted and then matches none of the four kinds above. Static initializers
		/// run in declaration order, so this is already set before any of the connection fields
		/// below are filled.
		/// </summary>
		public static int CURRENTDB = Constant.ACCESS;
		
		
		/// <summary>
		/// Read from ApplicationConfig.getKey once, when the type initializer runs; later changes
		/// to the configuration are not seen here. If getKey throws during that run, initialization
		/// of Constant fails, and every later use of its static fields or methods throws
		/// TypeInitializationException. Const members are unaffected, because they are compiled
		/// into the callers.
		/// </summary>
		public static System.String ORACLE_CLASS = global::com.drg51.util.ApplicationConfig.getKey("ORACLE_CLASS", "");
		/// <summary>
		/// Filled from configuration at type initialization and used as the host part of
		/// ORACLE_URL. setORACLE_SERVER_NAME can replace it later.
		/// </summary>
		public static System.String ORACLE_SERVER_NAME = global::com.drg51.util.ApplicationConfig.getKey("ORACLE_SERVER_NAME", "");
		/// <summary>
		/// Kept as text and never parsed. Whatever configuration holds, digits or not, goes into
		/// ORACLE_URL as it stands.
		/// </summary>
		public static System.String ORACLE_PORT = global::com.drg51.util.ApplicationConfig.getKey("ORACLE_PORT", "");
		/// <summary>
		/// Used as the last segment of ORACLE_URL, after the second colon.
		/// </summary>
		public static System.String ORACLE_DB_NAME = global::com.drg51.util.ApplicationConfig.getKey("ORACLE_DB_NAME", "");
		/// <summary>
		/// Read from configuration like the others. It is not part of ORACLE_URL, so it has to
		/// travel to the connection separately.
		/// </summary>
		public static System.String ORACLE_USER_NAME = global::com.drg51.util.ApplicationConfig.getKey("ORACLE_USER_NAME", "");
		/// <summary>
		/// Read once from configuration, like the other Oracle values. setORACLE_PASSWORD can
		/// overwrite it at run time, and it is not part of ORACLE_URL.
		/// </summary>
		public static System.String ORACLE_PASSWORD = global::com.drg51.util.ApplicationConfig.getKey("ORACLE_PASSWORD", "");
		/// <summary>
		/// Fixed to "tcp" rather than read from configuration. ORACLE_URL, as built below, does not
		/// include it.
		/// </summary>
		public static System.String ORACLE_NetworkProtocol = "tcp";
		
		public static System.String ORACLE_URL = "jdbc:oracle:thin:@" + ORACLE_SERVER_NAME + ":" + ORACLE_PORT + ":" + ORACLE_DB_NAME;
		
		
		
		/// <summary>
		/// A fully qualified class name held as plain text. The compiler cannot check that such a
		/// class exists, so a misspelling only shows when something tries to load it by name.
		/// </summary>
		public const System.String MYSQL_CLASS = "com.mysql.jdbc.Driver";
		/// <summary>
		/// Static and mutable, but it has no setter here. MYSQL_URL copies its value once during
		/// initialization, so assigning this field later does not reach the URL.
		/// </summary>
		public static System.String MYSQL_SERVER_NAME = "10.0.253.123";
		/// <summary>
		/// The port is kept as text and inserted into MYSQL_URL unchanged; 3306 is the usual MySQL
		/// port.
		/// </summary>
		public static System.String MYSQL_PORT = "3306";
		/// <summary>
		/// Becomes the path segment after the slash in MYSQL_URL.
		/// </summary>
		public static System.String MYSQL_DB_NAME = "DRG4";
		/// <summary>
		/// Not part of MYSQL_URL, so the user name has to be supplied alongside the URL when
		/// connecting.
		/// </summary>
		public static System.String MYSQL_USER_NAME = "root";
		/// <summary>
		/// Like the user name, it is not in MYSQL_URL and has no getter or setter here.
		/// </summary>
		public static System.String MYSQL_PASSWORD = "YOUR_MYSQL_PASSWORD";
		public static System.String MYSQL_URL = "jdbc:mysql://" + MYSQL_SERVER_NAME + ":" + MYSQL_PORT + "/" + MYSQL_DB_NAME;
		
		/// <summary>
		/// A driver class name as text, unchecked by the compiler, in the same way as MYSQL_CLASS.
		/// </summary>
		public const System.String MS_ACCESS_CLASS = "sun.jdbc.odbc.JdbcOdbcDriver";
		
		/// <summary>
		/// The doubled backslash is a C# escape, so the runtime value is Datas\DRG5.mdb with one
		/// backslash. The path is relative, so which file it names depends on the process's current
		/// directory. setMS_ACCESS_DB_FILE_NAME can replace it.
		/// </summary>
		public static System.String MS_ACCESS_DB_FILE_NAME = "Datas\\DRG5.mdb";
		
		/// <summary>
		/// Both Access credentials start as empty strings, not null. Their setters can change that.
		/// </summary>
		public static System.String MS_ACCESS_USER_NAME = "";
		public static System.String MS_ACCESS_PASSWORD = "";
		
		/// <summary>
		/// The string ends with the ODBC DBQ keyword and nothing after it, so on its own it names
		/// no database file. Because it is const, it cannot take in MS_ACCESS_DB_FILE_NAME itself,
		/// so the two have to be joined where the URL is used. Appending the default file name
		/// gives "...DBQ=Datas\DRG5.mdb".
		/// </summary>
		public const System.String MS_ACCESS_URL = "jdbc:odbc:;DRIVER=Microsoft Access Driver (*.mdb);DBQ=";
		
		
		/*Y, N B */
		public const char Y = 'Y';
		/// <summary>
		/// These are chars, not strings. Testing a string against them needs a char from it, such
		/// as s[0] == N, because "N" == N does not compile.
		/// </summary>
		public const char N = 'N';
		/// <summary>
		/// TWOSEX holds this same letter as a string, so string comparisons can use it.
		/// </summary>
		public const char B = 'B';
		/// <summary>
		/// M is compared as a single char, like the letters around it.
		/// </summary>
		public const char M = 'M';
		/// <summary>
		/// The plain char F; it is compared with == against a char, as the other letters are.
		/// </summary>
		public const char F = 'F';
		/// <summary>
		/// C is the last of the single-letter char constants; c0 below is a digit.
		/// </summary>
		public const char C = 'C';
		/// <summary>
		/// c0 is the digit character '0' (code 48), not the null character '\0'. A test c == c0
		/// therefore matches only the printed digit zero.
		/// </summary>
		public const char c0 = '0';
		/// <summary>
		/// Despite the name, this is the empty string, not null. s == nullStr is false when s is
		/// null, so a null check needs its own test.
		/// </summary>
		public const System.String nullStr = "";
		/// <summary>
		/// "00" keeps both zeros. As a string it does not equal "0", even though both parse to the
		/// number 0.
		/// </summary>
		public const System.String str00 = "00";
		/// <summary>
		/// Two-digit string codes; they are compared as text, so "15" and " 15" are different.
		/// </summary>
		public const System.String str15 = "15";
		/// <summary>
		/// str24 and str25 differ only in the last digit.
		/// </summary>
		public const System.String str24 = "24";
		/// <summary>
		/// "25" is also the prefix of several AX_ values further down, such as "25BX", so a
		/// StartsWith test on it would match those values as well.
		/// </summary>
		public const System.String str25 = "25";
		/// <summary>
		/// "28" also begins every PDC_28 and DRG_28 value, so only an exact comparison tells it
		/// apart from them.
		/// </summary>
		public const System.String str28 = "28";
		/// <summary>
		/// Same text as ERR_265. String equality cannot tell the two constants apart, so they are
		/// interchangeable wherever values are compared.
		/// </summary>
		public const System.String str265 = "265";
		
		
		/// <summary>
		/// 120 is 2 × 60 and 360 is 6 × 60. Against a count of minutes these mark two and six
		/// hours, so a value of 150 is past twoHrs but not past sixHrs.
		/// </summary>
		public const int twoHrs = 120;
		public const int sixHrs = 360;
		
		/// <summary>
		/// Double literals. 0.0481 and the others have no exact binary form, so a result computed
		/// from them can differ from the decimal figure in the last bits, and an exact == test on
		/// such a result can fail.
		/// </summary>
		public const double const1 = 0.0481;
		public const double const2 = 0.0117;
		public const double const3 = 0.0096;
		/// <summary>
		/// const4 (0.0024) is the smallest of the four; all four are below 0.05.
		/// </summary>
		public const double const4 = 0.0024;
		
		/// <summary>
		/// Single-digit string codes. As one-character digit strings, they sort in the same order
		/// as their numbers: "0" before "1" before "2" before "3".
		/// </summary>
		public const System.String PCCL_0 = "0";
		public const System.String PCCL_1 = "1";
		
		/// <summary>
		/// PCCL_2 and PCCL_3 continue the same run; the four values 0 to 3 are all different.
		/// </summary>
		public const System.String PCCL_2 = "2";
		public const System.String PCCL_3 = "3";
		
		/// <summary>
		/// The leading zero is part of the value, so "8" does not equal MDC08. Input must be
		/// zero-padded to two digits before it is compared.
		/// </summary>
		public const System.String MDC08 = "08";
		/// <summary>
		/// Same two-character format as MDC08.
		/// </summary>
		public const System.String MDC14 = "14";
		
		//DISCHT
		public const System.String DISCHT1 = "1";
		/// <summary>
		/// DISCHT1 to DISCHT9 are the strings "1" to "9", one digit each. "0" and any two-digit
		/// value match none of them.
		/// </summary>
		public const System.String DISCHT2 = "2";
		public const System.String DISCHT3 = "3";
		public const System.String DISCHT4 = "4";
		/// <summary>
		/// DISCHT5 is the middle of the nine values.
		/// </summary>
		public const System.String DISCHT5 = "5";
		public const System.String DISCHT6 = "6";
		public const System.String DISCHT7 = "7";
		public const System.String DISCHT8 = "8";
		/// <summary>
		/// DISCHT9 is the highest; a two-digit value such as "10" equals none of them.
		/// </summary>
		public const System.String DISCHT9 = "9";
		
		//age
		public const int days21 = 21;
		/// <summary>
		/// days21 and days28 are 21 and 28, exactly one week apart.
		/// </summary>
		public const int days28 = 28;
		
		/// <summary>
		/// Age limits in whole numbers. With both ends inclusive, year0 to year124 accepts 125
		/// values, 0 through 124, and 125 falls outside.
		/// </summary>
		public const int year0 = 0;
		/// <summary>
		/// Strict and inclusive tests give different results at a limit: an age of 9 passes age
		/// &lt;= year9 but fails age &lt; year9.
		/// </summary>
		public const int year9 = 9;
		public const int year11 = 11;
		/// <summary>
		/// year14 has the same value as youngerAge, and year17 the same as youngerAge2, so either
		/// name yields the same number in a comparison.
		/// </summary>
		public const int year14 = 14;
		public const int year17 = 17;
		/// <summary>
		/// year59, year64 and year65 are adjacent limits. year64 and year65 differ by one, so age
		/// &gt; year64 and age &gt;= year65 select the same ages.
		/// </summary>
		public const int year59 = 59;
		public const int year64 = 64;
		public const int year65 = 65;
		/// <summary>
		/// year124 is the largest age value in the class.
		/// </summary>
		public const int year124 = 124;
		
		//admwt
		public const int admWt999 = 999;
		/// <summary>
		/// Each limit is one below a round figure: 999, 1499 and 2499. So value &lt;= admWt999
		/// covers the same integers as value &lt; 1000. Example: 1500 is above admWt1499 and not
		/// above admWt2499.
		/// </summary>
		public const int admWt1499 = 1499;
		/// <summary>
		/// admWt2499 is the top of the three limits; every larger value is above all of them.
		/// </summary>
		public const int admWt2499 = 2499;
		
		/* BIT flag*/
		public const int W_INVALID_PROC = 8;
		public const int W_DUPLICATE_PROC = 8;
		/// <summary>
		/// 16 is 1 &lt;&lt; 4, a single bit, so it can be OR-ed into a warning word with other
		/// single-bit flags and tested with a mask.
		/// </summary>
		public const int W_CONFLICT_PROC_SEX = 16;
		
		/// <summary>
		/// Each of these three flags is its own bit (1, 2 and 4), so they combine without
		/// collision. For example, W_INVALID_SDX | W_INVALID_SDX_SEX is 5, and (w &amp;
		/// W_INVALID_SDX_SEX) != 0 tests for the second one whatever else is set.
		/// </summary>
		public const int W_INVALID_SDX = 1;
		public const int W_INVALID_SDX_DATE = 2;
		/// <summary>
		/// 4 is 1 &lt;&lt; 2, the highest of the three diagnosis-related bits.
		/// </summary>
		public const int W_INVALID_SDX_SEX = 4;
		
		public const int W_INVALID_AGE = 32;
		public const int W_INVALID_DOB = 32;
		public const int W_INVALID_SEX = 32;
		/// <summary>
		/// 128 is 1 &lt;&lt; 7 and does not overlap any lower flag in this group.
		/// </summary>
		public const int W_INVALID_DSCT = 128;
		/// <summary>
		/// 256 is 1 &lt;&lt; 8; like the others it is tested with a mask, not with ==.
		/// </summary>
		public const int W_INVALID_ADM_DATE = 256;
		/// <summary>
		/// 512 is 1 &lt;&lt; 9. The highest flag here is well within the range of an int.
		/// </summary>
		public const int W_INVALID_DSC_DATE = 512;
		
		/// <summary>
		/// These are sequential codes 1 to 10, not bits, so a result holds one code and is compared
		/// with ==. OR-ing them gives nonsense: E_NO_PDX | E_INVALID_PDX is 3, which is
		/// E_UNACCEPT_PDX.
		/// </summary>
		public const int E_NO_PDX = 1;
		public const int E_INVALID_PDX = 2;
		public const int E_UNACCEPT_PDX = 3;
		/// <summary>
		/// The numbers are consecutive, so inserting a new code in the middle would shift the
		/// meaning of every stored number after it.
		/// </summary>
		public const int E_INVALID_PDX_AGE = 4;
		public const int E_INVALID_PDX_SEX = 5;
		public const int E_ERROR_AGE = 6;
		/// <summary>
		/// E_UNGROUP_SEX (7) and E_UNGROUP_DISCHT (8) are neighbours in the same sequence.
		/// </summary>
		public const int E_UNGROUP_SEX = 7;
		public const int E_UNGROUP_DISCHT = 8;
		public const int E_ERROR_LOS = 9;
		/// <summary>
		/// 10 is the highest code; 0 is not assigned, so a zero result matches no error here.
		/// </summary>
		public const int E_UNGROUP_ADMW = 10;
		
		/// <summary>
		/// Same text as str265.
		/// </summary>
		public const System.String ERR_265 = "265";
		/// <summary>
		/// All four longer codes begin with "265" (ERR_265), so a StartsWith(ERR_265) test matches
		/// all of them, and only exact equality separates them.
		/// </summary>
		public const System.String ERR_26509 = "26509";
		public const System.String ERR_26519 = "26519";
		public const System.String ERR_26539 = "26539";
		/// <summary>
		/// ERR_26549 ends the run; the fourth digit goes 0, 1, 3, 4.
		/// </summary>
		public const System.String ERR_26549 = "26549";
		
		
		/// <summary>
		/// Chars compare by UTF-16 code, so a range test from 'A' to 'Z' accepts only upper-case
		/// ASCII letters. A lower-case 'a' falls outside it.
		/// </summary>
		public const char ICD10_FISRT_CHAR = 'A';
		/// <summary>
		/// ICD10_LAST_CHAR ('Z') is the top of that inclusive range.
		/// </summary>
		public const char ICD10_LAST_CHAR = 'Z';
		/// <summary>
		/// Four letters, all inside the 'A' to 'Z' range above. The array is a shared, mutable
		/// object: writing to one of its elements changes it for every reader for the rest of the
		/// run.
		/// </summary>
		public static char[] ICD10_FORBIDDEN_CHAR = new char[]{'V', 'W', 'X', 'Y'};
		
		/// <summary>
		/// The string "B", matching the char constant B. Use this one when the value to compare is
		/// a string.
		/// </summary>
		public const System.String TWOSEX = "B";
		
		/// <summary>
		/// An int age value. A test age &gt; olderAge is true from 55 upward.
		/// </summary>
		public const int olderAge = 54;
		/// <summary>
		/// The values repeat the name after "PDC_", so PDC_1PA is "1PA". The codes are a digit
		/// prefix, an optional "P", and a letter.
		/// </summary>
		public const System.String PDC_1PA = "1PA";
		public const System.String PDC_1PB = "1PB";
		public const System.String PDC_1PC = "1PC";
		public const System.String PDC_1PD = "1PD";
		public const System.String PDC_1PE = "1PE";
		public const System.String PDC_1PF = "1PF";
		public const System.String PDC_1PG = "1PG";
		/// <summary>
		/// The 1P run skips a letter: it goes from 1PH to 1PJ with no 1PI. Building a name by
		/// stepping through the letters would therefore produce a code that is not declared here.
		/// </summary>
		public const System.String PDC_1PH = "1PH";
		public const System.String PDC_1PJ = "1PJ";
		public const System.String PDC_1PK = "1PK";
		public const System.String PDC_1PL = "1PL";
		/// <summary>
		/// The codes without "P" for prefix 1 run from 1A to 1V. This run also has no 1I; it goes
		/// from 1H to 1J.
		/// </summary>
		public const System.String PDC_1A = "1A";
		public const System.String PDC_1B = "1B";
		public const System.String PDC_1C = "1C";
		public const System.String PDC_1D = "1D";
		public const System.String PDC_1E = "1E";
		public const System.String PDC_1F = "1F";
		public const System.String PDC_1G = "1G";
		public const System.String PDC_1H = "1H";
		public const System.String PDC_1J = "1J";
		public const System.String PDC_1K = "1K";
		public const System.String PDC_1L = "1L";
		public const System.String PDC_1M = "1M";
		public const System.String PDC_1N = "1N";
		public const System.String PDC_1P = "1P";
		public const System.String PDC_1Q = "1Q";
		public const System.String PDC_1R = "1R";
		public const System.String PDC_1S = "1S";
		public const System.String PDC_1T = "1T";
		public const System.String PDC_1U = "1U";
		public const System.String PDC_1V = "1V";
		/// <summary>
		/// Prefix 2 with "P" runs the full alphabet, 2PA to 2PZ, and unlike the 1P run it does
		/// include 2PI.
		/// </summary>
		public const System.String PDC_2PA = "2PA";
		public const System.String PDC_2PB = "2PB";
		public const System.String PDC_2PC = "2PC";
		public const System.String PDC_2PD = "2PD";
		public const System.String PDC_2PE = "2PE";
		public const System.String PDC_2PF = "2PF";
		public const System.String PDC_2PG = "2PG";
		public const System.String PDC_2PH = "2PH";
		public const System.String PDC_2PI = "2PI";
		public const System.String PDC_2PJ = "2PJ";
		public const System.String PDC_2PK = "2PK";
		public const System.String PDC_2PL = "2PL";
		public const System.String PDC_2PM = "2PM";
		public const System.String PDC_2PN = "2PN";
		public const System.String PDC_2PO = "2PO";
		public const System.String PDC_2PP = "2PP";
		public const System.String PDC_2PQ = "2PQ";
		public const System.String PDC_2PR = "2PR";
		public const System.String PDC_2PS = "2PS";
		public const System.String PDC_2PT = "2PT";
		public const System.String PDC_2PU = "2PU";
		public const System.String PDC_2PV = "2PV";
		public const System.String PDC_2PW = "2PW";
		public const System.String PDC_2PX = "2PX";
		public const System.String PDC_2PY = "2PY";
		public const System.String PDC_2PZ = "2PZ";
		/// <summary>
		/// Prefix 2 without "P" also runs the full alphabet, 2A to 2Z, with 2I and 2O included.
		/// </summary>
		public const System.String PDC_2A = "2A";
		public const System.String PDC_2B = "2B";
		public const System.String PDC_2C = "2C";
		public const System.String PDC_2D = "2D";
		public const System.String PDC_2E = "2E";
		public const System.String PDC_2F = "2F";
		public const System.String PDC_2G = "2G";
		public const System.String PDC_2H = "2H";
		public const System.String PDC_2I = "2I";
		public const System.String PDC_2J = "2J";
		public const System.String PDC_2K = "2K";
		public const System.String PDC_2L = "2L";
		public const System.String PDC_2M = "2M";
		public const System.String PDC_2N = "2N";
		public const System.String PDC_2O = "2O";
		public const System.String PDC_2P = "2P";
		public const System.String PDC_2Q = "2Q";
		public const System.String PDC_2R = "2R";
		public const System.String PDC_2S = "2S";
		public const System.String PDC_2T = "2T";
		public const System.String PDC_2U = "2U";
		public const System.String PDC_2V = "2V";
		public const System.String PDC_2W = "2W";
		public const System.String PDC_2X = "2X";
		public const System.String PDC_2Y = "2Y";
		public const System.String PDC_2Z = "2Z";
		/// <summary>
		/// Prefix 0 has only the "P" form, 0PA to 0PZ. A code such as "0A" is not declared.
		/// </summary>
		public const System.String PDC_0PA = "0PA";
		public const System.String PDC_0PB = "0PB";
		public const System.String PDC_0PC = "0PC";
		public const System.String PDC_0PD = "0PD";
		public const System.String PDC_0PE = "0PE";
		public const System.String PDC_0PF = "0PF";
		public const System.String PDC_0PG = "0PG";
		public const System.String PDC_0PH = "0PH";
		public const System.String PDC_0PI = "0PI";
		public const System.String PDC_0PJ = "0PJ";
		public const System.String PDC_0PK = "0PK";
		public const System.String PDC_0PL = "0PL";
		public const System.String PDC_0PM = "0PM";
		public const System.String PDC_0PN = "0PN";
		public const System.String PDC_0PO = "0PO";
		public const System.String PDC_0PP = "0PP";
		public const System.String PDC_0PQ = "0PQ";
		public const System.String PDC_0PR = "0PR";
		public const System.String PDC_0PS = "0PS";
		public const System.String PDC_0PT = "0PT";
		public const System.String PDC_0PU = "0PU";
		public const System.String PDC_0PV = "0PV";
		public const System.String PDC_0PW = "0PW";
		public const System.String PDC_0PX = "0PX";
		public const System.String PDC_0PY = "0PY";
		public const System.String PDC_0PZ = "0PZ";
		/// <summary>
		/// 3PA to 3PZ runs the full alphabet, like 2P and 0P.
		/// </summary>
		public const System.String PDC_3PA = "3PA";
		public const System.String PDC_3PB = "3PB";
		public const System.String PDC_3PC = "3PC";
		public const System.String PDC_3PD = "3PD";
		public const System.String PDC_3PE = "3PE";
		public const System.String PDC_3PF = "3PF";
		public const System.String PDC_3PG = "3PG";
		public const System.String PDC_3PH = "3PH";
		public const System.String PDC_3PI = "3PI";
		public const System.String PDC_3PJ = "3PJ";
		public const System.String PDC_3PK = "3PK";
		public const System.String PDC_3PL = "3PL";
		public const System.String PDC_3PM = "3PM";
		public const System.String PDC_3PN = "3PN";
		public const System.String PDC_3PO = "3PO";
		public const System.String PDC_3PP = "3PP";
		public const System.String PDC_3PQ = "3PQ";
		public const System.String PDC_3PR = "3PR";
		public const System.String PDC_3PS = "3PS";
		public const System.String PDC_3PT = "3PT";
		public const System.String PDC_3PU = "3PU";
		public const System.String PDC_3PV = "3PV";
		public const System.String PDC_3PW = "3PW";
		public const System.String PDC_3PX = "3PX";
		public const System.String PDC_3PY = "3PY";
		public const System.String PDC_3PZ = "3PZ";
		/// <summary>
		/// Prefix 3 without "P" is short: 3A to 3H.
		/// </summary>
		public const System.String PDC_3A = "3A";
		public const System.String PDC_3B = "3B";
		public const System.String PDC_3C = "3C";
		public const System.String PDC_3D = "3D";
		public const System.String PDC_3E = "3E";
		public const System.String PDC_3F = "3F";
		public const System.String PDC_3G = "3G";
		public const System.String PDC_3H = "3H";
		/// <summary>
		/// 4A to 4Z runs the full alphabet, followed by 4PA to 4PZ.
		/// </summary>
		public const System.String PDC_4A = "4A";
		public const System.String PDC_4B = "4B";
		public const System.String PDC_4C = "4C";
		public const System.String PDC_4D = "4D";
		public const System.String PDC_4E = "4E";
		public const System.String PDC_4F = "4F";
		public const System.String PDC_4G = "4G";
		public const System.String PDC_4H = "4H";
		public const System.String PDC_4I = "4I";
		public const System.String PDC_4J = "4J";
		public const System.String PDC_4K = "4K";
		public const System.String PDC_4L = "4L";
		public const System.String PDC_4M = "4M";
		public const System.String PDC_4N = "4N";
		public const System.String PDC_4O = "4O";
		public const System.String PDC_4P = "4P";
		public const System.String PDC_4Q = "4Q";
		public const System.String PDC_4R = "4R";
		public const System.String PDC_4S = "4S";
		public const System.String PDC_4T = "4T";
		public const System.String PDC_4U = "4U";
		public const System.String PDC_4V = "4V";
		public const System.String PDC_4W = "4W";
		public const System.String PDC_4X = "4X";
		public const System.String PDC_4Y = "4Y";
		public const System.String PDC_4Z = "4Z";
		/// <summary>
		/// Prefix 4 with "P"; full alphabet, 4I included.
		/// </summary>
		public const System.String PDC_4PA = "4PA";
		public const System.String PDC_4PB = "4PB";
		public const System.String PDC_4PC = "4PC";
		public const System.String PDC_4PD = "4PD";
		public const System.String PDC_4PE = "4PE";
		public const System.String PDC_4PF = "4PF";
		public const System.String PDC_4PG = "4PG";
		public const System.String PDC_4PH = "4PH";
		public const System.String PDC_4PI = "4PI";
		public const System.String PDC_4PJ = "4PJ";
		public const System.String PDC_4PK = "4PK";
		public const System.String PDC_4PL = "4PL";
		public const System.String PDC_4PM = "4PM";
		public const System.String PDC_4PN = "4PN";
		public const System.String PDC_4PO = "4PO";
		public const System.String PDC_4PP = "4PP";
		public const System.String PDC_4PQ = "4PQ";
		public const System.String PDC_4PR = "4PR";
		public const System.String PDC_4PS = "4PS";
		public const System.String PDC_4PT = "4PT";
		public const System.String PDC_4PU = "4PU";
		public const System.String PDC_4PV = "4PV";
		public const System.String PDC_4PW = "4PW";
		public const System.String PDC_4PX = "4PX";
		public const System.String PDC_4PY = "4PY";
		public const System.String PDC_4PZ = "4PZ";
		/// <summary>
		/// 5A to 5Z, then 5PA to 5PZ. Each of these also has a matching AX_ value with an X added,
		/// such as AX_5AX.
		/// </summary>
		public const System.String PDC_5A = "5A";
		public const System.String PDC_5B = "5B";
		public const System.String PDC_5C = "5C";
		public const System.String PDC_5D = "5D";
		public const System.String PDC_5E = "5E";
		public const System.String PDC_5F = "5F";
		public const System.String PDC_5G = "5G";
		public const System.String PDC_5H = "5H";
		public const System.String PDC_5I = "5I";
		public const System.String PDC_5J = "5J";
		public const System.String PDC_5K = "5K";
		public const System.String PDC_5L = "5L";
		public const System.String PDC_5M = "5M";
		public const System.String PDC_5N = "5N";
		public const System.String PDC_5O = "5O";
		public const System.String PDC_5P = "5P";
		public const System.String PDC_5Q = "5Q";
		public const System.String PDC_5R = "5R";
		public const System.String PDC_5S = "5S";
		public const System.String PDC_5T = "5T";
		public const System.String PDC_5U = "5U";
		public const System.String PDC_5V = "5V";
		public const System.String PDC_5W = "5W";
		public const System.String PDC_5X = "5X";
		public const System.String PDC_5Y = "5Y";
		public const System.String PDC_5Z = "5Z";
		/// <summary>
		/// 5PA to 5PZ; the AX_5P..X constants further down follow this same letter run.
		/// </summary>
		public const System.String PDC_5PA = "5PA";
		public const System.String PDC_5PB = "5PB";
		public const System.String PDC_5PC = "5PC";
		public const System.String PDC_5PD = "5PD";
		public const System.String PDC_5PE = "5PE";
		public const System.String PDC_5PF = "5PF";
		public const System.String PDC_5PG = "5PG";
		public const System.String PDC_5PH = "5PH";
		public const System.String PDC_5PI = "5PI";
		public const System.String PDC_5PJ = "5PJ";
		public const System.String PDC_5PK = "5PK";
		public const System.String PDC_5PL = "5PL";
		public const System.String PDC_5PM = "5PM";
		public const System.String PDC_5PN = "5PN";
		public const System.String PDC_5PO = "5PO";
		public const System.String PDC_5PP = "5PP";
		public const System.String PDC_5PQ = "5PQ";
		public const System.String PDC_5PR = "5PR";
		public const System.String PDC_5PS = "5PS";
		public const System.String PDC_5PT = "5PT";
		public const System.String PDC_5PU = "5PU";
		public const System.String PDC_5PV = "5PV";
		public const System.String PDC_5PW = "5PW";
		public const System.String PDC_5PX = "5PX";
		public const System.String PDC_5PY = "5PY";
		public const System.String PDC_5PZ = "5PZ";
		/// <summary>
		/// Prefix 6 has both forms over the full alphabet: 6A to 6Z and 6PA to 6PZ.
		/// </summary>
		public const System.String PDC_6A = "6A";
		public const System.String PDC_6B = "6B";
		public const System.String PDC_6C = "6C";
		public const System.String PDC_6D = "6D";
		public const System.String PDC_6E = "6E";
		public const System.String PDC_6F = "6F";
		public const System.String PDC_6G = "6G";
		public const System.String PDC_6H = "6H";
		public const System.String PDC_6I = "6I";
		public const System.String PDC_6J = "6J";
		public const System.String PDC_6K = "6K";
		public const System.String PDC_6L = "6L";
		public const System.String PDC_6M = "6M";
		public const System.String PDC_6N = "6N";
		public const System.String PDC_6O = "6O";
		public const System.String PDC_6P = "6P";
		public const System.String PDC_6Q = "6Q";
		public const System.String PDC_6R = "6R";
		public const System.String PDC_6S = "6S";
		public const System.String PDC_6T = "6T";
		public const System.String PDC_6U = "6U";
		public const System.String PDC_6V = "6V";
		public const System.String PDC_6W = "6W";
		public const System.String PDC_6X = "6X";
		public const System.String PDC_6Y = "6Y";
		public const System.String PDC_6Z = "6Z";
		/// <summary>
		/// 6PA to 6PZ; AX_6PBX is the only AX_ value built on this run.
		/// </summary>
		public const System.String PDC_6PA = "6PA";
		public const System.String PDC_6PB = "6PB";
		public const System.String PDC_6PC = "6PC";
		public const System.String PDC_6PD = "6PD";
		public const System.String PDC_6PE = "6PE";
		public const System.String PDC_6PF = "6PF";
		public const System.String PDC_6PG = "6PG";
		public const System.String PDC_6PH = "6PH";
		public const System.String PDC_6PI = "6PI";
		public const System.String PDC_6PJ = "6PJ";
		public const System.String PDC_6PK = "6PK";
		public const System.String PDC_6PL = "6PL";
		public const System.String PDC_6PM = "6PM";
		public const System.String PDC_6PN = "6PN";
		public const System.String PDC_6PO = "6PO";
		public const System.String PDC_6PP = "6PP";
		public const System.String PDC_6PQ = "6PQ";
		public const System.String PDC_6PR = "6PR";
		public const System.String PDC_6PS = "6PS";
		public const System.String PDC_6PT = "6PT";
		public const System.String PDC_6PU = "6PU";
		public const System.String PDC_6PV = "6PV";
		public const System.String PDC_6PW = "6PW";
		public const System.String PDC_6PX = "6PX";
		public const System.String PDC_6PY = "6PY";
		public const System.String PDC_6PZ = "6PZ";
		/// <summary>
		/// Prefix 7 without "P" is 7A to 7E only.
		/// </summary>
		public const System.String PDC_7A = "7A";
		public const System.String PDC_7B = "7B";
		public const System.String PDC_7C = "7C";
		public const System.String PDC_7D = "7D";
		public const System.String PDC_7E = "7E";
		/// <summary>
		/// 7PA to 7PH, eight codes.
		/// </summary>
		public const System.String PDC_7PA = "7PA";
		public const System.String PDC_7PB = "7PB";
		public const System.String PDC_7PC = "7PC";
		public const System.String PDC_7PD = "7PD";
		public const System.String PDC_7PE = "7PE";
		public const System.String PDC_7PF = "7PF";
		public const System.String PDC_7PG = "7PG";
		public const System.String PDC_7PH = "7PH";
		/// <summary>
		/// Prefix 8 also has a "Q" form, 8QA to 8QF. AX_8QA, AX_8QB and AX_8QC hold the same text
		/// as the first three, so a string comparison cannot tell which constant a value came from.
		/// </summary>
		public const System.String PDC_8QA = "8QA";
		public const System.String PDC_8QB = "8QB";
		public const System.String PDC_8QC = "8QC";
		public const System.String PDC_8QD = "8QD";
		public const System.String PDC_8QE = "8QE";
		public const System.String PDC_8QF = "8QF";
		/// <summary>
		/// 8PA to 8PZ runs the full alphabet.
		/// </summary>
		public const System.String PDC_8PA = "8PA";
		public const System.String PDC_8PB = "8PB";
		public const System.String PDC_8PC = "8PC";
		public const System.String PDC_8PD = "8PD";
		public const System.String PDC_8PE = "8PE";
		public const System.String PDC_8PF = "8PF";
		public const System.String PDC_8PG = "8PG";
		public const System.String PDC_8PH = "8PH";
		public const System.String PDC_8PI = "8PI";
		public const System.String PDC_8PJ = "8PJ";
		public const System.String PDC_8PK = "8PK";
		public const System.String PDC_8PL = "8PL";
		public const System.String PDC_8PM = "8PM";
		public const System.String PDC_8PN = "8PN";
		public const System.String PDC_8PO = "8PO";
		public const System.String PDC_8PP = "8PP";
		public const System.String PDC_8PQ = "8PQ";
		public const System.String PDC_8PR = "8PR";
		public const System.String PDC_8PS = "8PS";
		public const System.String PDC_8PT = "8PT";
		public const System.String PDC_8PU = "8PU";
		public const System.String PDC_8PV = "8PV";
		public const System.String PDC_8PW = "8PW";
		public const System.String PDC_8PX = "8PX";
		public const System.String PDC_8PY = "8PY";
		public const System.String PDC_8PZ = "8PZ";
		/// <summary>
		/// 8A to 8Z, full alphabet.
		/// </summary>
		public const System.String PDC_8A = "8A";
		public const System.String PDC_8B = "8B";
		public const System.String PDC_8C = "8C";
		public const System.String PDC_8D = "8D";
		public const System.String PDC_8E = "8E";
		public const System.String PDC_8F = "8F";
		public const System.String PDC_8G = "8G";
		public const System.String PDC_8H = "8H";
		public const System.String PDC_8I = "8I";
		public const System.String PDC_8J = "8J";
		public const System.String PDC_8K = "8K";
		public const System.String PDC_8L = "8L";
		public const System.String PDC_8M = "8M";
		public const System.String PDC_8N = "8N";
		public const System.String PDC_8O = "8O";
		public const System.String PDC_8P = "8P";
		public const System.String PDC_8Q = "8Q";
		public const System.String PDC_8R = "8R";
		public const System.String PDC_8S = "8S";
		public const System.String PDC_8T = "8T";
		public const System.String PDC_8U = "8U";
		public const System.String PDC_8V = "8V";
		public const System.String PDC_8W = "8W";
		public const System.String PDC_8X = "8X";
		public const System.String PDC_8Y = "8Y";
		public const System.String PDC_8Z = "8Z";
		/// <summary>
		/// 9PA to 9PJ runs without a gap, 9PI included.
		/// </summary>
		public const System.String PDC_9PA = "9PA";
		public const System.String PDC_9PB = "9PB";
		public const System.String PDC_9PC = "9PC";
		public const System.String PDC_9PD = "9PD";
		public const System.String PDC_9PE = "9PE";
		public const System.String PDC_9PF = "9PF";
		public const System.String PDC_9PG = "9PG";
		public const System.String PDC_9PH = "9PH";
		public const System.String PDC_9PI = "9PI";
		public const System.String PDC_9PJ = "9PJ";
		/// <summary>
		/// 9A to 9H, eight codes.
		/// </summary>
		public const System.String PDC_9A = "9A";
		public const System.String PDC_9B = "9B";
		public const System.String PDC_9C = "9C";
		public const System.String PDC_9D = "9D";
		public const System.String PDC_9E = "9E";
		public const System.String PDC_9F = "9F";
		public const System.String PDC_9G = "9G";
		public const System.String PDC_9H = "9H";
		/// <summary>
		/// Two-digit prefixes start here. "10PA" has four characters, so code that assumes a
		/// one-digit prefix would split it in the wrong place. The 10P run has no 10PI; it goes
		/// from 10PH to 10PJ.
		/// </summary>
		public const System.String PDC_10PA = "10PA";
		public const System.String PDC_10PB = "10PB";
		public const System.String PDC_10PC = "10PC";
		public const System.String PDC_10PD = "10PD";
		public const System.String PDC_10PE = "10PE";
		public const System.String PDC_10PF = "10PF";
		public const System.String PDC_10PG = "10PG";
		public const System.String PDC_10PH = "10PH";
		public const System.String PDC_10PJ = "10PJ";
		/// <summary>
		/// 10A to 10F.
		/// </summary>
		public const System.String PDC_10A = "10A";
		public const System.String PDC_10B = "10B";
		public const System.String PDC_10C = "10C";
		public const System.String PDC_10D = "10D";
		public const System.String PDC_10E = "10E";
		public const System.String PDC_10F = "10F";
		/// <summary>
		/// 11PA to 11PL, again without 11PI.
		/// </summary>
		public const System.String PDC_11PA = "11PA";
		public const System.String PDC_11PB = "11PB";
		public const System.String PDC_11PC = "11PC";
		public const System.String PDC_11PD = "11PD";
		public const System.String PDC_11PE = "11PE";
		public const System.String PDC_11PF = "11PF";
		public const System.String PDC_11PG = "11PG";
		public const System.String PDC_11PH = "11PH";
		public const System.String PDC_11PJ = "11PJ";
		public const System.String PDC_11PK = "11PK";
		public const System.String PDC_11PL = "11PL";
		/// <summary>
		/// 11A to 11K, with no 11I.
		/// </summary>
		public const System.String PDC_11A = "11A";
		public const System.String PDC_11B = "11B";
		public const System.String PDC_11C = "11C";
		public const System.String PDC_11D = "11D";
		public const System.String PDC_11E = "11E";
		public const System.String PDC_11F = "11F";
		public const System.String PDC_11G = "11G";
		public const System.String PDC_11H = "11H";
		public const System.String PDC_11J = "11J";
		public const System.String PDC_11K = "11K";
		/// <summary>
		/// Prefix 12 lists the plain form (12A to 12E) before the "P" form (12PA to 12PG).
		/// Declaration order has no effect on const values.
		/// </summary>
		public const System.String PDC_12A = "12A";
		public const System.String PDC_12B = "12B";
		public const System.String PDC_12C = "12C";
		public const System.String PDC_12D = "12D";
		public const System.String PDC_12E = "12E";
		/// <summary>
		/// 12PA to 12PG, seven codes.
		/// </summary>
		public const System.String PDC_12PA = "12PA";
		public const System.String PDC_12PB = "12PB";
		public const System.String PDC_12PC = "12PC";
		public const System.String PDC_12PD = "12PD";
		public const System.String PDC_12PE = "12PE";
		public const System.String PDC_12PF = "12PF";
		public const System.String PDC_12PG = "12PG";
		/// <summary>
		/// 13PA to 13PL, without 13PI.
		/// </summary>
		public const System.String PDC_13PA = "13PA";
		public const System.String PDC_13PB = "13PB";
		public const System.String PDC_13PC = "13PC";
		public const System.String PDC_13PD = "13PD";
		public const System.String PDC_13PE = "13PE";
		public const System.String PDC_13PF = "13PF";
		public const System.String PDC_13PG = "13PG";
		public const System.String PDC_13PH = "13PH";
		public const System.String PDC_13PJ = "13PJ";
		public const System.String PDC_13PK = "13PK";
		public const System.String PDC_13PL = "13PL";
		/// <summary>
		/// 13A to 13F.
		/// </summary>
		public const System.String PDC_13A = "13A";
		public const System.String PDC_13B = "13B";
		public const System.String PDC_13C = "13C";
		public const System.String PDC_13D = "13D";
		public const System.String PDC_13E = "13E";
		public const System.String PDC_13F = "13F";
		/// <summary>
		/// Prefix 14 has no "P" codes in this table, only 14A to 14L, without 14I. Several
		/// AX_14P..X values exist all the same.
		/// </summary>
		public const System.String PDC_14A = "14A";
		public const System.String PDC_14B = "14B";
		public const System.String PDC_14C = "14C";
		public const System.String PDC_14D = "14D";
		public const System.String PDC_14E = "14E";
		public const System.String PDC_14F = "14F";
		public const System.String PDC_14G = "14G";
		public const System.String PDC_14H = "14H";
		public const System.String PDC_14J = "14J";
		public const System.String PDC_14K = "14K";
		public const System.String PDC_14L = "14L";
		/// <summary>
		/// Prefix 15 has no PDC_ entries and prefix 16 starts here; several AX_15 values exist
		/// below all the same.
		/// </summary>
		public const System.String PDC_16PA = "16PA";
		public const System.String PDC_16PB = "16PB";
		public const System.String PDC_16PC = "16PC";
		public const System.String PDC_16A = "16A";
		public const System.String PDC_16B = "16B";
		public const System.String PDC_16C = "16C";
		/// <summary>
		/// Prefix 17 has one "P" code and three plain ones.
		/// </summary>
		public const System.String PDC_17PA = "17PA";
		public const System.String PDC_17A = "17A";
		public const System.String PDC_17B = "17B";
		public const System.String PDC_17C = "17C";
		/// <summary>
		/// 18A to 18K, with no 18I.
		/// </summary>
		public const System.String PDC_18A = "18A";
		public const System.String PDC_18B = "18B";
		public const System.String PDC_18C = "18C";
		public const System.String PDC_18D = "18D";
		public const System.String PDC_18E = "18E";
		public const System.String PDC_18F = "18F";
		public const System.String PDC_18G = "18G";
		public const System.String PDC_18H = "18H";
		public const System.String PDC_18J = "18J";
		public const System.String PDC_18K = "18K";
		/// <summary>
		/// 19A to 19M, with no 19I; this is the longest plain run among the two-digit prefixes.
		/// </summary>
		public const System.String PDC_19A = "19A";
		public const System.String PDC_19B = "19B";
		public const System.String PDC_19C = "19C";
		public const System.String PDC_19D = "19D";
		public const System.String PDC_19E = "19E";
		public const System.String PDC_19F = "19F";
		public const System.String PDC_19G = "19G";
		public const System.String PDC_19H = "19H";
		public const System.String PDC_19J = "19J";
		public const System.String PDC_19K = "19K";
		public const System.String PDC_19L = "19L";
		public const System.String PDC_19M = "19M";
		/// <summary>
		/// 20A to 20F; prefix 20 has no "P" form.
		/// </summary>
		public const System.String PDC_20A = "20A";
		public const System.String PDC_20B = "20B";
		public const System.String PDC_20C = "20C";
		public const System.String PDC_20D = "20D";
		public const System.String PDC_20E = "20E";
		public const System.String PDC_20F = "20F";
		/// <summary>
		/// 21PA to 21PF, then 21A to 21E.
		/// </summary>
		public const System.String PDC_21PA = "21PA";
		public const System.String PDC_21PB = "21PB";
		public const System.String PDC_21PC = "21PC";
		public const System.String PDC_21PD = "21PD";
		public const System.String PDC_21PE = "21PE";
		public const System.String PDC_21PF = "21PF";
		public const System.String PDC_21A = "21A";
		public const System.String PDC_21B = "21B";
		public const System.String PDC_21C = "21C";
		public const System.String PDC_21D = "21D";
		public const System.String PDC_21E = "21E";
		/// <summary>
		/// Prefix 22 has three plain codes and a single "P" code.
		/// </summary>
		public const System.String PDC_22A = "22A";
		public const System.String PDC_22B = "22B";
		public const System.String PDC_22C = "22C";
		public const System.String PDC_22PA = "22PA";
		/// <summary>
		/// 23A to 23D. Prefixes 24 to 27 have no PDC_ entries; 28 follows.
		/// </summary>
		public const System.String PDC_23A = "23A";
		public const System.String PDC_23B = "23B";
		public const System.String PDC_23C = "23C";
		public const System.String PDC_23D = "23D";
		/// <summary>
		/// The 28P run starts at 28PB (there is no 28PA) and has no 28PI or 28PO, going from 28PH
		/// to 28PJ and from 28PN to 28PP.
		/// </summary>
		public const System.String PDC_28PB = "28PB";
		public const System.String PDC_28PC = "28PC";
		public const System.String PDC_28PD = "28PD";
		public const System.String PDC_28PE = "28PE";
		public const System.String PDC_28PF = "28PF";
		public const System.String PDC_28PG = "28PG";
		public const System.String PDC_28PH = "28PH";
		public const System.String PDC_28PJ = "28PJ";
		public const System.String PDC_28PK = "28PK";
		public const System.String PDC_28PL = "28PL";
		public const System.String PDC_28PM = "28PM";
		public const System.String PDC_28PN = "28PN";
		public const System.String PDC_28PP = "28PP";
		public const System.String PDC_28PQ = "28PQ";
		public const System.String PDC_28PR = "28PR";
		public const System.String PDC_28PS = "28PS";
		public const System.String PDC_28PT = "28PT";
		public const System.String PDC_28PU = "28PU";
		public const System.String PDC_28PV = "28PV";
		public const System.String PDC_28PW = "28PW";
		public const System.String PDC_28PX = "28PX";
		public const System.String PDC_28PY = "28PY";
		public const System.String PDC_28PZ = "28PZ";
		/// <summary>
		/// 28QA to 28QK, without 28QI.
		/// </summary>
		public const System.String PDC_28QA = "28QA";
		public const System.String PDC_28QB = "28QB";
		public const System.String PDC_28QC = "28QC";
		public const System.String PDC_28QD = "28QD";
		public const System.String PDC_28QE = "28QE";
		public const System.String PDC_28QF = "28QF";
		public const System.String PDC_28QG = "28QG";
		public const System.String PDC_28QH = "28QH";
		public const System.String PDC_28QJ = "28QJ";
		public const System.String PDC_28QK = "28QK";
		/// <summary>
		/// Values repeat the name after "AX_" and, apart from AX_8QA, AX_8QB and AX_8QC, each ends
		/// with "X". Prefix 99 appears only in this table, never among the PDC_ codes.
		/// </summary>
		public const System.String AX_1BX = "1BX";
		public const System.String AX_1CX = "1CX";
		/// <summary>
		/// "99BX" and "99CX" share the ending of "1BX" and "1CX", so only a full comparison
		/// separates the prefixes.
		/// </summary>
		public const System.String AX_99BX = "99BX";
		public const System.String AX_99CX = "99CX";
		public const System.String AX_1PBX = "1PBX";
		public const System.String AX_99PBX = "99PBX";
		public const System.String AX_99PCX = "99PCX";
		public const System.String AX_99PDX = "99PDX";
		public const System.String AX_99PEX = "99PEX";
		public const System.String AX_99PFX = "99PFX";
		public const System.String AX_2BX = "2BX";
		public const System.String AX_2PCX = "2PCX";
		public const System.String AX_2PDX = "2PDX";
		/// <summary>
		/// Prefix 0 here has plain forms (0BX to 0EX), although the PDC_ table has only 0P codes.
		/// </summary>
		public const System.String AX_0BX = "0BX";
		public const System.String AX_0CX = "0CX";
		public const System.String AX_0DX = "0DX";
		public const System.String AX_0EX = "0EX";
		public const System.String AX_0PCX = "0PCX";
		public const System.String AX_3BX = "3BX";
		public const System.String AX_3PCX = "3PCX";
		public const System.String AX_3PBX = "3PBX";
		public const System.String AX_3PDX = "3PDX";
		public const System.String AX_3PEX = "3PEX";
		public const System.String AX_4PCX = "4PCX";
		public const System.String AX_4PBX = "4PBX";
		public const System.String AX_4PDX = "4PDX";
		public const System.String AX_4PEX = "4PEX";
		public const System.String AX_4BX = "4BX";
		/// <summary>
		/// 5AX to 5ZX runs the full alphabet, each value being a PDC_5 code with "X" appended.
		/// </summary>
		public const System.String AX_5AX = "5AX";
		public const System.String AX_5BX = "5BX";
		public const System.String AX_5CX = "5CX";
		public const System.String AX_5DX = "5DX";
		public const System.String AX_5EX = "5EX";
		public const System.String AX_5FX = "5FX";
		public const System.String AX_5GX = "5GX";
		public const System.String AX_5HX = "5HX";
		public const System.String AX_5IX = "5IX";
		public const System.String AX_5JX = "5JX";
		public const System.String AX_5KX = "5KX";
		public const System.String AX_5LX = "5LX";
		public const System.String AX_5MX = "5MX";
		public const System.String AX_5NX = "5NX";
		public const System.String AX_5OX = "5OX";
		public const System.String AX_5PX = "5PX";
		public const System.String AX_5QX = "5QX";
		public const System.String AX_5RX = "5RX";
		public const System.String AX_5SX = "5SX";
		public const System.String AX_5TX = "5TX";
		public const System.String AX_5UX = "5UX";
		public const System.String AX_5VX = "5VX";
		public const System.String AX_5WX = "5WX";
		public const System.String AX_5XX = "5XX";
		public const System.String AX_5YX = "5YX";
		public const System.String AX_5ZX = "5ZX";
		/// <summary>
		/// 5PAX to 5PZX follows the PDC_5PA to PDC_5PZ run letter for letter.
		/// </summary>
		public const System.String AX_5PAX = "5PAX";
		public const System.String AX_5PBX = "5PBX";
		public const System.String AX_5PCX = "5PCX";
		public const System.String AX_5PDX = "5PDX";
		public const System.String AX_5PEX = "5PEX";
		public const System.String AX_5PFX = "5PFX";
		public const System.String AX_5PGX = "5PGX";
		public const System.String AX_5PHX = "5PHX";
		public const System.String AX_5PIX = "5PIX";
		public const System.String AX_5PJX = "5PJX";
		public const System.String AX_5PKX = "5PKX";
		public const System.String AX_5PLX = "5PLX";
		public const System.String AX_5PMX = "5PMX";
		public const System.String AX_5PNX = "5PNX";
		public const System.String AX_5POX = "5POX";
		public const System.String AX_5PPX = "5PPX";
		public const System.String AX_5PQX = "5PQX";
		public const System.String AX_5PRX = "5PRX";
		public const System.String AX_5PSX = "5PSX";
		public const System.String AX_5PTX = "5PTX";
		public const System.String AX_5PUX = "5PUX";
		public const System.String AX_5PVX = "5PVX";
		public const System.String AX_5PWX = "5PWX";
		public const System.String AX_5PXX = "5PXX";
		public const System.String AX_5PYX = "5PYX";
		public const System.String AX_5PZX = "5PZX";
		
		
		/// <summary>
		/// Prefix 6 here has just three values: 6BX, 6CX and 6PBX.
		/// </summary>
		public const System.String AX_6BX = "6BX";
		public const System.String AX_6CX = "6CX";
		public const System.String AX_6PBX = "6PBX";
		public const System.String AX_7PBX = "7PBX";
		public const System.String AX_7PCX = "7PCX";
		public const System.String AX_7PDX = "7PDX";
		/// <summary>
		/// These three values have no trailing X and equal PDC_8QA, PDC_8QB and PDC_8QC exactly.
		/// </summary>
		public const System.String AX_8QA = "8QA";
		public const System.String AX_8QB = "8QB";
		public const System.String AX_8QC = "8QC";
		/// <summary>
		/// AX_8PBX is declared before AX_8PAX; declaration order has no effect on const values.
		/// </summary>
		public const System.String AX_8PBX = "8PBX";
		public const System.String AX_8PAX = "8PAX";
		public const System.String AX_8PCX = "8PCX";
		public const System.String AX_8PDX = "8PDX";
		public const System.String AX_8PEX = "8PEX";
		public const System.String AX_8PFX = "8PFX";
		/// <summary>
		/// 9BX, then 9PBX to 9PFX.
		/// </summary>
		public const System.String AX_9BX = "9BX";
		public const System.String AX_9PBX = "9PBX";
		public const System.String AX_9PCX = "9PCX";
		public const System.String AX_9PDX = "9PDX";
		public const System.String AX_9PEX = "9PEX";
		public const System.String AX_9PFX = "9PFX";
		/// <summary>
		/// Two-digit prefixes start here, with a five-character value.
		/// </summary>
		public const System.String AX_10PBX = "10PBX";
		public const System.String AX_11PBX = "11PBX";
		public const System.String AX_11PCX = "11PCX";
		public const System.String AX_12PBX = "12PBX";
		public const System.String AX_13PBX = "13PBX";
		/// <summary>
		/// Prefix 14 has the most AX_ values of the two-digit prefixes, spread over this run and
		/// the next.
		/// </summary>
		public const System.String AX_14BX = "14BX";
		public const System.String AX_14CX = "14CX";
		public const System.String AX_14DX = "14DX";
		
		/// <summary>
		/// The 14P values are not in letter order (PB, PC, PG, PH, then PD, PE, PF, PJ). Since
		/// these are consts, the order matters only to a reader searching the list.
		/// </summary>
		public const System.String AX_14PBX = "14PBX";
		public const System.String AX_14PCX = "14PCX";
		public const System.String AX_14PGX = "14PGX";
		public const System.String AX_14PHX = "14PHX";
		public const System.String AX_14FX = "14FX";
		public const System.String AX_14GX = "14GX";
		public const System.String AX_14HX = "14HX";
		public const System.String AX_14JX = "14JX";
		public const System.String AX_14EX = "14EX";
		public const System.String AX_14KX = "14KX";
		public const System.String AX_14PDX = "14PDX";
		public const System.String AX_14PEX = "14PEX";
		public const System.String AX_14PFX = "14PFX";
		public const System.String AX_14PJX = "14PJX";
		/// <summary>
		/// Prefix 15 appears here but has no PDC_ counterpart.
		/// </summary>
		public const System.String AX_15BX = "15BX";
		public const System.String AX_15CX = "15CX";
		public const System.String AX_15PBX = "15PBX";
		public const System.String AX_15PCX = "15PCX";
		public const System.String AX_15PDX = "15PDX";
		public const System.String AX_15PEX = "15PEX";
		public const System.String AX_16PBX = "16PBX";
		public const System.String AX_17PBX = "17PBX";
		/// <summary>
		/// AX_18BX is the only prefix-18 value.
		/// </summary>
		public const System.String AX_18BX = "18BX";
		
		/// <summary>
		/// AX_19PBX; there is no PDC_19P code in the PDC_ table.
		/// </summary>
		public const System.String AX_19PBX = "19PBX";
		
		/// <summary>
		/// Prefix 22 and up; prefixes 24 and 25 appear here though they have no PDC_ codes.
		/// </summary>
		public const System.String AX_22BX = "22BX";
		public const System.String AX_23BX = "23BX";
		public const System.String AX_23PBX = "23PBX";
		public const System.String AX_24PBX = "24PBX";
		public const System.String AX_25BX = "25BX";
		public const System.String AX_25CX = "25CX";
		public const System.String AX_25DX = "25DX";
		/// <summary>
		/// Prefix 28: four plain values (28BX to 28EX) and one "P" value.
		/// </summary>
		public const System.String AX_28BX = "28BX";
		public const System.String AX_28CX = "28CX";
		public const System.String AX_28DX = "28DX";
		public const System.String AX_28EX = "28EX";
		public const System.String AX_28PBX = "28PBX";
		/// <summary>
		/// Four-character codes beginning with 'Z', inside the ICD10_FISRT_CHAR to ICD10_LAST_CHAR
		/// range. They differ only in the last digit, so only an exact comparison tells them apart.
		/// </summary>
		public const System.String PDX_Z510 = "Z510";
		public const System.String PDX_Z511 = "Z511";
		
		/// <summary>
		/// Nine letters, A to J without I, so Array.IndexOf(bodySite, 'I') returns -1. Like
		/// ICD10_FORBIDDEN_CHAR, this is a shared mutable array that any code can change.
		/// </summary>
		public static char[] bodySite = new char[]{'A', 'B', 'C', 'D', 'E', 'F', 'G', 'H', 'J'};
		
		
		
		/// <summary>
		/// One-letter string codes; CASE_ADJ_S and CASE_ADJ_L are strings, not chars.
		/// </summary>
		public const System.String CASE_ADJ_S = "S";
		public const System.String CASE_ADJ_L = "L";
		
		/*MDC RESULT TYPE*/
		public const System.String DC_TYPE_P = "P";
		/// <summary>
		/// "NP" ends with "P", so EndsWith(DC_TYPE_P) and Contains(DC_TYPE_P) are true for both
		/// types. Only an exact equality tells them apart.
		/// </summary>
		public const System.String DC_TYPE_NP = "NP";
		
		//MDC 00
		public const System.String DC_0001 = "0001";
		/// <summary>
		/// The values are four-character strings whose first two digits match the group heading
		/// above them. In this first group, "0003" is not declared.
		/// </summary>
		public const System.String DC_0002 = "0002";
		public const System.String DC_0004 = "0004";
		
		//MDC 01
		public const System.String DC_0101 = "0101";
		/// <summary>
		/// This group runs 0101 to 0117 and then 0150 to 0176. Kept as strings, the leading zero
		/// stays; parsing "0101" to int gives 101, which no longer matches the text.
		/// </summary>
		public const System.String DC_0102 = "0102";
		public const System.String DC_0103 = "0103";
		public const System.String DC_0104 = "0104";
		public const System.String DC_0105 = "0105";
		public const System.String DC_0106 = "0106";
		public const System.String DC_0107 = "0107";
		public const System.String DC_0108 = "0108";
		public const System.String DC_0109 = "0109";
		public const System.String DC_0110 = "0110";
		public const System.String DC_0111 = "0111";
		public const System.String DC_0112 = "0112";
		public const System.String DC_0113 = "0113";
		public const System.String DC_0114 = "0114";
		public const System.String DC_0115 = "0115";
		public const System.String DC_0116 = "0116";
		public const System.String DC_0117 = "0117";
		/// <summary>
		/// The second run of the group starts at 50, a pattern repeated in most later groups.
		/// </summary>
		public const System.String DC_0150 = "0150";
		public const System.String DC_0151 = "0151";
		public const System.String DC_0152 = "0152";
		public const System.String DC_0153 = "0153";
		public const System.String DC_0154 = "0154";
		public const System.String DC_0155 = "0155";
		public const System.String DC_0156 = "0156";
		public const System.String DC_0157 = "0157";
		public const System.String DC_0158 = "0158";
		public const System.String DC_0159 = "0159";
		public const System.String DC_0160 = "0160";
		public const System.String DC_0161 = "0161";
		public const System.String DC_0162 = "0162";
		public const System.String DC_0163 = "0163";
		public const System.String DC_0164 = "0164";
		public const System.String DC_0165 = "0165";
		public const System.String DC_0166 = "0166";
		public const System.String DC_0167 = "0167";
		public const System.String DC_0168 = "0168";
		public const System.String DC_0169 = "0169";
		public const System.String DC_0170 = "0170";
		public const System.String DC_0171 = "0171";
		public const System.String DC_0172 = "0172";
		public const System.String DC_0173 = "0173";
		public const System.String DC_0174 = "0174";
		public const System.String DC_0175 = "0175";
		public const System.String DC_0176 = "0176";
		
		//MDC 02
		public const System.String DC_0201 = "0201";
		/// <summary>
		/// 0201 to 0215, then 0250 to 0255.
		/// </summary>
		public const System.String DC_0202 = "0202";
		public const System.String DC_0203 = "0203";
		public const System.String DC_0204 = "0204";
		public const System.String DC_0205 = "0205";
		public const System.String DC_0206 = "0206";
		public const System.String DC_0207 = "0207";
		public const System.String DC_0208 = "0208";
		public const System.String DC_0209 = "0209";
		public const System.String DC_0210 = "0210";
		public const System.String DC_0211 = "0211";
		public const System.String DC_0212 = "0212";
		public const System.String DC_0213 = "0213";
		public const System.String DC_0214 = "0214";
		public const System.String DC_0215 = "0215";
		/// <summary>
		/// 0250 starts the second run of this group.
		/// </summary>
		public const System.String DC_0250 = "0250";
		public const System.String DC_0251 = "0251";
		public const System.String DC_0252 = "0252";
		public const System.String DC_0253 = "0253";
		public const System.String DC_0254 = "0254";
		public const System.String DC_0255 = "0255";
		
		//MDC 03
		public const System.String DC_0301 = "0301";
		/// <summary>
		/// 0301 to 0323, then 0350 to 0362.
		/// </summary>
		public const System.String DC_0302 = "0302";
		public const System.String DC_0303 = "0303";
		public const System.String DC_0304 = "0304";
		public const System.String DC_0305 = "0305";
		public const System.String DC_0306 = "0306";
		public const System.String DC_0307 = "0307";
		public const System.String DC_0308 = "0308";
		public const System.String DC_0309 = "0309";
		public const System.String DC_0310 = "0310";
		public const System.String DC_0311 = "0311";
		public const System.String DC_0312 = "0312";
		public const System.String DC_0313 = "0313";
		public const System.String DC_0314 = "0314";
		public const System.String DC_0315 = "0315";
		public const System.String DC_0316 = "0316";
		public const System.String DC_0317 = "0317";
		public const System.String DC_0318 = "0318";
		public const System.String DC_0319 = "0319";
		public const System.String DC_0320 = "0320";
		public const System.String DC_0321 = "0321";
		public const System.String DC_0322 = "0322";
		public const System.String DC_0323 = "0323";
		/// <summary>
		/// The second run of this group, 0350 to 0362.
		/// </summary>
		public const System.String DC_0350 = "0350";
		public const System.String DC_0351 = "0351";
		public const System.String DC_0352 = "0352";
		public const System.String DC_0353 = "0353";
		public const System.String DC_0354 = "0354";
		public const System.String DC_0355 = "0355";
		public const System.String DC_0356 = "0356";
		public const System.String DC_0357 = "0357";
		public const System.String DC_0358 = "0358";
		public const System.String DC_0359 = "0359";
		public const System.String DC_0360 = "0360";
		public const System.String DC_0361 = "0361";
		public const System.String DC_0362 = "0362";
		
		//MDC 04
		public const System.String DC_0401 = "0401";
		/// <summary>
		/// 0401 to 0408, then 0450 to 0472.
		/// </summary>
		public const System.String DC_0402 = "0402";
		public const System.String DC_0403 = "0403";
		public const System.String DC_0404 = "0404";
		public const System.String DC_0405 = "0405";
		public const System.String DC_0406 = "0406";
		public const System.String DC_0407 = "0407";
		public const System.String DC_0408 = "0408";
		/// <summary>
		/// 0450 begins a run of 23 values, longer than the first run of the group.
		/// </summary>
		public const System.String DC_0450 = "0450";
		public const System.String DC_0451 = "0451";
		public const System.String DC_0452 = "0452";
		public const System.String DC_0453 = "0453";
		public const System.String DC_0454 = "0454";
		public const System.String DC_0455 = "0455";
		public const System.String DC_0456 = "0456";
		public const System.String DC_0457 = "0457";
		public const System.String DC_0458 = "0458";
		public const System.String DC_0459 = "0459";
		public const System.String DC_0460 = "0460";
		public const System.String DC_0461 = "0461";
		public const System.String DC_0462 = "0462";
		public const System.String DC_0463 = "0463";
		public const System.String DC_0464 = "0464";
		public const System.String DC_0465 = "0465";
		public const System.String DC_0466 = "0466";
		public const System.String DC_0467 = "0467";
		public const System.String DC_0468 = "0468";
		public const System.String DC_0469 = "0469";
		public const System.String DC_0470 = "0470";
		public const System.String DC_0471 = "0471";
		public const System.String DC_0472 = "0472";
		
		//MDC 05
		public const System.String DC_0501 = "0501";
		/// <summary>
		/// 0501 to 0537, then 0550 to 0570.
		/// </summary>
		public const System.String DC_0502 = "0502";
		public const System.String DC_0503 = "0503";
		public const System.String DC_0504 = "0504";
		public const System.String DC_0505 = "0505";
		public const System.String DC_0506 = "0506";
		public const System.String DC_0507 = "0507";
		public const System.String DC_0508 = "0508";
		public const System.String DC_0509 = "0509";
		public const System.String DC_0510 = "0510";
		public const System.String DC_0511 = "0511";
		public const System.String DC_0512 = "0512";
		public const System.String DC_0513 = "0513";
		public const System.String DC_0514 = "0514";
		public const System.String DC_0515 = "0515";
		public const System.String DC_0516 = "0516";
		public const System.String DC_0517 = "0517";
		public const System.String DC_0518 = "0518";
		public const System.String DC_0519 = "0519";
		public const System.String DC_0520 = "0520";
		public const System.String DC_0521 = "0521";
		public const System.String DC_0522 = "0522";
		public const System.String DC_0523 = "0523";
		public const System.String DC_0524 = "0524";
		public const System.String DC_0525 = "0525";
		public const System.String DC_0526 = "0526";
		public const System.String DC_0527 = "0527";
		public const System.String DC_0528 = "0528";
		public const System.String DC_0529 = "0529";
		public const System.String DC_0530 = "0530";
		public const System.String DC_0531 = "0531";
		public const System.String DC_0532 = "0532";
		public const System.String DC_0533 = "0533";
		public const System.String DC_0534 = "0534";
		public const System.String DC_0535 = "0535";
		public const System.String DC_0536 = "0536";
		public const System.String DC_0537 = "0537";
		/// <summary>
		/// The second run of this group, 0550 to 0570.
		/// </summary>
		public const System.String DC_0550 = "0550";
		public const System.String DC_0551 = "0551";
		public const System.String DC_0552 = "0552";
		public const System.String DC_0553 = "0553";
		public const System.String DC_0554 = "0554";
		public const System.String DC_0555 = "0555";
		public const System.String DC_0556 = "0556";
		public const System.String DC_0557 = "0557";
		public const System.String DC_0558 = "0558";
		public const System.String DC_0559 = "0559";
		public const System.String DC_0560 = "0560";
		public const System.String DC_0561 = "0561";
		public const System.String DC_0562 = "0562";
		public const System.String DC_0563 = "0563";
		public const System.String DC_0564 = "0564";
		public const System.String DC_0565 = "0565";
		public const System.String DC_0566 = "0566";
		public const System.String DC_0567 = "0567";
		public const System.String DC_0568 = "0568";
		public const System.String DC_0569 = "0569";
		public const System.String DC_0570 = "0570";
		
		//MDC 06
		public const System.String DC_0601 = "0601";
		/// <summary>
		/// 0601 to 0634, then 0650 to 0675.
		/// </summary>
		public const System.String DC_0602 = "0602";
		public const System.String DC_0603 = "0603";
		public const System.String DC_0604 = "0604";
		public const System.String DC_0605 = "0605";
		public const System.String DC_0606 = "0606";
		public const System.String DC_0607 = "0607";
		public const System.String DC_0608 = "0608";
		public const System.String DC_0609 = "0609";
		public const System.String DC_0610 = "0610";
		public const System.String DC_0611 = "0611";
		public const System.String DC_0612 = "0612";
		public const System.String DC_0613 = "0613";
		public const System.String DC_0614 = "0614";
		public const System.String DC_0615 = "0615";
		public const System.String DC_0616 = "0616";
		public const System.String DC_0617 = "0617";
		public const System.String DC_0618 = "0618";
		public const System.String DC_0619 = "0619";
		public const System.String DC_0620 = "0620";
		public const System.String DC_0621 = "0621";
		public const System.String DC_0622 = "0622";
		public const System.String DC_0623 = "0623";
		public const System.String DC_0624 = "0624";
		public const System.String DC_0625 = "0625";
		public const System.String DC_0626 = "0626";
		public const System.String DC_0627 = "0627";
		public const System.String DC_0628 = "0628";
		public const System.String DC_0629 = "0629";
		public const System.String DC_0630 = "0630";
		public const System.String DC_0631 = "0631";
		public const System.String DC_0632 = "0632";
		public const System.String DC_0633 = "0633";
		public const System.String DC_0634 = "0634";
		/// <summary>
		/// 0650 to 0675, the second run of this group.
		/// </summary>
		public const System.String DC_0650 = "0650";
		public const System.String DC_0651 = "0651";
		public const System.String DC_0652 = "0652";
		public const System.String DC_0653 = "0653";
		public const System.String DC_0654 = "0654";
		public const System.String DC_0655 = "0655";
		public const System.String DC_0656 = "0656";
		public const System.String DC_0657 = "0657";
		public const System.String DC_0658 = "0658";
		public const System.String DC_0659 = "0659";
		public const System.String DC_0660 = "0660";
		public const System.String DC_0661 = "0661";
		public const System.String DC_0662 = "0662";
		public const System.String DC_0663 = "0663";
		public const System.String DC_0664 = "0664";
		public const System.String DC_0665 = "0665";
		public const System.String DC_0666 = "0666";
		public const System.String DC_0667 = "0667";
		public const System.String DC_0668 = "0668";
		public const System.String DC_0669 = "0669";
		public const System.String DC_0670 = "0670";
		public const System.String DC_0671 = "0671";
		public const System.String DC_0672 = "0672";
		public const System.String DC_0673 = "0673";
		public const System.String DC_0674 = "0674";
		public const System.String DC_0675 = "0675";
		
		//MDC 07
		public const System.String DC_0701 = "0701";
		/// <summary>
		/// 0701 to 0713, then 0750 to 0761.
		/// </summary>
		public const System.String DC_0702 = "0702";
		public const System.String DC_0703 = "0703";
		public const System.String DC_0704 = "0704";
		public const System.String DC_0705 = "0705";
		public const System.String DC_0706 = "0706";
		public const System.String DC_0707 = "0707";
		public const System.String DC_0708 = "0708";
		public const System.String DC_0709 = "0709";
		public const System.String DC_0710 = "0710";
		public const System.String DC_0711 = "0711";
		public const System.String DC_0712 = "0712";
		public const System.String DC_0713 = "0713";
		/// <summary>
		/// The second run of this group, 0750 to 0761.
		/// </summary>
		public const System.String DC_0750 = "0750";
		public const System.String DC_0751 = "0751";
		public const System.String DC_0752 = "0752";
		public const System.String DC_0753 = "0753";
		public const System.String DC_0754 = "0754";
		public const System.String DC_0755 = "0755";
		public const System.String DC_0756 = "0756";
		public const System.String DC_0757 = "0757";
		public const System.String DC_0758 = "0758";
		public const System.String DC_0759 = "0759";
		public const System.String DC_0760 = "0760";
		public const System.String DC_0761 = "0761";
		
		//MDC 08
		public const System.String DC_0801 = "0801";
		/// <summary>
		/// 0801 to 0836, then 0850 to 0873. The first two characters "08" equal MDC08, so a prefix
		/// test against MDC08 matches this whole group.
		/// </summary>
		public const System.String DC_0802 = "0802";
		public const System.String DC_0803 = "0803";
		public const System.String DC_0804 = "0804";
		public const System.String DC_0805 = "0805";
		public const System.String DC_0806 = "0806";
		public const System.String DC_0807 = "0807";
		public const System.String DC_0808 = "0808";
		public const System.String DC_0809 = "0809";
		public const System.String DC_0810 = "0810";
		public const System.String DC_0811 = "0811";
		public const System.String DC_0812 = "0812";
		public const System.String DC_0813 = "0813";
		public const System.String DC_0814 = "0814";
		public const System.String DC_0815 = "0815";
		public const System.String DC_0816 = "0816";
		public const System.String DC_0817 = "0817";
		public const System.String DC_0818 = "0818";
		public const System.String DC_0819 = "0819";
		public const System.String DC_0820 = "0820";
		public const System.String DC_0821 = "0821";
		public const System.String DC_0822 = "0822";
		public const System.String DC_0823 = "0823";
		public const System.String DC_0824 = "0824";
		public const System.String DC_0825 = "0825";
		public const System.String DC_0826 = "0826";
		public const System.String DC_0827 = "0827";
		public const System.String DC_0828 = "0828";
		public const System.String DC_0829 = "0829";
		public const System.String DC_0830 = "0830";
		public const System.String DC_0831 = "0831";
		public const System.String DC_0832 = "0832";
		public const System.String DC_0833 = "0833";
		public const System.String DC_0834 = "0834";
		public const System.String DC_0835 = "0835";
		public const System.String DC_0836 = "0836";
		/// <summary>
		/// The second run of this group, 0850 to 0873.
		/// </summary>
		public const System.String DC_0850 = "0850";
		public const System.String DC_0851 = "0851";
		public const System.String DC_0852 = "0852";
		public const System.String DC_0853 = "0853";
		public const System.String DC_0854 = "0854";
		public const System.String DC_0855 = "0855";
		public const System.String DC_0856 = "0856";
		public const System.String DC_0857 = "0857";
		public const System.String DC_0858 = "0858";
		public const System.String DC_0859 = "0859";
		public const System.String DC_0860 = "0860";
		public const System.String DC_0861 = "0861";
		public const System.String DC_0862 = "0862";
		public const System.String DC_0863 = "0863";
		public const System.String DC_0864 = "0864";
		public const System.String DC_0865 = "0865";
		public const System.String DC_0866 = "0866";
		public const System.String DC_0867 = "0867";
		public const System.String DC_0868 = "0868";
		public const System.String DC_0869 = "0869";
		public const System.String DC_0870 = "0870";
		public const System.String DC_0871 = "0871";
		public const System.String DC_0872 = "0872";
		public const System.String DC_0873 = "0873";
		
		//MDC 09
		public const System.String DC_0901 = "0901";
		/// <summary>
		/// 0901 to 0915, then 0950 to 0964.
		/// </summary>
		public const System.String DC_0902 = "0902";
		public const System.String DC_0903 = "0903";
		public const System.String DC_0904 = "0904";
		public const System.String DC_0905 = "0905";
		public const System.String DC_0906 = "0906";
		public const System.String DC_0907 = "0907";
		public const System.String DC_0908 = "0908";
		public const System.String DC_0909 = "0909";
		public const System.String DC_0910 = "0910";
		public const System.String DC_0911 = "0911";
		public const System.String DC_0912 = "0912";
		public const System.String DC_0913 = "0913";
		public const System.String DC_0914 = "0914";
		public const System.String DC_0915 = "0915";
		/// <summary>
		/// The second run of this group, 0950 to 0964.
		/// </summary>
		public const System.String DC_0950 = "0950";
		public const System.String DC_0951 = "0951";
		public const System.String DC_0952 = "0952";
		public const System.String DC_0953 = "0953";
		public const System.String DC_0954 = "0954";
		public const System.String DC_0955 = "0955";
		public const System.String DC_0956 = "0956";
		public const System.String DC_0957 = "0957";
		public const System.String DC_0958 = "0958";
		public const System.String DC_0959 = "0959";
		public const System.String DC_0960 = "0960";
		public const System.String DC_0961 = "0961";
		public const System.String DC_0962 = "0962";
		public const System.String DC_0963 = "0963";
		public const System.String DC_0964 = "0964";
		
		//MDC 10
		public const System.String DC_1001 = "1001";
		/// <summary>
		/// 1001 to 1012, then 1050 to 1057. The values start with "10", so they contain no leading
		/// zero.
		/// </summary>
		public const System.String DC_1002 = "1002";
		public const System.String DC_1003 = "1003";
		public const System.String DC_1004 = "1004";
		public const System.String DC_1005 = "1005";
		public const System.String DC_1006 = "1006";
		public const System.String DC_1007 = "1007";
		public const System.String DC_1008 = "1008";
		public const System.String DC_1009 = "1009";
		public const System.String DC_1010 = "1010";
		public const System.String DC_1011 = "1011";
		public const System.String DC_1012 = "1012";
		/// <summary>
		/// The second run of this group, 1050 to 1057.
		/// </summary>
		public const System.String DC_1050 = "1050";
		public const System.String DC_1051 = "1051";
		public const System.String DC_1052 = "1052";
		public const System.String DC_1053 = "1053";
		public const System.String DC_1054 = "1054";
		public const System.String DC_1055 = "1055";
		public const System.String DC_1056 = "1056";
		public const System.String DC_1057 = "1057";
		
		//MDC 11
		public const System.String DC_1101 = "1101";
		/// <summary>
		/// 1101 to 1116, then 1150 to 1167.
		/// </summary>
		public const System.String DC_1102 = "1102";
		public const System.String DC_1103 = "1103";
		public const System.String DC_1104 = "1104";
		public const System.String DC_1105 = "1105";
		public const System.String DC_1106 = "1106";
		public const System.String DC_1107 = "1107";
		public const System.String DC_1108 = "1108";
		public const System.String DC_1109 = "1109";
		public const System.String DC_1110 = "1110";
		public const System.String DC_1111 = "1111";
		public const System.String DC_1112 = "1112";
		public const System.String DC_1113 = "1113";
		public const System.String DC_1114 = "1114";
		public const System.String DC_1115 = "1115";
		public const System.String DC_1116 = "1116";
		/// <summary>
		/// The second run of this group, 1150 to 1167.
		/// </summary>
		public const System.String DC_1150 = "1150";
		public const System.String DC_1151 = "1151";
		public const System.String DC_1152 = "1152";
		public const System.String DC_1153 = "1153";
		public const System.String DC_1154 = "1154";
		public const System.String DC_1155 = "1155";
		public const System.String DC_1156 = "1156";
		public const System.String DC_1157 = "1157";
		public const System.String DC_1158 = "1158";
		public const System.String DC_1159 = "1159";
		public const System.String DC_1160 = "1160";
		public const System.String DC_1161 = "1161";
		public const System.String DC_1162 = "1162";
		public const System.String DC_1163 = "1163";
		public const System.String DC_1164 = "1164";
		public const System.String DC_1165 = "1165";
		public const System.String DC_1166 = "1166";
		public const System.String DC_1167 = "1167";
		
		//MDC 12
		public const System.String DC_1201 = "1201";
		/// <summary>
		/// 1201 to 1211, then 1250 to 1259.
		/// </summary>
		public const System.String DC_1202 = "1202";
		public const System.String DC_1203 = "1203";
		public const System.String DC_1204 = "1204";
		public const System.String DC_1205 = "1205";
		public const System.String DC_1206 = "1206";
		public const System.String DC_1207 = "1207";
		public const System.String DC_1208 = "1208";
		public const System.String DC_1209 = "1209";
		public const System.String DC_1210 = "1210";
		public const System.String DC_1211 = "1211";
		/// <summary>
		/// The second run of this group, 1250 to 1259.
		/// </summary>
		public const System.String DC_1250 = "1250";
		public const System.String DC_1251 = "1251";
		public const System.String DC_1252 = "1252";
		public const System.String DC_1253 = "1253";
		public const System.String DC_1254 = "1254";
		public const System.String DC_1255 = "1255";
		public const System.String DC_1256 = "1256";
		public const System.String DC_1257 = "1257";
		public const System.String DC_1258 = "1258";
		public const System.String DC_1259 = "1259";
		
		//MDC 13
		public const System.String DC_1301 = "1301";
		/// <summary>
		/// 1301 to 1317, then 1350 to 1365.
		/// </summary>
		public const System.String DC_1302 = "1302";
		public const System.String DC_1303 = "1303";
		public const System.String DC_1304 = "1304";
		public const System.String DC_1305 = "1305";
		public const System.String DC_1306 = "1306";
		public const System.String DC_1307 = "1307";
		public const System.String DC_1308 = "1308";
		public const System.String DC_1309 = "1309";
		public const System.String DC_1310 = "1310";
		public const System.String DC_1311 = "1311";
		public const System.String DC_1312 = "1312";
		public const System.String DC_1313 = "1313";
		public const System.String DC_1314 = "1314";
		public const System.String DC_1315 = "1315";
		public const System.String DC_1316 = "1316";
		public const System.String DC_1317 = "1317";
		/// <summary>
		/// The second run of this group, 1350 to 1365.
		/// </summary>
		public const System.String DC_1350 = "1350";
		public const System.String DC_1351 = "1351";
		public const System.String DC_1352 = "1352";
		public const System.String DC_1353 = "1353";
		public const System.String DC_1354 = "1354";
		public const System.String DC_1355 = "1355";
		public const System.String DC_1356 = "1356";
		public const System.String DC_1357 = "1357";
		public const System.String DC_1358 = "1358";
		public const System.String DC_1359 = "1359";
		public const System.String DC_1360 = "1360";
		public const System.String DC_1361 = "1361";
		public const System.String DC_1362 = "1362";
		public const System.String DC_1363 = "1363";
		public const System.String DC_1364 = "1364";
		public const System.String DC_1365 = "1365";
		
		//MDC 14
		public const System.String DC_1401 = "1401";
		/// <summary>
		/// The values starting with "14" equal MDC14 in their first two characters.
		/// </summary>
		public const System.String DC_1402 = "1402";
		public const System.String DC_1403 = "1403";
		public const System.String DC_1404 = "1404";
		public const System.String DC_1405 = "1405";
		public const System.String DC_1406 = "1406";
		public const System.String DC_1407 = "1407";
		public const System.String DC_1408 = "1408";
		public const System.String DC_1409 = "1409";
		public const System.String DC_1410 = "1410";
		public const System.String DC_1411 = "1411";
		
		/// <summary>
		/// DC_1412 continues the first run after a blank line; the values are unbroken from 1401 to
		/// 1412.
		/// </summary>
		public const System.String DC_1412 = "1412";
		/// <summary>
		/// The second run of this group, 1450 to 1458.
		/// </summary>
		public const System.String DC_1450 = "1450";
		public const System.String DC_1451 = "1451";
		public const System.String DC_1452 = "1452";
		public const System.String DC_1453 = "1453";
		public const System.String DC_1454 = "1454";
		public const System.String DC_1455 = "1455";
		public const System.String DC_1456 = "1456";
		public const System.String DC_1457 = "1457";
		
		/// <summary>
		/// DC_1458 ends the "14" group; the next heading follows directly below it.
		/// </summary>
		public const System.String DC_1458 = "1458";
		//MDC 15
		public const System.String DC_1501 = "1501";
		/// <summary>
		/// 1501 to 1512, then 1550 to 1555. "15" is also the value of str15.
		/// </summary>
		public const System.String DC_1502 = "1502";
		public const System.String DC_1503 = "1503";
		public const System.String DC_1504 = "1504";
		public const System.String DC_1505 = "1505";
		public const System.String DC_1506 = "1506";
		public const System.String DC_1507 = "1507";
		public const System.String DC_1508 = "1508";
		public const System.String DC_1509 = "1509";
		public const System.String DC_1510 = "1510";
		public const System.String DC_1511 = "1511";
		public const System.String DC_1512 = "1512";
		/// <summary>
		/// The second run of this group, 1550 to 1555.
		/// </summary>
		public const System.String DC_1550 = "1550";
		public const System.String DC_1551 = "1551";
		public const System.String DC_1552 = "1552";
		public const System.String DC_1553 = "1553";
		public const System.String DC_1554 = "1554";
		public const System.String DC_1555 = "1555";
		
		//MDC 16
		public const System.String DC_1601 = "1601";
		/// <summary>
		/// 1601 to 1605, then 1650 to 1656.
		/// </summary>
		public const System.String DC_1602 = "1602";
		public const System.String DC_1603 = "1603";
		public const System.String DC_1604 = "1604";
		public const System.String DC_1605 = "1605";
		/// <summary>
		/// The second run of this group, 1650 to 1656.
		/// </summary>
		public const System.String DC_1650 = "1650";
		public const System.String DC_1651 = "1651";
		public const System.String DC_1652 = "1652";
		public const System.String DC_1653 = "1653";
		public const System.String DC_1654 = "1654";
		public const System.String DC_1655 = "1655";
		public const System.String DC_1656 = "1656";
		
		//MDC 17
		public const System.String DC_1701 = "1701";
		/// <summary>
		/// 1701 to 1706, then 1750 to 1752 and 1756 to 1770. 1753, 1754 and 1755 are not declared.
		/// </summary>
		public const System.String DC_1702 = "1702";
		public const System.String DC_1703 = "1703";
		public const System.String DC_1704 = "1704";
		public const System.String DC_1705 = "1705";
		public const System.String DC_1706 = "1706";
		/// <summary>
		/// The second run starts here and is broken between 1752 and 1756.
		/// </summary>
		public const System.String DC_1750 = "1750";
		public const System.String DC_1751 = "1751";
		public const System.String DC_1752 = "1752";
		public const System.String DC_1756 = "1756";
		public const System.String DC_1757 = "1757";
		public const System.String DC_1758 = "1758";
		public const System.String DC_1759 = "1759";
		public const System.String DC_1760 = "1760";
		public const System.String DC_1761 = "1761";
		public const System.String DC_1762 = "1762";
		public const System.String DC_1763 = "1763";
		public const System.String DC_1764 = "1764";
		public const System.String DC_1765 = "1765";
		public const System.String DC_1766 = "1766";
		public const System.String DC_1767 = "1767";
		public const System.String DC_1768 = "1768";
		public const System.String DC_1769 = "1769";
		public const System.String DC_1770 = "1770";
		
		/*add MDC*/
		public const System.String DC_1809 = "1809";
		/// <summary>
		/// The "18" codes are declared in descending order, 1809 down to 1801. Const values do not
		/// depend on order, so this has no effect on their values.
		/// </summary>
		public const System.String DC_1808 = "1808";
		public const System.String DC_1807 = "1807";
		public const System.String DC_1806 = "1806";
		public const System.String DC_1805 = "1805";
		public const System.String DC_1804 = "1804";
		public const System.String DC_1803 = "1803";
		public const System.String DC_1802 = "1802";
		public const System.String DC_1801 = "1801";
		
		/// <summary>
		/// The second run of the "18" codes, 1850 to 1872, in ascending order.
		/// </summary>
		public const System.String DC_1850 = "1850";
		public const System.String DC_1851 = "1851";
		public const System.String DC_1852 = "1852";
		public const System.String DC_1853 = "1853";
		public const System.String DC_1854 = "1854";
		public const System.String DC_1855 = "1855";
		public const System.String DC_1856 = "1856";
		public const System.String DC_1857 = "1857";
		public const System.String DC_1858 = "1858";
		public const System.String DC_1859 = "1859";
		public const System.String DC_1860 = "1860";
		public const System.String DC_1861 = "1861";
		public const System.String DC_1862 = "1862";
		public const System.String DC_1863 = "1863";
		public const System.String DC_1864 = "1864";
		public const System.String DC_1865 = "1865";
		public const System.String DC_1866 = "1866";
		public const System.String DC_1867 = "1867";
		public const System.String DC_1868 = "1868";
		public const System.String DC_1869 = "1869";
		public const System.String DC_1870 = "1870";
		public const System.String DC_1871 = "1871";
		public const System.String DC_1872 = "1872";
		
		//MDC 19
		public const System.String DC_1901 = "1901";
		/// <summary>
		/// The first run is short, 1901 to 1903; then 1950 to 1961.
		/// </summary>
		public const System.String DC_1902 = "1902";
		public const System.String DC_1903 = "1903";
		/// <summary>
		/// The second run of this group, 1950 to 1961.
		/// </summary>
		public const System.String DC_1950 = "1950";
		public const System.String DC_1951 = "1951";
		public const System.String DC_1952 = "1952";
		public const System.String DC_1953 = "1953";
		public const System.String DC_1954 = "1954";
		public const System.String DC_1955 = "1955";
		public const System.String DC_1956 = "1956";
		public const System.String DC_1957 = "1957";
		public const System.String DC_1958 = "1958";
		public const System.String DC_1959 = "1959";
		public const System.String DC_1960 = "1960";
		public const System.String DC_1961 = "1961";
		
		//MDC 20
		public const System.String DC_2050 = "2050";
		/// <summary>
		/// This group has only the second run, 2050 to 2055; no 20xx value below 50 is declared.
		/// </summary>
		public const System.String DC_2051 = "2051";
		public const System.String DC_2052 = "2052";
		public const System.String DC_2053 = "2053";
		public const System.String DC_2054 = "2054";
		public const System.String DC_2055 = "2055";
		
		//MDC 21
		public const System.String DC_2101 = "2101";
		/// <summary>
		/// 2101 to 2107, then 2150 to 2157.
		/// </summary>
		public const System.String DC_2102 = "2102";
		public const System.String DC_2103 = "2103";
		public const System.String DC_2104 = "2104";
		public const System.String DC_2105 = "2105";
		public const System.String DC_2106 = "2106";
		public const System.String DC_2107 = "2107";
		/// <summary>
		/// The second run of this group, 2150 to 2157.
		/// </summary>
		public const System.String DC_2150 = "2150";
		public const System.String DC_2151 = "2151";
		public const System.String DC_2152 = "2152";
		public const System.String DC_2153 = "2153";
		public const System.String DC_2154 = "2154";
		public const System.String DC_2155 = "2155";
		public const System.String DC_2156 = "2156";
		public const System.String DC_2157 = "2157";
		
		//MDC 22
		public const System.String DC_2201 = "2201";
		/// <summary>
		/// 2201 to 2204, then 2250 to 2252.
		/// </summary>
		public const System.String DC_2202 = "2202";
		public const System.String DC_2203 = "2203";
		public const System.String DC_2204 = "2204";
		/// <summary>
		/// The second run of this group, 2250 to 2252.
		/// </summary>
		public const System.String DC_2250 = "2250";
		public const System.String DC_2251 = "2251";
		public const System.String DC_2252 = "2252";
		
		//MDC 23
		public const System.String DC_2303 = "2303";
		/// <summary>
		/// The first run starts at 2303; 2301 and 2302 are not declared. The second run is 2350 to
		/// 2355.
		/// </summary>
		public const System.String DC_2304 = "2304";
		public const System.String DC_2305 = "2305";
		public const System.String DC_2306 = "2306";
		public const System.String DC_2307 = "2307";
		public const System.String DC_2308 = "2308";
		public const System.String DC_2309 = "2309";
		public const System.String DC_2310 = "2310";
		public const System.String DC_2311 = "2311";
		public const System.String DC_2312 = "2312";
		/// <summary>
		/// The second run of this group, 2350 to 2355.
		/// </summary>
		public const System.String DC_2350 = "2350";
		public const System.String DC_2351 = "2351";
		public const System.String DC_2352 = "2352";
		public const System.String DC_2353 = "2353";
		public const System.String DC_2354 = "2354";
		public const System.String DC_2355 = "2355";
		
		//MDC 24
		public const System.String DC_2401 = "2401";
		/// <summary>
		/// 2401 to 2417, and then DC_2450 alone as the second run.
		/// </summary>
		public const System.String DC_2402 = "2402";
		public const System.String DC_2403 = "2403";
		public const System.String DC_2404 = "2404";
		public const System.String DC_2405 = "2405";
		public const System.String DC_2406 = "2406";
		public const System.String DC_2407 = "2407";
		public const System.String DC_2408 = "2408";
		public const System.String DC_2409 = "2409";
		public const System.String DC_2410 = "2410";
		public const System.String DC_2411 = "2411";
		public const System.String DC_2412 = "2412";
		public const System.String DC_2413 = "2413";
		public const System.String DC_2414 = "2414";
		public const System.String DC_2415 = "2415";
		public const System.String DC_2416 = "2416";
		public const System.String DC_2417 = "2417";
		/// <summary>
		/// DC_2450 is the only value of its run.
		/// </summary>
		public const System.String DC_2450 = "2450";
		
		//MDC 25
		public const System.String DC_2501 = "2501";
		/// <summary>
		/// 2501 to 2509, then 2550 to 2554.
		/// </summary>
		public const System.String DC_2502 = "2502";
		public const System.String DC_2503 = "2503";
		public const System.String DC_2504 = "2504";
		public const System.String DC_2505 = "2505";
		public const System.String DC_2506 = "2506";
		public const System.String DC_2507 = "2507";
		public const System.String DC_2508 = "2508";
		public const System.String DC_2509 = "2509";
		/// <summary>
		/// The second run of this group, 2550 to 2554.
		/// </summary>
		public const System.String DC_2550 = "2550";
		public const System.String DC_2551 = "2551";
		public const System.String DC_2552 = "2552";
		public const System.String DC_2553 = "2553";
		public const System.String DC_2554 = "2554";
		
		//MDC 26
		public const System.String DC_2601 = "2601";
		/// <summary>
		/// 2601 to 2607, then 2650 to 2652. There is no "27" group; "28" follows.
		/// </summary>
		public const System.String DC_2602 = "2602";
		public const System.String DC_2603 = "2603";
		public const System.String DC_2604 = "2604";
		public const System.String DC_2605 = "2605";
		public const System.String DC_2606 = "2606";
		public const System.String DC_2607 = "2607";
		/// <summary>
		/// The second run of this group, 2650 to 2652.
		/// </summary>
		public const System.String DC_2650 = "2650";
		public const System.String DC_2651 = "2651";
		public const System.String DC_2652 = "2652";
		
		//MDC 28
		public const System.String DC_2801 = "2801";
		/// <summary>
		/// 2801 to 2837, then 2850 to 2869; this is the largest group in the table.
		/// </summary>
		public const System.String DC_2802 = "2802";
		public const System.String DC_2803 = "2803";
		public const System.String DC_2804 = "2804";
		public const System.String DC_2805 = "2805";
		public const System.String DC_2806 = "2806";
		public const System.String DC_2807 = "2807";
		public const System.String DC_2808 = "2808";
		public const System.String DC_2809 = "2809";
		public const System.String DC_2810 = "2810";
		public const System.String DC_2811 = "2811";
		public const System.String DC_2812 = "2812";
		public const System.String DC_2813 = "2813";
		public const System.String DC_2814 = "2814";
		public const System.String DC_2815 = "2815";
		public const System.String DC_2816 = "2816";
		public const System.String DC_2817 = "2817";
		public const System.String DC_2818 = "2818";
		public const System.String DC_2819 = "2819";
		public const System.String DC_2820 = "2820";
		public const System.String DC_2821 = "2821";
		public const System.String DC_2822 = "2822";
		public const System.String DC_2823 = "2823";
		public const System.String DC_2824 = "2824";
		public const System.String DC_2825 = "2825";
		public const System.String DC_2826 = "2826";
		public const System.String DC_2827 = "2827";
		public const System.String DC_2828 = "2828";
		public const System.String DC_2829 = "2829";
		public const System.String DC_2830 = "2830";
		public const System.String DC_2831 = "2831";
		public const System.String DC_2832 = "2832";
		public const System.String DC_2833 = "2833";
		public const System.String DC_2834 = "2834";
		public const System.String DC_2835 = "2835";
		public const System.String DC_2836 = "2836";
		public const System.String DC_2837 = "2837";
		/// <summary>
		/// The second run of this group, 2850 to 2869.
		/// </summary>
		public const System.String DC_2850 = "2850";
		public const System.String DC_2851 = "2851";
		public const System.String DC_2852 = "2852";
		public const System.String DC_2853 = "2853";
		public const System.String DC_2854 = "2854";
		public const System.String DC_2855 = "2855";
		public const System.String DC_2856 = "2856";
		public const System.String DC_2857 = "2857";
		public const System.String DC_2858 = "2858";
		public const System.String DC_2859 = "2859";
		public const System.String DC_2860 = "2860";
		public const System.String DC_2861 = "2861";
		public const System.String DC_2862 = "2862";
		public const System.String DC_2863 = "2863";
		public const System.String DC_2864 = "2864";
		public const System.String DC_2865 = "2865";
		public const System.String DC_2866 = "2866";
		public const System.String DC_2867 = "2867";
		public const System.String DC_2868 = "2868";
		public const System.String DC_2869 = "2869";
		
		//New DRG 
		public const System.String DRG_00019 = "00019";
		/// <summary>
		/// Five-character string codes, kept as text so that leading zeros such as in "00019"
		/// survive. Most end in 9; the exceptions are DRG_14120, DRG_14121, DRG_14520, DRG_14521,
		/// DRG_15032 and DRG_15033.
		/// </summary>
		public const System.String DRG_00029 = "00029";
		public const System.String DRG_00049 = "00049";
		public const System.String DRG_06209 = "06209";
		public const System.String DRG_06229 = "06229";
		public const System.String DRG_06259 = "06259";
		public const System.String DRG_06269 = "06269";
		public const System.String DRG_14039 = "14039";
		public const System.String DRG_14049 = "14049";
		
		/// <summary>
		/// The 14 run continues after a blank line; blank lines between const declarations change
		/// nothing.
		/// </summary>
		public const System.String DRG_14059 = "14059";
		public const System.String DRG_14069 = "14069";
		public const System.String DRG_14109 = "14109";
		public const System.String DRG_14119 = "14119";
		/// <summary>
		/// DRG_14120 and DRG_14121 share their first four characters with DRG_14119 and differ only
		/// in the last digit.
		/// </summary>
		public const System.String DRG_14120 = "14120";
		public const System.String DRG_14121 = "14121";
		public const System.String DRG_14519 = "14519";
		public const System.String DRG_14521 = "14521";
		/// <summary>
		/// DRG_14520 is declared after DRG_14521; order does not affect the values.
		/// </summary>
		public const System.String DRG_14520 = "14520";
		
		/// <summary>
		/// The 145 run continues, stepping by 10 from 14539 to 14589.
		/// </summary>
		public const System.String DRG_14539 = "14539";
		public const System.String DRG_14549 = "14549";
		public const System.String DRG_14559 = "14559";
		public const System.String DRG_14569 = "14569";
		public const System.String DRG_14579 = "14579";
		public const System.String DRG_14589 = "14589";
		public const System.String DRG_15129 = "15129";
		/// <summary>
		/// DRG_15033 is declared before DRG_15032.
		/// </summary>
		public const System.String DRG_15033 = "15033";
		public const System.String DRG_15032 = "15032";
		/// <summary>
		/// DRG_26529 starts with "265", like the ERR_ codes, so a StartsWith(ERR_265) test matches
		/// it too.
		/// </summary>
		public const System.String DRG_26529 = "26529";
		/// <summary>
		/// The prefix-28 codes step by 10, from 28019 to 28379 and from 28509 to 28699, each ending
		/// in 9.
		/// </summary>
		public const System.String DRG_28019 = "28019";
		public const System.String DRG_28029 = "28029";
		public const System.String DRG_28039 = "28039";
		public const System.String DRG_28049 = "28049";
		public const System.String DRG_28059 = "28059";
		public const System.String DRG_28069 = "28069";
		public const System.String DRG_28079 = "28079";
		public const System.String DRG_28089 = "28089";
		public const System.String DRG_28099 = "28099";
		public const System.String DRG_28109 = "28109";
		public const System.String DRG_28119 = "28119";
		public const System.String DRG_28129 = "28129";
		public const System.String DRG_28139 = "28139";
		public const System.String DRG_28149 = "28149";
		public const System.String DRG_28159 = "28159";
		public const System.String DRG_28169 = "28169";
		public const System.String DRG_28179 = "28179";
		public const System.String DRG_28189 = "28189";
		public const System.String DRG_28199 = "28199";
		public const System.String DRG_28209 = "28209";
		public const System.String DRG_28219 = "28219";
		public const System.String DRG_28229 = "28229";
		public const System.String DRG_28239 = "28239";
		public const System.String DRG_28249 = "28249";
		public const System.String DRG_28259 = "28259";
		public const System.String DRG_28269 = "28269";
		public const System.String DRG_28279 = "28279";
		public const System.String DRG_28289 = "28289";
		public const System.String DRG_28299 = "28299";
		public const System.String DRG_28309 = "28309";
		public const System.String DRG_28319 = "28319";
		public const System.String DRG_28329 = "28329";
		public const System.String DRG_28339 = "28339";
		public const System.String DRG_28349 = "28349";
		public const System.String DRG_28359 = "28359";
		public const System.String DRG_28369 = "28369";
		public const System.String DRG_28379 = "28379";
		/// <summary>
		/// The second prefix-28 run starts at 28509.
		/// </summary>
		public const System.String DRG_28509 = "28509";
		public const System.String DRG_28519 = "28519";
		public const System.String DRG_28529 = "28529";
		public const System.String DRG_28539 = "28539";
		public const System.String DRG_28549 = "28549";
		public const System.String DRG_28559 = "28559";
		public const System.String DRG_28569 = "28569";
		public const System.String DRG_28579 = "28579";
		public const System.String DRG_28589 = "28589";
		public const System.String DRG_28599 = "28599";
		public const System.String DRG_28609 = "28609";
		public const System.String DRG_28619 = "28619";
		public const System.String DRG_28629 = "28629";
		public const System.String DRG_28639 = "28639";
		public const System.String DRG_28649 = "28649";
		public const System.String DRG_28659 = "28659";
		public const System.String DRG_28669 = "28669";
		public const System.String DRG_28679 = "28679";
		public const System.String DRG_28689 = "28689";
		public const System.String DRG_28699 = "28699";
		
		/// <summary>
		/// youngerAge (14) equals year14, and youngerAge2 (17) equals year17.
		/// </summary>
		public const int youngerAge = 14;
		public const int youngerAge2 = 17;
		
		/// <summary>
		/// Returns whatever the field holds now: the configured value, or the last value given to
		/// the setter.
		/// </summary>
		public static System.String getORACLE_SERVER_NAME()
		{
			return ORACLE_SERVER_NAME;
		}
		
		/// <summary>
		/// Overwrites the server name with any string, null included, without checking it.
		/// ORACLE_URL was built during initialization and keeps the old host. There is no locking,
		/// so calls from several threads see whichever write came last.
		/// </summary>
		public static void setORACLE_SERVER_NAME(System.String oracle_server_name)
		{
			ORACLE_SERVER_NAME = oracle_server_name;
		}
		
		/// <summary>
		/// Returns the current port text, which has never been parsed.
		/// </summary>
		public static System.String getORACLE_PORT()
		{
			return ORACLE_PORT;
		}
		
		/// <summary>
		/// Stores the port as given; non-numeric text is accepted. ORACLE_URL is not rebuilt.
		/// </summary>
		public static void setORACLE_PORT(System.String oracle_port)
		{
			ORACLE_PORT = oracle_port;
		}
		
		/// <summary>
		/// Returns the current database name field.
		/// </summary>
		public static System.String getORACLE_DB_NAME()
		{
			return ORACLE_DB_NAME;
		}
		
		/// <summary>
		/// Replaces the database name. Like the other Oracle setters, it leaves ORACLE_URL
		/// unchanged.
		/// </summary>
		public static void setORACLE_DB_NAME(System.String oracle_db_name)
		{
			ORACLE_DB_NAME = oracle_db_name;
		}
		
		/// <summary>
		/// Returns the current Oracle user name.
		/// </summary>
		public static System.String getORACLE_USER_NAME()
		{
			return ORACLE_USER_NAME;
		}
		
		/// <summary>
		/// Replaces the user name; null is accepted and is what the getter then returns.
		/// </summary>
		public static void setORACLE_USER_NAME(System.String oracle_user_name)
		{
			ORACLE_USER_NAME = oracle_user_name;
		}
		
		/// <summary>
		/// Returns the current Oracle password field.
		/// </summary>
		public static System.String getORACLE_PASSWORD()
		{
			return ORACLE_PASSWORD;
		}
		
		/// <summary>
		/// Replaces the Oracle password with the given string, without checking it.
		/// </summary>
		public static void setORACLE_PASSWORD(System.String oracle_password)
		{
			ORACLE_PASSWORD = oracle_password;
		}
		
		/// <summary>
		/// Returns the Access file name; at startup this is the relative path Datas\DRG5.mdb.
		/// </summary>
		public static System.String getMS_ACCESS_DB_FILE_NAME()
		{
			return MS_ACCESS_DB_FILE_NAME;
		}
		
		/// <summary>
		/// Replaces the Access file name. MS_ACCESS_URL is const and does not include the file
		/// name, so the new value only takes effect where the two are joined.
		/// </summary>
		public static void setMS_ACCESS_DB_FILE_NAME(System.String ms_access_db_file_name)
		{
			MS_ACCESS_DB_FILE_NAME = ms_access_db_file_name;
		}
		
		/// <summary>
		/// Returns the Access user name, which starts as the empty string.
		/// </summary>
		public static System.String getMS_ACCESS_USER_NAME()
		{
			return MS_ACCESS_USER_NAME;
		}
		
		/// <summary>
		/// Replaces the Access user name; passing null is accepted and turns the empty string into
		/// null.
		/// </summary>
		public static void setMS_ACCESS_USER_NAME(System.String ms_access_user_name)
		{
			MS_ACCESS_USER_NAME = ms_access_user_name;
		}
		
		/// <summary>
		/// Returns the Access password, which starts as the empty string.
		/// </summary>
		public static System.String getMS_ACCESS_PASSWORD()
		{
			return MS_ACCESS_PASSWORD;
		}
		
		/// <summary>
		/// Replaces the Access password; as with the other setters, null is stored unchanged.
		/// </summary>
		public static void setMS_ACCESS_PASSWORD(System.String ms_access_password)
		{
			MS_ACCESS_PASSWORD = ms_access_password;
		}
	}
}
