using System;

namespace oracle.i18n.text.converter
{ 

[Serializable]
public class CharacterConverter1Byte:CharacterConverterOGS
{
    internal static long serialVersionUID;

    // Constants always used at runtime:
    internal const int ORACHARMASK = 0xff;
    internal const int UCSCHARWIDTH = 0x10;  // Number of bits for UCS character representation

    // Non-constant member variables (need to initialize explicitly):
    public int m_ucsReplacement = 0; // ex. instead of 0x1A, we'll use (char )0x3F
    public int[] m_ucsChar = null;     // UCSCHARWIDTH==16. Array key==8-bit non-UCS
    public char[] m_oraCharLevel1 = null;
    public char[] m_oraCharSurrogateLevel = null;
    public char[] m_oraCharLevel2 = null;
    public byte m_oraCharReplacement = 0; // ex. instead of 0x1A, we'll use (char)0x3F

  // Any variables that can be recalculated from the non-transient
  // member variables are marked as transient.
  [NonSerialized]
  protected internal bool noSurrogate = true;
  [NonSerialized]
  protected internal bool strictASCII = true;
  [NonSerialized]
  protected internal int m_oraCharLevel2Size = 0;

/*********************************************************************
 * 1 byte CharacterConverter : convert Unicode to Oracle character
 * in fast table lookup  
 *                               
 *********************************************************************/
    
    internal virtual byte toOracleCharacter(char a, char b)
    {
        // Two-char lookup for a surrogate pair. The high byte of the first char selects a level-1
        // block, and the remaining three bytes walk two surrogate-level blocks and then a level2
        // block. 0xFFFF at any step means the pair is unmapped.
        var uch1 = a;
        var ucs2 = b;
        var h1 = (uch1 >> 8) & ORACHARMASK;
        var l1 = uch1 & ORACHARMASK;
        var h2 = (ucs2 >> 8) & ORACHARMASK;
        var l2 = ucs2 & ORACHARMASK;

        // Level-1 entries that were never assigned hold m_oraCharLevel2Size. That value is not a
        // surrogate-level offset, so the pair must be rejected before it is used as an index.
        if ((m_oraCharLevel1[h1] != (char) m_oraCharLevel2Size) &&
            (m_oraCharSurrogateLevel[m_oraCharLevel1[h1] + l1] != 0xffff) &&
            (m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[h1] + l1] + h2] != 0xffff) &&
            (m_oraCharLevel2[m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[h1] + l1] + h2] + l2] !=
             0xffff))
        {
            return (byte)
                m_oraCharLevel2[
                    m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[h1] + l1] + h2] + l2];
        }
        else
        {
            throw new java.sql.SQLException(GDKMessage.getORAMessage(17155 /*17155"Unknown combined character"*/),
                null, 17155);
        }
    }


/*********************************************************************
 * 1 byte CharacterConverter : convert Unicode to Oracle character
 * in fast table lookup  
 *                               
 *********************************************************************/
    internal virtual byte toOracleCharacter(char a)
    {
        var ucs2 = a;
        // A char is 16 bits, so h2 is 0 to 255 and needs no mask. Unassigned level-1 entries point
        // at the final all-0xFFFF block of level2, so unmapped input yields 0xFFFF here without a
        // separate check.
        var h2 = ucs2 >> 8;
        var l2 = ucs2 & ORACHARMASK;
        var result = m_oraCharLevel2[m_oraCharLevel1[h2] + l2];

        if (result != unchecked((int) 0xffff))
            return (byte) result;
        throw new java.sql.SQLException(GDKMessage.getORAMessage(17155 /*17155"Unknown combined character"*/), null,
            17155);
    }

    /*********************************************************************
     * 1 byte CharacterConverter : convert Unicode to Oracle character
     * in fast table lookup  
     *                               
     *********************************************************************/
    internal virtual byte toOracleCharacterWithReplacement(char a,
                                                                    char b)
    {
        var uch1 = a;
        var ucs2 = b;
        // The same walk as toOracleCharacter(char, char), but an unmapped pair yields
        // m_oraCharReplacement instead of throwing.
        var h1 = (uch1 >> 8) & ORACHARMASK;
        var l1 = uch1 & ORACHARMASK;
        var h2 = (ucs2 >> 8) & ORACHARMASK;
        var l2 = ucs2 & ORACHARMASK;

        if ((m_oraCharLevel1[h1] != (char) m_oraCharLevel2Size) &&
            (m_oraCharSurrogateLevel[m_oraCharLevel1[h1] + l1] != 0xffff) &&
            (m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[h1] + l1] + h2] != 0xffff) &&
            (m_oraCharLevel2[m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[h1] + l1] + h2] + l2] !=
             0xffff))
        {
            return (byte)
                m_oraCharLevel2[
                    m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[h1] + l1] + h2] + l2];
        }
        else
        {
            return m_oraCharReplacement;
        }
    }


/*********************************************************************
 * 1 byte CharacterConverter : convert Unicode to Oracle character
 * in fast table lookup  
 *                               
 *********************************************************************/
    internal virtual byte toOracleCharacterWithReplacement(char a)
    {
        var ucs2 = a;
        var h2 = ucs2 >> 8;
        var l2 = ucs2 & ORACHARMASK;
        var result = m_oraCharLevel2[m_oraCharLevel1[h2] + l2];

        return result != unchecked((int) 0xffff) ? (byte) result : m_oraCharReplacement;
    }


/*********************************************************************
 * 1 byte CharacterConverter : convert Oracle character to Unicode
 * in fast table lookup  
 *                               
 *********************************************************************/
    internal virtual int toUnicode(byte a)
    {
        var oraCh = a;
        var result = m_ucsChar[oraCh & ORACHARMASK];

        // -1 marks a byte with no Unicode mapping. It is never turned into some other character.
        if (result != -1)
        { // -1 means null character
            // we do not want to convert it to other not-
            // null characters.
            return result;
        }
        else
        {
            throw new java.sql.SQLException(GDKMessage.getORAMessage(17154 /*17154"Unknown character"*/), null, 17154);
        }
    }


    public CharacterConverter1Byte():base()
    {
        m_groupId = 0;
        // A single-byte character set has exactly one char per byte in each direction.
        averageCharsPerByte = (float) 1.0;
        maxCharsPerByte = (float) 1.0;
        maxBytesPerChar = (float) 1.0;
   }

/*********************************************************************
 * 1 byte CharacterConverter : convert Oracle character to Unicode
 * in fast table lookup  
 *                               
 *********************************************************************/
    internal virtual int toUnicodeWithReplacement(byte a)
    {
        var oraCh = a;
        var result = m_ucsChar[oraCh & ORACHARMASK];

        return result == -1 ? m_ucsReplacement : result;
    } // Don't return null, return the replacement character instead

    public override string toUnicodeString(byte[] barr,
                                       int i1,
                                       int i2)
    {
        // Each input byte yields exactly one char, so i2 chars always suffice; a byte whose table
        // entry is -1 aborts the whole conversion.
        var total = i1 + i2;
        var ucsArr = new char[i2]; // Just size upper limit
        var ucsLength = 0;

        for (var count = i1; count < total; count++)
        {
            // A C# byte is unsigned, so the index is always 0 to 255 and needs no mask.
            var ucsChar = m_ucsChar[(int) barr[count]];

            if (ucsChar != -1)
            {
                ucsArr[ucsLength++] = (char) ucsChar;
            }
            else
            {
                throw new java.sql.SQLException(GDKMessage.getORAMessage(17154 /*17154"Unknown character"*/), null, 17154);
            }
        }
        
        return new string(ucsArr, 0, ucsLength);
    }
    
    /// <summary>
    /// Same sizing as toUnicodeString, but an unmapped byte becomes m_ucsReplacement, so the output
    /// length always equals i2.
    /// </summary>
    public override string toUnicodeStringWithReplacement(byte[] barr,
                                               int i1,
                                               int i2)
    {
        var total = i1 + i2;
        var ucsArr = new char[i2]; // Just size upper limit
        var ucsLength = 0;
        
        for (var count = i1; count < total; count++)
        {
            var ucsChar = m_ucsChar[(int) barr[count]];
            
            if (ucsChar == - 1)
            {
                ucsArr[ucsLength++] = (char) m_ucsReplacement;
            }
            else
            {
                ucsArr[ucsLength++] = (char) ucsChar;
            }
        }
        
        return new string(ucsArr, 0, ucsLength);
    }

/****************************************************************
 * Convert charset
 *
 * 1. It treats the surrogates as a supplemental pair
 * correctly.(When converting from UTF16, it checks the validation of input)
 * 2. It raises an exception when the data cannot be converted to the 
 * target charset.
 *****************************************************************/
    public override byte[] toOracleString(string str)
    {
        var len = str.Length;
        if (len == 0)
            return new byte[0];
        var ucsArr = new char[len];

        str.CopyTo(0, ucsArr, 0, len);

        // Each char, or each surrogate pair, produces exactly one byte, so len bytes would
        // suffice; the surplus is trimmed below.
        var oraArr = new byte[len * 4];
        var j = 0;

        for (var i = 0; i < len; i++)
        {
            // A high surrogate is 0xD800 to 0xDBFF. It must be followed by a low surrogate (0xDC00
            // to 0xDFFF), and both are converted together as one character.
            if (ucsArr[i] >= 0xd800 && ucsArr[i] < 0xdc00)
            {
                if ((i + 1) < len && (ucsArr[i + 1] >= 0xdc00
                        && ucsArr[i + 1] <= 0xdfff))
                {
                    // noSurrogate means no surrogate table was built, so no pair can ever map.
                    if (noSurrogate)
                    {
                        throw new java.sql.SQLException(GDKMessage.getORAMessage(17155 /*17155"Unknown combined character"*/),
                            null, 17155);
                    }
                    oraArr[j++] = toOracleCharacter(ucsArr[i], ucsArr[i + 1]);
                    // Skips the low surrogate that was just consumed with its high surrogate.
                    ++i;
                }
                else
                {
                    // A lone high surrogate is rejected. A lone low surrogate falls through to the
                    // single-char lookup instead.
                    throw new java.sql.SQLException(GDKMessage.getORAMessage(17155 /*17155"Unknown combined character"*/),
                        null, 17155);
                }
            }
            else if (ucsArr[i] < 0x80 && strictASCII)
            {
                oraArr[j++] = (byte) ucsArr[i];
            }
            else
            {
                oraArr[j++] = toOracleCharacter(ucsArr[i]);
            }
        }

        // Resize to actual size
        if (j < oraArr.Length)
        {
            var result = new byte[j];
            Array.Copy(oraArr, 0, result, 0, j);
            return result;
        }
        return oraArr;
    }

    public override byte[] toOracleStringWithReplacement(string str)
    {
        var len = str.Length;
        if (len == 0)
            return new byte[0];
        var ucsArr = new char[len];
        str.CopyTo(0, ucsArr, 0, len);

        var oraArr = new byte[len * 4];
        var j = 0;

        for (var i = 0; i < len; i++)
        {
            // Same rules as toOracleString, except that every failure writes m_oraCharReplacement
            // instead of throwing, so one byte is still emitted per character or pair.
            if (ucsArr[i] >= 0xd800 && ucsArr[i] < 0xdc00)
            {
                if ((i + 1) < len && (ucsArr[i + 1] >= 0xdc00
                        && ucsArr[i + 1] <= 0xdfff))
                {
                    if (noSurrogate)
                    {
                        oraArr[j++] = m_oraCharReplacement;
                    }
                    else
                    {
                        oraArr[j++] = toOracleCharacterWithReplacement(ucsArr[i], ucsArr[i + 1]);
                    }
                    // The pair is consumed even when it was replaced, so the low surrogate is not
                    // emitted a second time.
                    ++i;
                }
                else
                {
                    oraArr[j++] = m_oraCharReplacement;
                }
            }
            else if (ucsArr[i] < 0x80 && strictASCII)
            {
                oraArr[j++] = (byte) ucsArr[i];
            }
            else
            {
                oraArr[j++] = toOracleCharacterWithReplacement(ucsArr[i]);
            }
        }

        // Resize to actual size
        if (j < oraArr.Length)
        {
            var result = new byte[j];
            Array.Copy(oraArr, 0, result, 0, j);
            return result;
        }
        return oraArr;
    }


/*****************************************************************
 * Compare 2 characters with Oracle character.
 * So if ch1 + ch2 are part of a surrogate pair, this function will
 * tell us if the surrogate pair is a character replacement.
 * ch2 = 0 if ch1 is not part of a surrogate pair
 *****************************************************************/
    protected internal override bool isOraCharacterReplacement(char ch1,
                                                                       char ch2)
    {
         // ch2 == 0 marks a single character. The result is also true when the character genuinely
         // maps to the replacement byte itself.
         return ch2 != (char)0
            ? toOracleCharacterWithReplacement(ch1, ch2) == m_oraCharReplacement
            : toOracleCharacterWithReplacement(ch1) == m_oraCharReplacement;
    }



/*******************************************************************
 * Used for building default unicode to oracle mapping
 * We consider surrogates, and they are divided into 4 levels,
 * same as Oracle character, but will take 8K more bytes in memory.
 *******************************************************************/
    public override void buildUnicodeToOracleMapping()
    {
        // Level 1, it's easy to index.
        m_oraCharLevel1 = new char[UCSCHARWIDTH*16];
        //Initial the array, for deciding if it is going to 2 or 4.
        m_oraCharSurrogateLevel = null;
        m_oraCharLevel2 = null;

        var vCodePoints = new java.util.Vector(45055,
                                           12287);

        // hold the array of arrays of size 256
        var higherOrderUnicodeToOracleSurrogateHashtable = new java.util.Hashtable();

        // hold the array of arrays of size 256
        var higherOrderUnicodeToOracleHashtable = new java.util.Hashtable();

        // m_ucsChar is indexed by the single-byte code and holds the Unicode value, or -1 when
        // unmapped.
        var ucsCharSize = m_ucsChar.Length;
        var level2Index = 0;
        var surrogateIndex = 0;
        var count = 0;

        // Initialize levle1 to -1
        for (count = 0; count < UCSCHARWIDTH*16; ++count)
            m_oraCharLevel1[count] = (char) 0xFFFF;


        int temp; // every Unicode character in code point for sorting

        int[] t;


        // Pass 1 collect possible codepoints, store the byte
        // addressing data for each character converter in
        // a temporary array.
        for (count = 0; count < ucsCharSize; ++count)
        {
            temp = m_ucsChar[count];
            if (temp == -1)
            {
                // It's invalid in the character converter
                continue;
            }

            // The Unicode replacement value is left out of the reverse tables, so converting it to
            // bytes goes through the unmapped path rather than resolving to whichever byte
            // happened to carry it.
            if (temp == m_ucsReplacement)
            {
                // Ignore this, else we will mess up level1
                // re-index, this is because the excluded None
                // Surrogate Unicode character diappear from t
                // his temporary array. Level 1 addressing need
                // to skip those characters.
                continue;
            }

            t = new int[2];
            t[0] = temp;
            t[1] = count;
            // The pair is the Unicode value and the byte value. It is kept for the second pass,
            // which fills the tables once their sizes are known.
            vCodePoints.addElement(t);

            // Collect the levle1 and level2 sizes
            // that are dynamic now.
            storeMappingRange(temp,
                higherOrderUnicodeToOracleSurrogateHashtable,
                higherOrderUnicodeToOracleHashtable);
        }
        if (extraUnicodeToOracleMapping != null)
        {
            var extraUnicodeCodePoints = extraUnicodeToOracleMapping.Length;
            for (count = 0; count < extraUnicodeCodePoints; ++count)
            {
                temp = extraUnicodeToOracleMapping[count][0];
                if (temp != m_ucsReplacement)
                    storeMappingRange(temp,
                        higherOrderUnicodeToOracleSurrogateHashtable,
                        higherOrderUnicodeToOracleHashtable);
            }
        }

        // Calculate the array sizes required 
        var keys = higherOrderUnicodeToOracleSurrogateHashtable.keys();
        // Every distinct higher-order key recorded by storeMappingRange costs one 256-entry block.
        var surrogateLevelSize = 0;
        var level2Size = 0;

        while (keys.hasMoreElements())
        {
            var key = keys.nextElement();
            // Because each chunk is 256 elements
            var targetOra = (char[])
                higherOrderUnicodeToOracleSurrogateHashtable.get(key);
            if (targetOra != null)
                surrogateLevelSize += 256;
        }

        keys = higherOrderUnicodeToOracleHashtable.keys();

        while (keys.hasMoreElements())
        {
            var key = keys.nextElement();
            var targetOra = (char []) higherOrderUnicodeToOracleHashtable.get(key);
            if (targetOra != null)
                level2Size += 256;
        }

        // Allocate memory in one chunck
        if (surrogateLevelSize != 0)
            m_oraCharSurrogateLevel = new char[surrogateLevelSize];

        if (level2Size != 0)
            m_oraCharLevel2 = new char[level2Size + 256];



        // initialize
        // Assign -1 to all these values, 
        // Use -1 to indicate unmapped character, 
        // note -1 will be out of boundary of real address
        var varlen = surrogateLevelSize;
        for (count = 0; count < varlen; count++)
            m_oraCharSurrogateLevel[count] = (char) 0xFFFF;

        varlen = level2Size + 256;
        for (count = 0; count < varlen; ++count)
            m_oraCharLevel2[count] = (char) 0xFFFF;



        varlen = vCodePoints.size();
        for (count = 0; count < varlen; ++count)
        {
            // Do a second pass indexing
            var element = (int[]) vCodePoints.elementAt(count);
            if (element[0] == m_ucsReplacement)
                continue;

            // Build level 1 and level 2
            var l1st = (element[0] >> 24) & 0xFF;

            var l2nd = (element[0] >> 16) & 0xFF;
            var l3rd = (element[0] >> 8) & 0xFF;
            var l4th = element[0] & 0xFF;


            // A top byte of 0xD8 to 0xDB means the value is a surrogate pair. It takes the
            // four-level path, and the surrogate-level blocks are allocated from surrogateIndex.
            if ((l1st >= 0xd8) && (l1st < 0xdc))
            {
                if (m_oraCharLevel1[l1st] == 0xFFFF)
                {
                    m_oraCharLevel1[l1st] = (char) surrogateIndex;
                    surrogateIndex += 256;
                }

                if (m_oraCharSurrogateLevel[ m_oraCharLevel1[l1st]
                                            + l2nd] == 0xFFFF)
                {
                    m_oraCharSurrogateLevel[ m_oraCharLevel1[l1st]
                                             + l2nd] = (char) surrogateIndex;
                    surrogateIndex += 256;
                }

                if (m_oraCharSurrogateLevel[
                        m_oraCharSurrogateLevel[
                            m_oraCharLevel1[l1st] + l2nd]
                        + l3rd] == 0xFFFF)
                {
                    // The last surrogate level points into level2, so its block is taken from
                    // level2Index, the same allocator the BMP path uses.
                    m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[ m_oraCharLevel1[l1st] + l2nd] + l3rd]
                        = (char) level2Index;
                    level2Index += 256;
                }

                // Existing entries are never overwritten. When several bytes map to the same
                // Unicode value, the lowest byte in m_ucsChar order wins.
                if (m_oraCharLevel2[
                        m_oraCharSurrogateLevel[
                            m_oraCharSurrogateLevel[m_oraCharLevel1[l1st]
                                                    + l2nd] + l3rd]
                        + l4th] == 0xFFFF)
                {
                    m_oraCharLevel2[ m_oraCharSurrogateLevel[ m_oraCharSurrogateLevel[ m_oraCharLevel1[l1st]
                                                                                       + l2nd] + l3rd] + l4th] =
                                    (char) (element[1] & 0xFFFF);
                    // Unsigned short
                }
            }
            else
            {
                if (m_oraCharLevel1[l3rd] == 0xFFFF)
                {
                    m_oraCharLevel1[l3rd] = (char) level2Index;
                    level2Index += 256;
                }

                if (m_oraCharLevel2[ m_oraCharLevel1[l3rd]
                                     + l4th] == 0xFFFF)
                {
                    m_oraCharLevel2[ m_oraCharLevel1[l3rd]
                                     + l4th] = (char) (element[1] & 0xFFFF);
                    // Unsigned short
                }
            }
        }

        // Process the extra mapping now
        if (extraUnicodeToOracleMapping != null)
        {
            var extraUnicodeCodePoints = extraUnicodeToOracleMapping.Length;

            for (count = 0; count < extraUnicodeCodePoints; ++count)
            {
                int codePoint = extraUnicodeToOracleMapping[count][0];
                if (codePoint == m_ucsReplacement)
                    continue;

                var l1st = (codePoint >> 24) & 0xFF;
                var l2nd = (codePoint >> 16) & 0xFF;
                var l3rd = (codePoint >> 8) & 0xFF;
                var l4th = codePoint & 0xFF;


                if ((l1st >= 0xd8) && (l1st < 0xdc))
                {
                    if (m_oraCharLevel1[l1st] == 0xFFFF)
                    {
                        m_oraCharLevel1[l1st] = (char) surrogateIndex;
                        surrogateIndex += 256;
                    }

                    if (m_oraCharSurrogateLevel[ m_oraCharLevel1[l1st]
                                                + l2nd] == 0xFFFF)
                    {
                        m_oraCharSurrogateLevel[m_oraCharLevel1[l1st]
                                                + l2nd] = (char) surrogateIndex;
                        surrogateIndex += 256;
                    }

                    if (m_oraCharSurrogateLevel[
                            m_oraCharSurrogateLevel[
                                m_oraCharLevel1[l1st] + l2nd]
                            + l3rd] == 0xFFFF)
                    {
                        m_oraCharSurrogateLevel[ m_oraCharSurrogateLevel[ m_oraCharLevel1[l1st] + l2nd] + l3rd]
                            = (char) level2Index;
                        level2Index += 256;
                    }

                    m_oraCharLevel2[ m_oraCharSurrogateLevel[ m_oraCharSurrogateLevel[ m_oraCharLevel1[l1st] + l2nd] + l3rd] +
                                    l4th] = (char)(extraUnicodeToOracleMapping[count][1] & 0xFF);
                }
                else
                {
                    if (m_oraCharLevel1[l3rd] == 0xFFFF)
                    {
                        m_oraCharLevel1[l3rd] = (char) level2Index;
                        level2Index += 256;
                    }
                    m_oraCharLevel2[ m_oraCharLevel1[l3rd]
                                     + l4th] = (char)(extraUnicodeToOracleMapping[count][1] & 0xFFFF);
                }
            }
        }

        // Do not do nested if to speed up because 
        // we are using dynamic array size to calculate
        if (m_oraCharSurrogateLevel == null)
        {
            // This flag is what toOracleString checks before it takes any surrogate path.
            noSurrogate = true;
        }
        else
        {
            noSurrogate = false;
        }

        strictASCII = true;
        // The check reads the first 128 entries of level2 directly as a table for Unicode 0x00 to
        // 0x7F. When they all match, both conversion loops bypass the table for ASCII.
        for (count = 0; count < 0x80; count++)
        {
            if (m_oraCharLevel2[count] != count)
            {
                strictASCII = false;
                break;
            }
        }

        // Go back to refine the Level 1
        varlen = UCSCHARWIDTH*16;
        // Unassigned level-1 entries must be redirected to the trailing empty block. If they kept
        // 0xFFFF, the single-char lookup would index outside level2.
        for (count = 0; count < varlen; ++count)
        {
            if (m_oraCharLevel1[count] == 0xFFFF)
                m_oraCharLevel1[count] = (char) level2Size;
        }
        // This value also serves as the "unassigned" marker that the surrogate-pair lookups
        // compare against.
        m_oraCharLevel2Size = level2Size;
    }

    /*********************************************************************
     * Used to build display mapping vector for command line tool
     *********************************************************************/

    public override void extractCodepoints(java.util.Vector v)
    {
        var startIndex = 0;
        var FullCharWidth = 255;
        for (var count = startIndex; count <= FullCharWidth; ++count)
        {
            // Bytes with no mapping throw from toUnicode and are silently left out of the list.
            try
            {
                var t = new int[2];
                t[0] = count;
                t[1] = toUnicode((byte) count);
                v.addElement(t);
            }
            catch (java.sql.SQLException)
            {
            }
        }
    }

    public override void extractExtraMappings(java.util.Vector v)
    {
        if (extraUnicodeToOracleMapping == null)
            return;

        // Extra mappings is indexed by UCS character, while the other tables are indexed by the Oracle character
        var size = 0;
        while (size < extraUnicodeToOracleMapping.Length)
        {
            var t = new int[2];
            t[0] = extraUnicodeToOracleMapping[size][0];
            t[1] = extraUnicodeToOracleMapping[size][1];
            v.addElement(t);
            size++;
        }
    }

    public override bool hasExtraMappings()
    {
        return ( extraUnicodeToOracleMapping != null ); 
    }

    public override char getOraChar1ByteRep()
    {
      return (char)m_oraCharReplacement ;
    }
  
    public override char getOraChar2ByteRep()
    {
      // A single-byte converter has no two-byte replacement, so 0 is returned.
      return (char)0;  
    }
  
     public override int getUCS2CharRep()
     {
       return this.m_ucsReplacement ;
     }
    
    public virtual int ByteToCharConvert(byte[] barr,
                               int i1,
                               int i2,
                               char[] charr,
                               int i3,
                               int i4)
    {
        return 0;
    }

    public virtual int CharToByteConvert(char[] charr,
                               int i1,
                               int i2,
                               byte[] barr,
                               int i3,
                               int i4)
    {
        return 0;
    }

    static CharacterConverter1Byte()
    {
        //Initialize the actual serialization version used by the class.
        CharacterConverter1Byte.serialVersionUID = oracle.i18n.util.GDKOracleMetaData.getOracleVersionID();
    }
}

}
