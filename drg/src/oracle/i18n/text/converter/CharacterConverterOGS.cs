/*
 * Loads and caches Oracle character-set converters, and holds the helpers that every such
 * converter shares. getInstance turns a numeric id into a resource name, readObj deserializes the
 * converter object from that resource, and buildUnicodeToOracleMapping is called on it before it
 * is cached in a static map for later calls. storeMappingRange is a helper for building mappings:
 * it tracks the lowest and highest trailing byte seen under each byte prefix. toUnistr renders a
 * string as a SQL UNISTR literal, escaping the characters that the subclass reports as replaced.
 */
using IKVM.Attributes;
using java.io;
using java.lang;
using java.net;
using java.util;
using oracle.i18n.util;
using oracle.sql.converter;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;

namespace oracle.i18n.text.converter
{
  /// <summary>
  /// Abstract base whose concrete converters are read from serialized resources; subclasses supply
  /// the mapping build, the replacement test and all conversions.
  /// </summary>
  [Serializable]
  public abstract class CharacterConverterOGS : CharacterConverters
  {
    [Modifiers(Modifiers.Static | Modifiers.Final)]
    internal static long serialVersionUID;
    [Modifiers(Modifiers.Static | Modifiers.Final)]
    internal static string CONVERTERNAMEPREFIX;
    internal const string CONVERTERIDPREFIX = "0000";
    internal const int HIBYTEMASK = 65280;
    internal const int LOWBYTEMASK = 255;
    internal const int STORE_INCREMENT = 10;
    internal const int INVALID_ORA_CHAR = -1;
    internal const int FIRSTBSHIFT = 24;
    internal const int SECONDBSHIFT = 16;
    internal const int THIRDBSHIFT = 8;
    internal const int UB2MASK = 65535;
    internal const int UB4MASK = 65535;
    protected internal const string BEGIN_UNISTR = "UNISTR('";
    protected internal const string END_UNISTR = "')";
    /// <summary>
    /// Cache of loaded converters, keyed by the unpadded lowercase hex form of the id; it is only
    /// read and written while getInstance holds the class lock.
    /// </summary>
    [Modifiers(Modifiers.Static | Modifiers.Final)]
    internal static HashMap m_converterStore;
    public int m_groupId;
    public int m_oracleId;
    /// <summary>
    /// Ratio values read back by getAverageRatio, getMaxRatio and getMaxBytesRatio; nothing in this
    /// class assigns them.
    /// </summary>
    protected internal float averageCharsPerByte;
    protected internal float maxCharsPerByte;
    protected internal float maxBytesPerChar;
    internal static Class converterClass;
    private static ikvm.@internal.CallerID callerId;

    public abstract override void buildUnicodeToOracleMapping();

    protected internal abstract bool isOraCharacterReplacement(char ch1, char ch2);

    [MethodImpl(MethodImplOptions.NoInlining)]
    [LineNumberTable(new byte[] {160, 213, 127, 0, 136, 131, 226, 69, 103, 103, 104, 102, 134, 159, 12, 162, 191, 12, 162})]
    private static object readObj(string n)
    {
      Class class1;
      if (oracle.i18n.text.converter.CharacterConverterOGS.converterClass == null)
      {
        class1 = oracle.i18n.text.converter.CharacterConverterOGS.classForName("oracle.i18n.text.converter.CharacterConverterOGS");
        oracle.i18n.text.converter.CharacterConverterOGS.converterClass = class1;
      }
      else
        class1 = oracle.i18n.text.converter.CharacterConverterOGS.converterClass;
      Class clazz = class1;
      // The class is resolved lazily through classForName and cached in converterClass, so
      // repeated loads skip the lookup.
      URL resource = clazz.getResource(n);
      if (resource == null)
        return null;
      object obj1;
      try
      {
        InputStream inputStream = resource.openStream();
        ObjectInputStream objectInputStream = new ObjectInputStream(inputStream);
        object obj2 = objectInputStream.readObject();
        objectInputStream.close();
        inputStream.close();
        obj1 = obj2;
      }
      catch (IOException ex)
      {
        string str = new StringBuffer().append("IOException: ").append(ex.getMessage()).toString();
        throw new RuntimeException(str);
      }
      catch (ClassNotFoundException ex)
      {
        string str = new StringBuffer().append("ClassNotFound: ").append(ex.getMessage()).toString();
        throw new RuntimeException(str);
      }
      return obj1;
    }

    [LineNumberTable(new byte[] {159, 81, 131, 103})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    protected internal static string toUnistrChar(char ch)
    {
      int num = ch;
      string str = Integer.toHexString(num);
      return new StringBuffer().append("\\").append(new StringBuffer().append("000").append(str).toString().Substring(str.Length - 1)).toString();
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [LineNumberTable((ushort) 327)]
    internal static Class classForName(string name)
    {
      try
      {
        return Class.forName(name, oracle.i18n.text.converter.CharacterConverterOGS.getCallerId());
      }
      catch (ClassNotFoundException ex)
      {
        throw new NoClassDefFoundError(ex.getMessage());
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [LineNumberTable(60)]
    public CharacterConverterOGS()
    {
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [LineNumberTable(new byte[] {159, 116, 172, 98, 98, 98, 103, 113, 99, 135, 223, 21, 127, 7, 99, 100, 102, 109})]
    [Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final | Modifiers.Synchronized)]
    public static CharacterConverters getInstance(int i)
    {
      Class clazz = ikvm.@internal.ClassLiteral<CharacterConverterOGS>.Value;
      System.Threading.Monitor.Enter(clazz);
      try
      {
        string hexString = Integer.toHexString(i);
        CharacterConverterOGS converterStore = (CharacterConverterOGS) oracle.i18n.text.converter.CharacterConverterOGS.m_converterStore.get(hexString);
        if (converterStore != null)
          return converterStore;
        // The hex id is left-padded to four digits from "0000". For i = 31 the hex is "1f" and the
        // name becomes the prefix plus "001f", giving the resource "…lx2001f.glb". The padding
        // assumes the hex form has at most four digits.
        string str = new StringBuffer().append(oracle.i18n.text.converter.CharacterConverterOGS.CONVERTERNAMEPREFIX).append(oracle.i18n.text.converter.CharacterConverterOGS.CONVERTERIDPREFIX.Substring(0, 4 - hexString.Length)).append(hexString).toString();
        converterStore = (CharacterConverterOGS) oracle.i18n.text.converter.CharacterConverterOGS.readObj(new StringBuffer().append(str).append(".glb").toString());
        if (converterStore == null)
          return null;
        // The Unicode-to-Oracle mapping is built once, before the converter is cached. A cache hit
        // therefore always returns a converter that is ready to use.
        converterStore.buildUnicodeToOracleMapping();
        oracle.i18n.text.converter.CharacterConverterOGS.m_converterStore.put(hexString, converterStore);
        return converterStore;
      }
      finally
      {
        System.Threading.Monitor.Exit(clazz);
      }
    }

    [MethodImpl(MethodImplOptions.NoInlining)]
    [LineNumberTable(new byte[] {86, 107, 107, 106, 104, 104, 113, 144, 139, 111, 100, 148, 113, 102, 136, 109, 102, 109, 134, 139, 111, 100, 148, 113, 102, 136, 109, 102, 109, 134, 171, 111, 100, 148, 113, 102, 136, 109, 102, 109, 134, 107})]
    protected internal override void storeMappingRange(int i, Hashtable h1, Hashtable h2)
    {
      int index1 = i >> 24 & byte.MaxValue;
      int index2 = i >> 16 & byte.MaxValue;
      int index3 = i >> 8 & byte.MaxValue;
      int index4 = i & byte.MaxValue;
      Integer key1 = new Integer(index1);
      Integer key2 = new Integer(i >> 16 & 65535);
      Integer key3 = new Integer(i >> 8 & 16777215);
      // Only codes whose top six bits equal 54, meaning a first byte from 0xD8 to 0xDB, record the
      // first- and second-level ranges in h1. The third-level range in h2 is recorded for every
      // code.
      if ((int) ((uint) i >> 26) == 54)
      {
        char[] chArray = (char[]) h1.get(key1);
        if (chArray == null)
          chArray = new char[2]{ '\u00FF', '\0' };
        if (chArray[0] == byte.MaxValue && chArray[1] == 0)
        {
          chArray[0] = (char) index2;
          chArray[1] = (char) index2;
        }
        else
        {
          if (index2 < (chArray[0] & 65535))
            chArray[0] = (char) index2;
          if (index2 > (chArray[1] & 65535))
            chArray[1] = (char) index2;
        }
        h1.put(key1, chArray);
        chArray = (char[]) h1.get(key2);
        if (chArray == null)
          chArray = new char[2]{ '\u00FF', '\0' };
        if (chArray[0] == byte.MaxValue && chArray[1] == 0)
        {
          chArray[0] = (char) index3;
          chArray[1] = (char) index3;
        }
        else
        {
          if (index3 < (chArray[0] & 65535))
            chArray[0] = (char) index3;
          if (index3 > (chArray[1] & 65535))
            chArray[1] = (char) index3;
        }
        h1.put(key2, chArray);
      }
      char[] chArray1 = (char[]) h2.get(key3);
      if (chArray1 == null)
        chArray1 = new char[2]{ 'ÿ','\0'};
      if (chArray1[0] == byte.MaxValue && chArray1[1] == 0)
      {
        chArray1[0] = (char) index4;
        chArray1[1] = (char) index4;
      }
      else
      {
        if (index4 < (chArray1[0] & 65535))
          chArray1[0] = (char) index4;
        if (index4 > (chArray1[1] & 65535))
          chArray1[1] = (char) index4;
      }
      h2.put(key3, chArray1);
    }

    public override int getGroupId() => this.m_groupId;

    public override int getOracleId() => this.m_oracleId;

    public virtual float getAverageRatio() => this.averageCharsPerByte;

    public virtual float getMaxRatio() => this.maxCharsPerByte;

    public virtual float getMaxBytesRatio() => this.maxBytesPerChar;

    [LineNumberTable(new byte[] {160, 164, 107, 103, 138, 154, 191, 9, 144, 115, 212, 110, 239, 70, 241, 69, 108, 113, 135, 174, 234, 31, 233, 100, 108})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public virtual string toUnistr(string str)
    {
      StringBuffer stringBuffer = new StringBuffer(oracle.i18n.text.converter.CharacterConverterOGS.BEGIN_UNISTR);
      char[] charArray = str.ToCharArray();
      for (int index = 0; index < charArray.Length; ++index)
      {
        if (charArray[index] >= 55296 && charArray[index] <= 56319)
        {
          // A valid surrogate pair is escaped as a whole or copied as a whole, depending on the
          // subclass test. Index is advanced past the low half, so the pair is not visited twice.
          if (index + 1 < charArray.Length && charArray[index + 1] >= 56320 && charArray[index + 1] <= 57343)
          {
            if (this.isOraCharacterReplacement(charArray[index], charArray[index + 1]))
            {
              stringBuffer.append(oracle.i18n.text.converter.CharacterConverterOGS.toUnistrChar(charArray[index]));
              ++index;
              stringBuffer.append(oracle.i18n.text.converter.CharacterConverterOGS.toUnistrChar(charArray[index]));
            }
            else
            {
              stringBuffer.append(charArray[index]);
              ++index;
              stringBuffer.append(charArray[index]);
            }
          }
          else
            stringBuffer.append(oracle.i18n.text.converter.CharacterConverterOGS.toUnistrChar(charArray[index]));
        }
        else if (this.isOraCharacterReplacement(charArray[index], char.MinValue))
          stringBuffer.append(oracle.i18n.text.converter.CharacterConverterOGS.toUnistrChar(charArray[index]));
        else if (charArray[index] == '\'')
          stringBuffer.append("''");
        else
          stringBuffer.append(charArray[index]);
      }
      stringBuffer.append(oracle.i18n.text.converter.CharacterConverterOGS.END_UNISTR);
      return stringBuffer.toString();
    }

    [Throws(new string[] { "java.sql.SQLException" })]
    public abstract override string toUnicodeString(byte[] barr, int i1, int i2);

    public abstract override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2);

    [Throws(new string[] { "java.sql.SQLException" })]
    public abstract override byte[] toOracleString(string str);

    public abstract override byte[] toOracleStringWithReplacement(string str);

    public abstract override void extractCodepoints(Vector v);

    public abstract override void extractExtraMappings(Vector v);

    public abstract override bool hasExtraMappings();

    public abstract override char getOraChar1ByteRep();

    public abstract override char getOraChar2ByteRep();

    public abstract override int getUCS2CharRep();

    [LineNumberTable(new byte[] {12, 106, 255, 4, 85})]
    static CharacterConverterOGS()
    {
      oracle.i18n.text.converter.CharacterConverterOGS.serialVersionUID = GDKOracleMetaData.getOracleVersionID();
      oracle.i18n.text.converter.CharacterConverterOGS.CONVERTERNAMEPREFIX = new StringBuffer().append(GDKOracleMetaData.getDataPath()).append("lx2").toString();
      oracle.i18n.text.converter.CharacterConverterOGS.m_converterStore = new HashMap();
    }

    private static ikvm.@internal.CallerID getCallerId()
    {
      if (oracle.i18n.text.converter.CharacterConverterOGS.callerId == null)
        oracle.i18n.text.converter.CharacterConverterOGS.callerId = new CharacterConverterOGS.CallerIdImpl();
      return oracle.i18n.text.converter.CharacterConverterOGS.callerId;
    }

    /// <summary>
    /// Passes .NET serialization data to the base class; it adds no state of its own.
    /// </summary>
    [HideFromJava]
    protected CharacterConverterOGS(SerializationInfo A_1, StreamingContext A_2)
      : base(A_1, A_2)
    {
    }

    /// <summary>
    /// Empty subclass whose only use is as the caller-identity object returned by getCallerId.
    /// </summary>
    private sealed class CallerIdImpl : ikvm.@internal.CallerID
    {
      internal CallerIdImpl()
      {
      }
    }
  }
}
