/*
 * Converts text between Java chars or strings and the byte encodings of a connection's client,
 * server and national (NCHAR) character sets. The constructor, through init, records the three
 * charset ids, builds a CharacterSet object for each, and caches size ratios and fixed-width
 * flags. Most conversion methods then switch on clientCharSetId or serverNCharSetId to pick a
 * CharacterSet routine. CHAR and NCHAR entry points are thin wrappers that pass the matching id
 * into shared workers such as javaCharsToCHARBytes and _CHARBytesToJavaChars. A client id of
 * DBCS_CHARSET skips init and sends several conversions through serverCharSet instead. The nested
 * AsciiStream and UnicodeStream classes buffer a char range as bytes for CharsToStream.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.lang;
using java.sql;
using oracle.jdbc.util;
using oracle.sql;
using oracle.sql.converter;

namespace oracle.jdbc.driver {

    /// <summary>
    /// Holds one connection's charset state; the id fields decide which branch each conversion
    /// takes, so they must be set (by init) before any conversion is called.
    /// </summary>
    public class DBConversion : java.lang.Object {

        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

        public const bool DO_CONVERSION_WITH_REPLACEMENT = true;
        public const short ORACLE8_PROD_VERSION = 8030;
        /// <summary>
        /// National charset id; NCHAR conversions switch on this instead of clientCharSetId.
        /// </summary>
        protected internal short serverNCharSetId;
        protected internal short serverCharSetId;
        /// <summary>
        /// Client-side charset id that drives CHAR conversions; DBCS_CHARSET here means conversions
        /// go through serverCharSet, and the constructor skips init.
        /// </summary>
        protected internal short clientCharSetId;
        protected internal CharacterSet serverCharSet;
        protected internal CharacterSet serverNCharSet;
        protected internal CharacterSet clientCharSet;
        /// <summary>
        /// Created lazily by asciiBytesToCHARBytes the first time a DBCS conversion needs an ASCII
        /// source charset.
        /// </summary>
        protected internal CharacterSet asciiCharSet;
        protected internal bool isServerCharSetFixedWidth;
        protected internal bool isServerNCharSetFixedWidth;
        /// <summary>
        /// Both ratios come from CharacterSetMetaData.getRatio in init, with server and client ids
        /// in opposite order.
        /// </summary>
        protected internal int c2sNlsRatio;
        protected internal int s2cNlsRatio;
        /// <summary>
        /// Ratio of each charset to ASCII_CHARSET (id 1); encodedByteLength multiplies char counts
        /// by these for fixed-width sets.
        /// </summary>
        protected internal int sMaxCharSize;
        protected internal int cMaxCharSize;
        protected internal int maxNCharSize;
        protected internal bool isServerCSMultiByte;
        public const short DBCS_CHARSET = unchecked((short)(-1));
        public const short UCS2_CHARSET = unchecked((short)(-5));
        public const short ASCII_CHARSET = unchecked((short)1);
        public const short ISO_LATIN_1_CHARSET = unchecked((short)31);
        public const short AL24UTFFSS_CHARSET = unchecked((short)870);
        public const short UTF8_CHARSET = unchecked((short)871);
        public const short AL32UTF8_CHARSET = unchecked((short)873);
        public const short AL16UTF16_CHARSET = unchecked((short)2000);
        public const bool TRACE = false;
        public const bool PRIVATE_TRACE = false;
        public const string BUILD_DATE = "Sat_Feb__2_11:39:35_PST_2008";

        [LineNumberTable(1901)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual InputStream ConvertStream(InputStream @is, int i)
        {
            // Wraps the byte stream so OracleConversionInputStream converts it on read using this
            // object's charsets; i is passed through unchanged.
            return new OracleConversionInputStream(this, @is, i);
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(765)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual int javaCharsToNCHARBytes(char[] charr, int i1, byte[] barr, int i2, int i3)
        {
            // NCHAR variant: same worker as the CHAR overload below, but it encodes with
            // serverNCharSetId instead of clientCharSetId.
            return javaCharsToCHARBytes(charr, i1, barr, i2, serverNCharSetId, i3);
        }

        [LineNumberTable(743)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual int javaCharsToCHARBytes(char[] charr, int i1, byte[] barr, int i2, int i3)
        {
            // Encodes i3 chars starting at charr[i1] into barr at i2 in the client charset and
            // returns the number of bytes written.
            return javaCharsToCHARBytes(charr, i1, barr, i2, clientCharSetId, i3);
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
            167, 72, 102, 140, 102, 140, 236, 70
        })]
        public virtual InputStream CharsToStream(char[] charr, int i1, int i2, int i3)
        {
            // i3 picks the stream type: 10 gives an AsciiStream, 11 a UnicodeStream, and any other
            // value is reported as unknownConversion.
            if (i3 != 10)
            {
                if (i3 != 11)
                    DatabaseError.throwSqlException(39, "unknownConversion");
                else
                    return new DBConversion.UnicodeStream(this, charr, i1, i2);
            }
            else
                return new DBConversion.AsciiStream(this, charr, i1, i2);
            return null;
        }
        
        public virtual CharacterSet getDriverNCharSetObj()
        {
            // Returns the CharacterSet built by init for the national charset; it is null if init
            // never ran.
            return this.serverNCharSet;
        }
        
        public virtual CharacterSet getDriverCharSetObj()
        {
            return this.clientCharSet;
        }
        
        public virtual short getClientCharSet()
        {
            // With a DBCS client id the server id is reported instead, since DBCS mode converts
            // through the server charset.
            if (this.clientCharSetId == -1)
                return this.serverCharSetId;
            return this.clientCharSetId;
        }
        
        public virtual short getServerCharSetId()
        {
            return this.serverCharSetId;
        }
        
        public virtual short getNCharSetId()
        {
            return this.serverNCharSetId;
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(892)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual int CHARBytesToJavaChars(byte[] barr, int i1, char[] charr, int i2, int[] iarr, int i3)
        {
            // Decodes CHAR bytes using the client id as the selector; iarr[0] carries the byte
            // count in and is reduced by what the worker consumes.
            return DBConversion._CHARBytesToJavaChars(barr, i1, charr, i2, this.clientCharSetId, iarr, i3, this.serverCharSet, this.serverNCharSet, this.clientCharSet, false);
        }
        
        [LineNumberTable(911)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual int NCHARBytesToJavaChars(byte[] barr, int i1, char[] charr, int i2, int[] iarr, int i3)
        {
            // Same as CHARBytesToJavaChars but selects on the national id and sets ncharflag, so
            // the fallback branch decodes with serverNCharSet.
            return DBConversion._CHARBytesToJavaChars(barr, i1, charr, i2, this.serverNCharSetId, iarr, i3, this.serverCharSet, this.serverNCharSet, this.clientCharSet, true);
        }
        
        public virtual bool IsNCharFixedWith()
        {
            // True only when the national id equals AL16UTF16_CHARSET (2000).
            return this.serverNCharSetId == 2000;
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(1810)]
        public virtual int getMaxCharbyteSize()
        {
            // Looks up bytes per char for the client id in the _getMaxCharbyteSize table.
            return this._getMaxCharbyteSize(this.clientCharSetId);
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(1819)]
        public virtual int getMaxNCharbyteSize()
        {
            return this._getMaxCharbyteSize(this.serverNCharSetId);
        }
        
        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        public static bool isCharSetMultibyte(short s)
        {
            // Returns true for UCS2, DBCS, AL24UTFFSS, UTF8 and AL32UTF8 ids, and false for every
            // other id.
            int num = s;

            switch ( num )
            {
                case UCS2_CHARSET:
                case DBCS_CHARSET:
                case AL24UTFFSS_CHARSET:
                case UTF8_CHARSET:
                case AL32UTF8_CHARSET:
                    return true;

                default:
                    return false;
            }
        }

        [LineNumberTable(732)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual int javaCharsToCHARBytes(char[] charr, int i, byte[] barr)
        {
            // Encodes i chars from the start of charr into the start of barr, using the client
            // charset.
            return this.javaCharsToCHARBytes(charr, i, barr, this.clientCharSetId);
        }
        
        [LineNumberTable(754)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual int javaCharsToNCHARBytes(char[] charr, int i, byte[] barr)
        {
            // Encodes i chars from the start of charr into the start of barr, using the national
            // charset.
            return this.javaCharsToCHARBytes(charr, i, barr, this.serverNCharSetId);
        }
        
        [LineNumberTable(new byte[] {
            159, 112, 169, byte.MaxValue, 47, 83, 162, 230, 
            69, 103, 103, 145, 103, 145, 145, 109, 
            109, 109, 109, 109, 230, 69
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        internal virtual void init(short serverCharSetId, short charSetId, short serverNCharSetId)
        {
            // Validates the client id before any field is assigned; only the ids listed in the
            // switch are accepted, and every other id goes to unexpectedCharset.
            int num1 = charSetId;
            int num2 = serverCharSetId;
            int num3 = serverNCharSetId;
            switch (num1)
            {
                case UCS2_CHARSET:
                case 1:
                case 2:
                case 31:
                case 178:
                case 870:
                case 871:
                case 873:
                    break;
                default:
                    DBConversion.unexpectedCharset((short) num1);
                    break;
            }
            this.serverCharSetId = (short) num2;
            this.clientCharSetId = (short) num1;
            // CharacterSet objects are built for server, national and client ids so later
            // conversions can use them directly.
            this.serverCharSet = CharacterSet.make(this.serverCharSetId);
            this.serverNCharSetId = (short) num3;
            this.serverNCharSet = CharacterSet.make(this.serverNCharSetId);
            this.clientCharSet = CharacterSet.make(this.clientCharSetId);
            // Ratios need the ids in a fixed order: c2s passes (server, client), s2c passes
            // (client, server), and the max sizes compare each set with id 1.
            this.c2sNlsRatio = CharacterSetMetaData.getRatio(num2, num1);
            this.s2cNlsRatio = CharacterSetMetaData.getRatio(num1, num2);
            this.sMaxCharSize = CharacterSetMetaData.getRatio(num2, 1);
            this.cMaxCharSize = CharacterSetMetaData.getRatio(num1, 1);
            this.maxNCharSize = CharacterSetMetaData.getRatio(num3, 1);
            // Must run after sMaxCharSize is set, because it derives isServerCSMultiByte from that
            // value.
            this.findFixedWidthInfo();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
            167, 153, 140
        })]
        [Modifiers(Modifiers.Static | Modifiers.Final)]
        [Throws(new string[] {"java.sql.SQLException"})]
        internal static void unexpectedCharset(short charSetId)
        {
            // The charSetId argument is not used in the report; every unsupported id produces the
            // same error tied to DBConversion.
            DatabaseError.throwSqlException(35, "DBConversion");
        }
        
        [LineNumberTable(new byte[] {
            124, 113, 113, 111
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        internal virtual void findFixedWidthInfo()
        {
            // These flags let encodedByteLength skip a full encode: for fixed-width sets it
            // multiplies the length by the max char size instead.
            this.isServerCharSetFixedWidth = CharacterSetMetaData.isFixedWidth(this.serverCharSetId);
            this.isServerNCharSetFixedWidth = CharacterSetMetaData.isFixedWidth(this.serverNCharSetId);
            this.isServerCSMultiByte = this.sMaxCharSize > 1;
        }

        [LineNumberTable(new byte[] {
            159, 40, 67, 131, 162, 130, 255, 49,
            70, 167, 226, 70, 167, 226, 69, 167,
            162, 167, 226, 70, 230, 72
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public static byte[] stringToDriverCharBytes(string str, short charSetId)
        {
            // A null string yields null rather than an empty array.
            if (str == null)
                return null;
            byte[] valueArray1 = null;
            // Ids 31 and 178 are not handled here and reach unexpectedCharset; StringToCharBytes
            // deals with them before it delegates to this method.
            switch (charSetId)
            {
                case UCS2_CHARSET:
                case AL16UTF16_CHARSET:
                    valueArray1 = CharacterSet.stringToAL16UTF16Bytes(str);
                    break;
                case ASCII_CHARSET:
                case 2:
                    valueArray1 = CharacterSet.stringToASCII(str);
                    break;
                case AL24UTFFSS_CHARSET:
                case UTF8_CHARSET:
                    valueArray1 = CharacterSet.stringToUTF(str);
                    break;
                case AL32UTF8_CHARSET:
                    valueArray1 = CharacterSet.stringToAL32UTF8(str);
                    break;
                default:
                    DBConversion.unexpectedCharset(charSetId);
                    break;
            }
            return valueArray1;
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
            159, 1, 99, 98, 100, 130, 223, 65, 
            168, 229, 71, 138, 229, 70, 99, 145, 
            143, 226, 69, 170, 226, 70, 138, 162, 
            143, 162, 235, 72
        })]
        public virtual string CharBytesToString(byte[] barr, int i, bool b)
        {
            string valueString = null;
            // An empty array yields null even when i is zero; i is the byte count read from index
            // 0.
            if (barr.Length == 0)
                return null;
            switch (this.clientCharSetId)
            {
                case UCS2_CHARSET:
                    valueString = CharacterSet.AL16UTF16BytesToString(barr, i);
                    break;
                case DBCS_CHARSET:
                    valueString = this.serverCharSet.toStringWithReplacement(barr, 0, i);
                    break;
                // newhelper with a high byte of 0 maps each byte to the char of the same value, so
                // 0x41 becomes 'A' and 0xE9 becomes U+00E9.
                case 1:
                case 2:
                    valueString = java.lang.String.newhelper(barr, 0, 0, i);
                    break;
                case 31:
                case 178:
                    // b chooses replacement decoding for these ids, and it is also passed to the
                    // UTF decoders below.
                    valueString = b ? this.clientCharSet.toStringWithReplacement(barr, 0, i) : this.clientCharSet.toString(barr, 0, i);
                    break;
                case 870:
                case 871:
                    valueString = CharacterSet.UTFToString(barr, 0, i, b);
                    break;
                case 873:
                    valueString = CharacterSet.AL32UTF8ToString(barr, 0, i, b);
                    break;
                default:
                    DBConversion.unexpectedCharset(this.clientCharSetId);
                    break;
            }
            return valueString;
        }

        [LineNumberTable(775)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        protected internal virtual int javaCharsToCHARBytes(char[] charr, int i, byte[] barr, short charSetId)
        {
            // Both offsets are fixed at 0, so this overload always reads from the start of charr
            // and writes to the start of barr.
            return this.javaCharsToCHARBytes(charr, 0, barr, 0, charSetId, i);
        }
        
        [LineNumberTable(new byte[] {
            158, 203, 131, 226, 69, 255, 86, 72,
            173, 229, 70, 104, 117, 139, 131, 226,
            70, 173, 162, 173, 226, 71, 173, 226,
            70, 173, 162, 142, 162, 235, 72
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        protected internal virtual int javaCharsToCHARBytes(char[] charr, int i1, byte[] barr, int i2, short charSetId, int i3)
        {
            int num1 = 0;
            // The return value is the number of bytes written to barr from index i2, and it
            // depends on the charset branch taken.
            switch (charSetId)
            {
                case UCS2_CHARSET:
                case AL16UTF16_CHARSET:
                    num1 = CharacterSet.convertJavaCharsToAL16UTF16Bytes(charr, i1, barr, i2, i3);
                    break;
                case DBCS_CHARSET:
                    num1 = this.javaCharsToDbCsBytes(charr, i1, barr, i2, i3);
                    break;
                case 1:
                    num1 = CharacterSet.convertJavaCharsToASCIIBytes(charr, i1, barr, i2, i3);
                    break;
                case 2:
                case 178:
                    // These ids go through a temporary string and clientCharSet's replacement
                    // encoder, and the whole result is then copied into barr at i2.
                    byte[] valueArray2 = this.clientCharSet.convertWithReplacement(new string(charr, i1, i3));
                    ByteCodeHelper.arraycopy_primitive_1(valueArray2, 0, barr, i2, valueArray2.Length);
                    num1 = valueArray2.Length;
                    break;
                case 31:
                    num1 = CharacterSet.convertJavaCharsToISOLATIN1Bytes(charr, i1, barr, i2, i3);
                    break;
                case 870:
                case 871:
                    num1 = CharacterSet.convertJavaCharsToUTFBytes(charr, i1, barr, i2, i3);
                    break;
                case 873:
                    num1 = CharacterSet.convertJavaCharsToAL32UTF8Bytes(charr, i1, barr, i2, i3);
                    break;
                default:
                    DBConversion.unexpectedCharset(this.clientCharSetId);
                    break;
            }
            return num1;
        }
        
        [LineNumberTable(new byte[] {
            164, 84, 162, 137, 106, 141, 130, 227, 
            70, 131, 105, 139, 226, 70
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual int javaCharsToDbCsBytes(char[] charr, int i1, byte[] barr, int i2, int i3)
        {
            int num = 0;
            // Checks the source range first so an out-of-range char span fails before any encoding
            // work starts.
            DBConversion.catchCharsLen(charr, i1, i3);
            // DBCS encoding always uses serverCharSet, because in DBCS mode the client has no
            // CharacterSet of its own.
            byte[] convert = this.serverCharSet.convertWithReplacement(new string(charr, i1, i3));
            if (convert != null)
            {
                num = convert.Length;
                // Checks room in barr against the encoded length, which is known only after the
                // conversion.
                DBConversion.catchBytesLen(barr, i2, num);
                ByteCodeHelper.arraycopy_primitive_1(convert, 0, barr, i2, num);
            }
            return num;
        }
        
        [LineNumberTable(new byte[] {
            158, 164, 166, 98, 130, 255, 92, 70,
            181, 104, 198, 103, 133, 204, 138, 229,
            70, 165, 104, 198, 101, 131, 139, 138,
            229, 69, 133, 109, 147, 229, 71, 104,
            134, 207, 229, 69, 104, 134, 207, 226,
            69, 144, 133, 226, 69, 132, 99, 132,
            111, 105, 133, 102, 132, 236, 72
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Modifiers(Modifiers.Static | Modifiers.Final)]
        [Throws(new string[] {"java.sql.SQLException"})]
        internal static int _CHARBytesToJavaChars(byte[] barr, int i1, char[] charr, int i2, short charSetId, int[] iarr, int i3, CharacterSet csdb, CharacterSet csncw, CharacterSet csc, bool ncharflag)
        {
            // iarr[0] holds the bytes available and is updated here or by the callee; i3 is the
            // char capacity, first clamped to the space left in charr after i2.
            int num2 = 0;
            int byteCount;
            switch (charSetId)
            {
                case UCS2_CHARSET:
                case AL16UTF16_CHARSET:
                    // UTF-16 needs whole byte pairs, so an odd count is rounded down: with iarr[0]
                    // = 7 and i3 = 2, byteCount becomes 6, then 4, and iarr[0] ends at 3.
                    byteCount = iarr[0] - iarr[0] % 2;
                    if (i3 > charr.Length - i2)
                        i3 = charr.Length - i2;
                    if (i3 * 2 < byteCount)
                        byteCount = i3 * 2;
                    num2 = CharacterSet.convertAL16UTF16BytesToJavaChars(barr, i1, charr, i2, byteCount, true);
                    iarr[0] -= byteCount;
                    break;
                case ASCII_CHARSET:
                case 2:
                    // ASCII is one byte per char, so the byte count is capped by the char
                    // capacity; with 10 bytes and room for 4 chars, 4 are decoded and iarr[0]
                    // drops to 6.
                    byteCount = iarr[0];
                    if (i3 > charr.Length - i2)
                        i3 = charr.Length - i2;
                    if (i3 < byteCount)
                        byteCount = i3;
                    num2 = CharacterSet.convertASCIIBytesToJavaChars(barr, i1, charr, i2, byteCount);
                    iarr[0] -= byteCount;
                    break;
                case ISO_LATIN_1_CHARSET:
                case 178:
                    byteCount = iarr[0];
                    if (i3 > charr.Length - i2)
                        i3 = charr.Length - i2;
                    if (i3 < byteCount)
                        byteCount = i3;
                    // Decodes with csdb, the server CharacterSet, and reduces iarr[0] by the chars
                    // produced rather than by byteCount.
                    num2 = csdb.toCharWithReplacement(barr, i1, charr, i2, byteCount);
                    iarr[0] -= num2;
                    break;
                case AL24UTFFSS_CHARSET:
                case UTF8_CHARSET:
                    if (i3 > charr.Length - i2)
                        i3 = charr.Length - i2;
                    // iarr is handed to the UTF routine itself, so this branch does not adjust the
                    // remaining count.
                    num2 = CharacterSet.convertUTFBytesToJavaChars(barr, i1, charr, i2, iarr, true, i3);
                    break;
                case AL32UTF8_CHARSET:
                    if (i3 > charr.Length - i2)
                        i3 = charr.Length - i2;
                    num2 = CharacterSet.convertAL32UTF8BytesToJavaChars(barr, i1, charr, i2, iarr, true, i3);
                    break;
                case DBCS_CHARSET:
                    // DBCS decoding consumes every available byte at once, which is why the
                    // remaining count is then zeroed.
                    num2 = DBConversion.dbCsBytesToJavaChars(barr, i1, charr, i2, iarr[0], csdb);
                    iarr[0] = 0;
                    break;
                default:
                    // Other ids decode with the national or client CharacterSet, depending on
                    // ncharflag, and copy at most i3 chars into charr.
                    CharacterSet characterSet = !ncharflag ? csc : csncw;
                    string valueString = characterSet.toString(barr, i1, iarr[0]);
                    char[] charArray = valueString.ToCharArray();
                    int valueInt4 = charArray.Length;
                    if (valueInt4 > i3)
                        valueInt4 = i3;
                    ByteCodeHelper.arraycopy_primitive_2(charArray, 0, charr, i2, valueInt4);
                    break;
            }
            return num2;
        }
        
        [LineNumberTable(new byte[] {
            164, 165, 130, 137, 172, 131, 135, 104,
            138, 162
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Modifiers(Modifiers.Static | Modifiers.Final)]
        [Throws(new string[] {"java.sql.SQLException"})]
        internal static int dbCsBytesToJavaChars(byte[] barr, int i1, char[] charr, int i2, int i3, CharacterSet csdb)
        {
            int num = 0;
            // Checks that the byte span fits before decoding, then checks char room once the
            // decoded length is known.
            DBConversion.catchBytesLen(barr, i1, i3);
            string valueString = csdb.toStringWithReplacement(barr, i1, i3);
            if (valueString != null)
            {
                num = valueString.Length;
                DBConversion.catchCharsLen(charr, i2, num);
                valueString.CopyTo(0, charr, i2, num);
            }
            return num;
        }

        [LineNumberTable(new byte[] {
            167, 219, 231, 70, 172
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        [Modifiers(Modifiers.Protected | Modifiers.Static | Modifiers.Final)]
        protected internal static void catchCharsLen(char[] charr, int i1, int i2)
        {
            // Passes when offset plus length fits the array: with length 10, offset 8 and length
            // 3, 11 exceeds 10, so an error is reported.
            if (i1 + i2 <= charr.Length)
                return;
            DatabaseError.throwSqlException(39, nameof (catchCharsLen));
        }

        [LineNumberTable(new byte[] {
            167, 183, 231, 70, 172
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Modifiers(Modifiers.Protected | Modifiers.Static | Modifiers.Final)]
        [Throws(new string[] {"java.sql.SQLException"})]
        protected internal static void catchBytesLen(byte[] barr, int i1, int i2)
        {
            // Same bound rule as catchCharsLen, applied to byte arrays.
            if (i1 + i2 <= barr.Length)
                return;
            DatabaseError.throwSqlException(39, nameof (catchBytesLen));
        }

        [LineNumberTable(new byte[] {
            165, 4, 105, 139, 133, 136, 115, 241,
            61, 230, 73
        })]
        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        [Throws(new string[] {"java.sql.SQLException"})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static int javaCharsToUcs2Bytes(char[] charr, int i1, byte[] barr, int i2, int i3)
        {
            // Checks both arrays up front; the output needs exactly two bytes per char.
            DBConversion.catchCharsLen(charr, i1, i3);
            DBConversion.catchBytesLen(barr, i2, i3 * 2);
            int num1 = i3 + i1;
            int index = i1;
            int num2 = i2;
            for (; index < num1; ++index)
            {
                // Writes big-endian, high byte first: 'A' (0x0041) becomes 0x00, 0x41, and the
                // return value is i3 * 2.
                barr[num2++] = (byte) (charr[index] >> 8 & byte.MaxValue);
                barr[num2++] = (byte) (charr[index] & byte.MaxValue);
            }
            return num2 - i2;
        }

        public virtual int _getMaxCharbyteSize(short charSetId)
        {
            // Maximum bytes per char for known ids; any id not listed, such as 2 or 178, is
            // treated as one byte.
            switch (charSetId)
            {
                case UCS2_CHARSET:
                    return 2;
                case DBCS_CHARSET:
                    return 4;
                case ASCII_CHARSET:
                    return 1;
                case ISO_LATIN_1_CHARSET:
                    return 1;
                case AL24UTFFSS_CHARSET:
                case UTF8_CHARSET:
                    return 3;
                case AL32UTF8_CHARSET:
                    return 4;
                case AL16UTF16_CHARSET:
                    return 2;
                default:
                    return 1;
            }
        }

        [Throws(new string[] {"java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
            159, 115, 105, 232, 69, 132, 137
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public DBConversion(short n2c, short clientCharSetId, short n2ncId)
        {
            // A DBCS client id leaves every charset field at its default, because init would
            // reject that id.
            if (clientCharSetId == (short) -1)
                return;
            this.init(n2c, clientCharSetId, n2ncId);
        }
        
        public virtual CharacterSet getDbCharSetObj()
        {
            return this.serverCharSet;
        }
        
        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        public static short findDriverCharSet(short csid, short vsnnum)
        {
            int num1 = csid;
            // Ids 1, 2, 31, 178 and 873 pass through unchanged; any other id is replaced by a UTF
            // id chosen by vsnnum.
            switch ( num1 )
            {
                case 1:
                case 2:
                case 31:
                case 178:
                case 873:
                    break;

                default:

                    // The split is at ORACLE8_PROD_VERSION: csid 870 with vsnnum 8100 returns 871,
                    // and with vsnnum 7300 it returns 870.
                    num1 = vsnnum < (short) 8030 ? 870 : 871;
                    
                    break;
            }
            return (short) num1;
        }

        [Throws(new string[] {"java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
            161, 115, 104, 130, 255, 4, 69, 207,
            239, 72
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual byte[] StringToCharBytes(string str)
        {
            // An empty string yields null, not an empty array.
            if (str.Length == 0)
                return null;
            // DBCS, 31 and 178 are encoded here with replacement through a CharacterSet object;
            // all other ids go to the static stringToDriverCharBytes.
            switch (this.clientCharSetId)
            {
                case DBCS_CHARSET:
                    return this.serverCharSet.convertWithReplacement(str);
                case 31:
                case 178:
                    return this.clientCharSet.convertWithReplacement(str);
                default:
                    return DBConversion.stringToDriverCharBytes(str, this.clientCharSetId);
            }
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(555)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual string CharBytesToString(byte[] barr, int i)
        {
            // Defaults to strict decoding, with no replacement for ids 31 and 178.
            return this.CharBytesToString(barr, i, false);
        }
        
        [LineNumberTable(new byte[] {
            162, 11, 130, 201, 212, byte.MaxValue, 73, 70,
            168, 226, 70, 138, 226, 70, 111, 226,
            69, 169, 226, 70, 137, 162, 143, 162,
            235, 73
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual string NCharBytesToString(byte[] barr, int i)
        {
            string valueString = null;
            // In DBCS client mode the national CharacterSet decodes directly with replacement,
            // whatever the national id is.
            if (this.clientCharSetId == -1)
            {
                valueString = this.serverNCharSet.toStringWithReplacement(barr, 0, i);
            }
            else
            {
                switch (this.serverNCharSetId)
                {
                    case UCS2_CHARSET:
                    case AL16UTF16_CHARSET:
                        valueString = CharacterSet.AL16UTF16BytesToString(barr, i);
                        break;
                    case DBCS_CHARSET:
                        valueString = this.serverCharSet.toStringWithReplacement(barr, 0, i);
                        break;
                    case 1:
                    case 2:
                        valueString = java.lang.String.newhelper(barr, 0, 0, i);
                        break;
                    case 31:
                    case 178:
                        valueString = this.serverNCharSet.toStringWithReplacement(barr, 0, i);
                        break;
                    case 870:
                    case 871:
                        // Unlike CharBytesToString, these UTF calls take no replacement flag.
                        valueString = CharacterSet.UTFToString(barr, 0, i);
                        break;
                    case 873:
                        valueString = CharacterSet.AL32UTF8ToString(barr, 0, i);
                        break;
                    default:
                        DBConversion.unexpectedCharset(this.clientCharSetId);
                        break;
                }
            }
            return valueString;
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
            163, 201, 226, 75, 219, 138, 140, 104,
            234, 61, 230, 73, 104, 204, byte.MaxValue, 2,
            71, 226, 59, 225, 71, 162, 226, 72
        })]
        public virtual byte[] asciiBytesToCHARBytes(byte[] barr)
        {
            byte[] bytes = null;
            switch (this.clientCharSetId)
            {
                case UCS2_CHARSET:
                    // Widens each ASCII byte to two big-endian bytes with a zero high byte: {0x41,
                    // 0x42} becomes {0, 0x41, 0, 0x42}.
                    bytes = new byte[barr.Length * 2];
                    int index1 = 0;
                    int index2 = 0;
                    while (index1 < barr.Length)
                    {
                        bytes[index2++] = (byte) 0;
                        bytes[index2++] = barr[index1++];
                    }
                    break;
                case DBCS_CHARSET:
                    if (this.asciiCharSet == null)
                        this.asciiCharSet = CharacterSet.make(1);
                    try
                    {
                        // Converts from the lazily built ASCII charset into the server charset; if
                        // a SQLException is caught, the result stays null.
                        bytes = this.serverCharSet.convert(this.asciiCharSet, barr, 0, barr.Length);
                    }
                    catch (SQLException)
                    {
                    }
                    break;
                default:
                    // Other charsets return the caller's own array rather than a copy, so the
                    // caller and the result share it.
                    bytes = barr;
                    break;
            }
            return bytes;
        }
        
        [LineNumberTable(new byte[] {
            164, 39, 236, 69
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public virtual int javaCharsToDbCsBytes(char[] charr, int i, byte[] barr)
        {
            // Encodes i chars from the start of charr into the start of barr through the server
            // charset.
            return this.javaCharsToDbCsBytes(charr, 0, barr, 0, i);
        }
        
        [LineNumberTable(new byte[] {
            164, 218, 235, 69
        })]
        [Throws(new string[] {"java.sql.SQLException"})]
        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static int javaCharsToUcs2Bytes(char[] charr, int i, byte[] barr)
        {
            // Encodes i chars from index 0 into barr from index 0; barr needs at least 2 * i
            // bytes.
            return DBConversion.javaCharsToUcs2Bytes(charr, 0, barr, 0, i);
        }

        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        [Throws(new string[] {"java.sql.SQLException"})]
        [LineNumberTable(1464)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static int ucs2BytesToJavaChars(byte[] barr, int i, char[] charr)
        {
            return CharacterSet.AL16UTF16BytesToJavaChars(barr, i, charr);
        }

        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        [LineNumberTable(1489)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static byte[] stringToAsciiBytes(string str)
        {
            return CharacterSet.stringToASCII(str);
        }

        [Throws(new string[] {"java.sql.SQLException"})]
        [LineNumberTable(1517)]
        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static int asciiBytesToJavaChars(byte[] barr, int i, char[] charr)
        {
            // Decodes i bytes from the start of barr into the start of charr, one char per byte.
            return CharacterSet.convertASCIIBytesToJavaChars(barr, 0, charr, 0, i);
        }

        [LineNumberTable(1547)]
        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {"java.sql.SQLException"})]
        public static int javaCharsToAsciiBytes(char[] charr, int i, byte[] barr)
        {
            // Encodes i chars from the start of charr as one byte each into the start of barr.
            return CharacterSet.convertJavaCharsToASCIIBytes(charr, 0, barr, 0, i);
        }
        
        public virtual bool isUcs2CharSet()
        {
            // True only for the UCS2_CHARSET client id (-5).
            return this.clientCharSetId == -5;
        }
        
        [LineNumberTable(new byte[] {
            166, 230, 136, 183, 245, 59, 230, 76
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        public static int RAWBytesToHexChars(byte[] barr, int i, char[] charr)
        {
            // Emits two chars per byte, high nibble first, so charr needs room for 2 * i chars;
            // byte 0xAB passes nibbles 10 and 11 to nibbleToHex.
            int index1 = 0;
            int num1 = 0;
            while (index1 < i)
            {
                charr[num1++] = (char) RepConversion.nibbleToHex((byte) (barr[index1] >> 4 & 15));
                charr[num1++] = (char) RepConversion.nibbleToHex((byte) (barr[index1] & 15));
                ++index1;
            }
            return num1;
        }
        
        [LineNumberTable(1911)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual InputStream ConvertStream(InputStream @is, int i1, int i2)
        {
            // Same wrapping as the two-argument overload, with a second int passed through to
            // OracleConversionInputStream.
            return new OracleConversionInputStream(this, @is, i1, i2);
        }
        
        [LineNumberTable(new byte[] {
            157, 171, 131, 235, 70
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual InputStream ConvertStream(Reader r, int i1, int i2, short serverCSID)
        {
            // Wraps a char Reader rather than a byte stream; serverCSID is passed through to
            // OracleConversionInputStream.
            return new OracleConversionInputStream(this, r, i1, i2, serverCSID);
        }
        
        [LineNumberTable(1950)]
        [Throws(new string[] {"java.sql.SQLException"})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual Reader ConvertCharacterStream(InputStream @is, int i)
        {
            return new OracleConversionReader(this, @is, i);
        }
        
        [LineNumberTable(new byte[] {
            157, 164, 67, 169, 231, 69
        })]
        [Throws(new string[] {"java.sql.SQLException"})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual Reader ConvertCharacterStream(InputStream @is, int i, short formOfUse)
        {
            OracleConversionReader conversionReader = new OracleConversionReader(this, @is, i);
            // formOfUse is set after construction, so the reader is built the same way as in the
            // two-argument overload and then tagged.
            conversionReader.setFormOfUse(formOfUse);
            return conversionReader;
        }
        
        [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
        public static int getUtfLen(char ch)
        {
            int num = ch;
            // UTF-8 width of a single char: below 0x80 takes 1 byte, below 0x800 takes 2, and the
            // rest take 3; for example 'A' gives 1, U+00E9 gives 2 and U+20AC gives 3.
            return (num & 65408) == 0 ? 1 : ((num & 63488) == 0 ? 2 : 3);
        }
        
        [LineNumberTable(new byte[] {
            157, 109, 99, 98, 131, 103, 131, 131,
            223, 2, 223, 0
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual int encodedByteLength(string str, bool isNChar)
        {
            // A null or empty string gives 0; otherwise fixed-width sets multiply the length, so 5
            // chars with sMaxCharSize 2 give 10, and other sets ask their CharacterSet to measure.
            int num2 = 0;
            if (str != null)
            {
                num2 = str.Length;
                // Relies on init having set the fixed-width flags and max sizes; before init they
                // are false and 0, so every length goes to the CharacterSet.
                if (num2 != 0)
                    num2 = isNChar ? (this.isServerNCharSetFixedWidth ? num2 * this.maxNCharSize : this.serverNCharSet.encodedByteLength(str)) : (this.isServerCharSetFixedWidth ? num2 * this.sMaxCharSize : this.serverCharSet.encodedByteLength(str));
            }
            return num2;
        }
        
        [LineNumberTable(new byte[] {
            157, 102, 131, 98, 131, 99, 131, 131,
            223, 2, 223, 0
        })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal virtual int encodedByteLength(char[] ch, bool isNChar)
        {
            // Same rule as the string overload, applied to a char array; a null or empty array
            // gives 0.
            int num2 = 0;
            if (ch != null)
            {
                num2 = ch.Length;
                if (num2 != 0)
                    num2 = isNChar ? (this.isServerNCharSetFixedWidth ? num2 * this.maxNCharSize : this.serverNCharSet.encodedByteLength(ch)) : (this.isServerCharSetFixedWidth ? num2 * this.sMaxCharSize : this.serverCharSet.encodedByteLength(ch));
            }
            return num2;
        }

        [InnerClass(null, 0)]
        [SourceFile("DBConversion.java")]
        internal sealed class AsciiStream : OracleBufferedStream
        {
            [Modifiers(Modifiers.Private | Modifiers.Final)]
            private DBConversion conversion;

            [LineNumberTable(new byte[] {
                167, 96, 42, 167, 105, 48, 166, 104
            })]
            [MethodImpl(MethodImplOptions.NoInlining)]
            internal AsciiStream(DBConversion dbConversion, char[] charr, int i1, int i2)
                : base(i2)
            {
                this.conversion = dbConversion;
                int valueInt = i1;
                // Keeps only the low 8 bits of each char: 'A' becomes 0x41, and U+0100 becomes
                // 0x00.
                for (int index = 0; index < i2; ++index)
                    this.buf[index] = (byte) (sbyte) charr[valueInt++];
                this.count = i2;
            }

            public override bool needBytes()
            {
                // Reports more data only while the stream is open and unread buffered bytes
                // remain; it never refills.
                return !this.closed && this.pos < this.count;
            }
        }

        [SourceFile("DBConversion.java")]
        [InnerClass(null, 0)]
        internal sealed class UnicodeStream : OracleBufferedStream
        {
            [Modifiers(Modifiers.Private | Modifiers.Final)]
            private DBConversion conversion;

            [LineNumberTable(new byte[] {
                167, 116, 42, 167, 137, 136, 118, 182,
                104
            })]
            [MethodImpl(MethodImplOptions.NoInlining)]
            internal UnicodeStream(DBConversion dbConversion, char[] charr, int i1, int i2)
                : base(i2)
            {
                this.conversion = dbConversion;
                int valueInt = i1;
                int index = 0;
                // index counts output bytes and advances by two for each char, so an even i2
                // consumes i2 / 2 chars; with i2 = 4, two chars become four bytes.
                while (index < i2)
                {
                    int num1 = charr[valueInt++];
                    this.buf[index++] = (byte) (num1 >> 8 & byte.MaxValue);
                    this.buf[index++] = (byte) (num1 & byte.MaxValue);
                }
                this.count = i2;
            }

            public override bool needBytes()
            {
                // Same end-of-data rule as AsciiStream: true only while open and pos is below
                // count.
                return !this.closed && this.pos < this.count;
            }
        }
    }
}
