/*
 * Describes an Oracle interval column type and converts its values between wire bytes and Java
 * objects. parseTDSrec fills typeId, precision and scale from a type descriptor, and readObject
 * and writeObject carry the same three bytes, in the same order, through Java serialization.
 * getTypeCode picks a JDBC type code from typeId, while toObject picks the interval kind from the
 * byte length of a value alone: 5 bytes for year-month and 11 for day-second. toDatum goes the
 * other way, turning an interval Datum or a string into a Datum, and both unpickle methods only
 * report an error.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;

namespace oracle.jdbc.oracore
{
    
    [Implements(new string[] { "java.io.Serializable" })]
    [Serializable]
    public class OracleTypeINTERVAL : OracleType, java.io.Serializable.__Interface
    {
        
        // The connection argument is not kept. Every field starts from the same values as in the
        // parameterless constructor, with typeId 0, so getTypeCode answers 1111 until parseTDSrec
        // or readObject runs.
        [LineNumberTable(new byte[] {
                    30, 232, 41, 103, 136, 103, 136, 103, 
                    103, 231, 80})]
        public OracleTypeINTERVAL(oracle.jdbc.@internal.OracleConnection oc) : 
                base()
        {
            this.LDIINTYEARMONTH = 7;
            this.LDIINTDAYSECOND = 10;
            this.SIZE_INTERVAL_YM = 5;
            this.SIZE_INTERVAL_DS = 11;
            this.typeId = 0;
            this.scale = 0;
            this.precision = 0;
        }
        
        // Reads three bytes in the fixed order typeId, precision, scale. precision and scale go
        // through sbyte, so a byte above 127 becomes negative; for example, 0xFF gives -1. typeId
        // keeps the unsigned value 0 to 255.
        [LineNumberTable(new byte[] {
                    54, 109, 109, 109})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        public override void parseTDSrec(TDSReader tdsr)
        {
            this.typeId = ((byte)(sbyte)tdsr.readByte());
            this.precision = ((sbyte)tdsr.readByte());
            this.scale = ((sbyte)tdsr.readByte());
        }
        
        // Sets the same starting values as the public constructor without needing a connection.
        [LineNumberTable(new byte[] {
                    19, 232, 52, 103, 136, 103, 136, 103, 
                    103, 231, 69})]
        protected internal OracleTypeINTERVAL() : 
                base()
        {
            this.LDIINTYEARMONTH = 7;
            this.LDIINTDAYSECOND = 10;
            this.SIZE_INTERVAL_YM = 5;
            this.SIZE_INTERVAL_DS = 11;
            this.typeId = 0;
            this.scale = 0;
            this.precision = 0;
        }
        
        // typeId 7, the LDIINTYEARMONTH value, yields -103, and 10, the LDIINTDAYSECOND value,
        // yields -104. Any other value, including the initial 0, yields 1111, which is
        // java.sql.Types.OTHER. The sbyte cast leaves these small values unchanged.
        public override int getTypeCode()
        {
            int result;
            if (((sbyte)this.typeId) == 7)
            {
                result = -103;
            }
            else
            {
                result = ((sbyte)this.typeId) != 10 ? 1111 : -104;
            }
            return result;
        }
        
        // Scale and precision are returned exactly as parsed and may be negative after the sbyte
        // conversion.
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        public override int getScale()
        {
            return this.scale;
        }
        
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        public override int getPrecision()
        {
            return this.precision;
        }
        
        // Restores the three bytes in the order writeObject wrote them. Changing the order on only
        // one side would swap precision and scale, or mix one of them into typeId, in restored
        // objects.
        [LineNumberTable(new byte[] {
                    77, 109, 109, 109})]
        [Throws(new string[] {
                    "java.io.IOException", 
                    "java.lang.ClassNotFoundException"})]
        public virtual void readObject(java.io.ObjectInputStream ois)
        {
            this.typeId = ((byte)(sbyte)ois.readByte());
            this.precision = ((sbyte)ois.readByte());
            this.scale = ((sbyte)ois.readByte());
        }
        
        // Each value is written as its low byte, which holds all of it, since each value was read
        // from a single byte or is 0.
        [LineNumberTable(new byte[] {
                    88, 109, 108, 108})]
        [Throws(new string[] {
                    "java.io.IOException"})]
        private void writeObject(java.io.ObjectOutputStream a)
        {
            a.writeByte((int)this.typeId);
            a.writeByte(this.precision);
            a.writeByte(this.scale);
        }
        
        // Mode i selects the result: 1 gives a Datum, 2 a string and 3 the raw array, while any
        // other mode reports error 59. A null or empty array gives null in every mode.
        [LineNumberTable(new byte[] {
                    96, 103, 130, 214, 101, 105, 102, 233, 
                    69, 101, 105, 102, 233, 69, 162, 167})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        protected internal override object toObject(byte[] barr, int i, java.util.Map m)
        {
            object result;
            if ((barr != null) && (!(barr.Length == 0)))
            {
                switch (i)
                {
                    case 1: 
                        // The kind comes from length, not from typeId. The literals 5 and 11 match
                        // SIZE_INTERVAL_YM and SIZE_INTERVAL_DS, so a 5-byte value becomes
                        // INTERVALYM, an 11-byte value becomes INTERVALDS, and any other length,
                        // say 7 bytes, yields null.
                        if (barr.Length == 5)
                        {
                            result = new oracle.sql.INTERVALYM(barr);
                        }
                        else if (barr.Length == 11)
                        {
                            result = new oracle.sql.INTERVALDS(barr);
                        }
                        else
                        {
                            result = null;
                        }
                        break;
                    case 2: 
                        // Uses the same length rule as mode 1, but formats the bytes as text
                        // directly without building a Datum.
                        if (barr.Length == 5)
                        {
                            result = oracle.sql.INTERVALYM.toString(barr);
                        }
                        else if (barr.Length == 11)
                        {
                            result = oracle.sql.INTERVALDS.toString(barr);
                        }
                        else
                        {
                            result = null;
                        }
                        break;
                    case 3: 
                        // The caller's array itself is returned, not a copy.
                        result = barr;
                        break;
                    default: 
                        // result is still assigned, so the method returns null if this call
                        // returns.
                        oracle.jdbc.driver.DatabaseError.throwSqlException(59);
                        result = null;
                        break;
                }
            }
            else
            {
                result = null;
            }
            return result;
        }
        
        // A null obj gives null, and an existing INTERVALYM or INTERVALDS is returned as is. A
        // string is parsed, and anything else is reported as error 59 together with the object.
        [LineNumberTable(new byte[] {
                    160, 77, 130, 134, 144, 105, 232, 71, 
                    255, 7, 69, 226, 61, 129, 113, 162, 
                    200})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        public override oracle.sql.Datum toDatum(object obj, oracle.jdbc.@internal.OracleConnection oc)
        {
            oracle.sql.Datum result = null;
            if (obj != null)
            {
                if (obj is oracle.sql.INTERVALYM || obj is oracle.sql.INTERVALDS)
                {
                    result = (oracle.sql.Datum)obj;
                }
                else if (obj is string)
                {
                    try
                    {
                        // A string is first parsed as a day-second interval. Only a
                        // StringIndexOutOfBoundsException from that attempt leads to a year-month
                        // parse; any other exception propagates to the caller.
                        oracle.sql.INTERVALDS.dvq();
                        result = new oracle.sql.INTERVALDS((string)obj);
                    }
                    catch (java.lang.StringIndexOutOfBoundsException _)
                    {
                        oracle.sql.INTERVALYM.dvp();
                        result = new oracle.sql.INTERVALYM((string)obj);
                    }
                }
                else
                {
                    oracle.jdbc.driver.DatabaseError.throwSqlException(59, obj);
                }
            }
            return result;
        }
        
        // Reports error 90 for every input and reads none of its arguments.
        [LineNumberTable(new byte[] {
                    160, 125, 135})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, java.util.Map m)
        {
            oracle.jdbc.driver.DatabaseError.throwSqlException(90);
            return null;
        }
        
        // Like unpickle80rec, reports error 90 whatever the arguments are.
        [LineNumberTable(new byte[] {
                    160, 144, 135})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        protected internal virtual object unpickle81rec(UnpickleContext uc, int i1, int i2, java.util.Map m)
        {
            oracle.jdbc.driver.DatabaseError.throwSqlException(90);
            return null;
        }
        
        [ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        
        // Passes the .NET serialization data to the base constructor and sets nothing itself.
        [HideFromJava]
        protected OracleTypeINTERVAL(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) : 
                base(info, context)
        {
        }
        
        
        internal const long serialVersionUID = 1394800182554224957L;
        
        // The four LDIINT and SIZE fields get the same values in both constructors and are not
        // changed anywhere else in this class.
        [Modifiers(Modifiers.Final)]
        internal int LDIINTYEARMONTH;
        
        [Modifiers(Modifiers.Final)]
        internal int LDIINTDAYSECOND;
        
        [Modifiers(Modifiers.Final)]
        internal int SIZE_INTERVAL_YM;
        
        [Modifiers(Modifiers.Final)]
        internal int SIZE_INTERVAL_DS;
        
        // Stored unsigned, and compared against 7 and 10 after an sbyte cast in getTypeCode.
        internal byte typeId;
        
        internal int scale;
        
        internal int precision;
        
        public const bool TRACE = false;
        
        public const bool PRIVATE_TRACE = false;
        
        public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
    }
}
