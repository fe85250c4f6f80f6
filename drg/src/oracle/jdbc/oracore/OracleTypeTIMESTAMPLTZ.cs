/*
 * Describes the TIMESTAMPLTZ column type and converts its values. Only precision comes from the
 * type descriptor and from serialization; the type code is fixed and scale is always 0. Turning
 * wire bytes into a Timestamp and turning Java date and time values into a Datum both need a
 * connection. toObject uses the one kept from the public constructor, while toDatum uses the one
 * its caller passes.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;

namespace oracle.jdbc.oracore
{
    
    [Implements(new string[] { "java.io.Serializable" })]
    [Serializable]
    public class OracleTypeTIMESTAMPLTZ : OracleType, java.io.Serializable.__Interface
    {
        
        // Keeps oc for the Timestamp conversion in toObject. precision starts at 0 until
        // parseTDSrec or readObject runs.
        [LineNumberTable(new byte[] {
                    23, 232, 48, 231, 82, 103})]
        public OracleTypeTIMESTAMPLTZ(oracle.jdbc.@internal.OracleConnection oc) : 
                base()
        {
            this.precision = 0;
            this.connection = oc;
        }
        
        // Reads the single precision byte through sbyte, so a byte above 127 turns negative.
        [LineNumberTable(new byte[] {
                    44, 109})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        public override void parseTDSrec(TDSReader tdsr)
        {
            this.precision = ((sbyte)tdsr.readByte());
        }
        
        // connection stays null here, so an instance built this way passes a null connection to
        // toTimestamp in toObject mode 2.
        [LineNumberTable(new byte[] {
                    12, 232, 59, 231, 70})]
        protected internal OracleTypeTIMESTAMPLTZ() : 
                base()
        {
            this.precision = 0;
        }
        
        // The type code is fixed and does not depend on any parsed data, and getScale below always
        // answers 0.
        public override int getTypeCode()
        {
            return -102;
        }
        
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        public override int getScale()
        {
            return 0;
        }
        
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        public override int getPrecision()
        {
            return this.precision;
        }
        
        // Mirrors writeObject by reading exactly one byte. connection is marked NonSerialized, so
        // serialization does not carry it.
        [LineNumberTable(new byte[] {
                    65, 109})]
        [Throws(new string[] {
                    "java.io.IOException", 
                    "java.lang.ClassNotFoundException"})]
        public virtual void readObject(java.io.ObjectInputStream ois)
        {
            this.precision = ((sbyte)ois.readByte());
        }
        
        [LineNumberTable(new byte[] {
                    74, 108})]
        [Throws(new string[] {
                    "java.io.IOException"})]
        private void writeObject(java.io.ObjectOutputStream a)
        {
            a.writeByte(this.precision);
        }
        
        // Mode 1 wraps the bytes in a TIMESTAMPLTZ Datum, mode 2 converts them to a Timestamp
        // through the kept connection, and mode 3 returns the caller's array itself. Other modes
        // report error 59, and a null or empty array gives null.
        [LineNumberTable(new byte[] {
                    80, 103, 130, 214, 169, 175, 162, 167})]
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
                        result = new oracle.sql.TIMESTAMPLTZ(barr);
                        break;
                    case 2: 
                        result = oracle.sql.TIMESTAMPLTZ.toTimestamp((java.sql.Connection)this.connection, barr);
                        break;
                    case 3: 
                        result = barr;
                        break;
                    default: 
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
        
        // Dispatches on the runtime type. An existing TIMESTAMPLTZ is returned as is, and a byte
        // array is wrapped without a connection. Timestamp, DATE, string, java.sql.Date and Time
        // values are converted with the caller's oc rather than the kept connection. java.sql.Date
        // and Time are not subclasses of Timestamp, so the order of these tests does not change
        // which branch runs.
        [LineNumberTable(new byte[] {
                    115, 130, 198, 104, 108, 104, 118, 104, 
                    119, 104, 116, 104, 116, 104, 116, 104, 
                    148, 253, 71, 226, 60, 129, 232, 69})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        public override oracle.sql.Datum toDatum(object obj, oracle.jdbc.@internal.OracleConnection oc)
        {
            oracle.sql.TIMESTAMPLTZ result = null;
            if (obj != null)
            {
                try
                {
                    if (obj is oracle.sql.TIMESTAMPLTZ)
                    {
                        result = (oracle.sql.TIMESTAMPLTZ)obj;
                    }
                    else if (obj is byte[])
                    {
                        oracle.sql.TIMESTAMPLTZ.dvt();
                        result = new oracle.sql.TIMESTAMPLTZ((byte[])obj);
                    }
                    else if (obj is java.sql.Timestamp)
                    {
                        oracle.sql.TIMESTAMPLTZ.dvt();
                        result = new oracle.sql.TIMESTAMPLTZ((java.sql.Connection)oc, (java.sql.Timestamp)obj);
                    }
                    else if (obj is oracle.sql.DATE)
                    {
                        oracle.sql.TIMESTAMPLTZ.dvt();
                        result = new oracle.sql.TIMESTAMPLTZ((java.sql.Connection)oc, (oracle.sql.DATE)obj);
                    }
                    else if (obj is string)
                    {
                        oracle.sql.TIMESTAMPLTZ.dvt();
                        result = new oracle.sql.TIMESTAMPLTZ((java.sql.Connection)oc, (string)obj);
                    }
                    else if (obj is java.sql.Date)
                    {
                        oracle.sql.TIMESTAMPLTZ.dvt();
                        result = new oracle.sql.TIMESTAMPLTZ((java.sql.Connection)oc, (java.sql.Date)obj);
                    }
                    else if (obj is java.sql.Time)
                    {
                        oracle.sql.TIMESTAMPLTZ.dvt();
                        result = new oracle.sql.TIMESTAMPLTZ((java.sql.Connection)oc, (java.sql.Time)obj);
                    }
                    else
                    {
                        oracle.jdbc.driver.DatabaseError.throwSqlException(59, obj);
                    }
                }
                catch (java.lang.Exception _)
                {
                    oracle.jdbc.driver.DatabaseError.throwSqlException(59, obj);
                }
            }
            return result;
        }
        
        // Reports error 90 for every input.
        [LineNumberTable(new byte[] {
                    160, 104, 135})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        protected internal override object unpickle80rec(UnpickleContext uc, int i1, int i2, java.util.Map m)
        {
            oracle.jdbc.driver.DatabaseError.throwSqlException(90);
            return null;
        }
        
        // Like unpickle80rec, reports error 90 whatever the arguments are.
        [LineNumberTable(new byte[] {
                    160, 123, 135})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        protected internal virtual object unpickle81rec(UnpickleContext uc, int i1, int i2, java.util.Map m)
        {
            oracle.jdbc.driver.DatabaseError.throwSqlException(90);
            return null;
        }
        
        [ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        
        [HideFromJava]
        protected OracleTypeTIMESTAMPLTZ(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context) : 
                base(info, context)
        {
        }
        
        
        internal const long serialVersionUID = 1615519855865602397L;
        
        // Sign-extended from one byte, and the only per-instance detail of this type besides the
        // connection.
        internal int precision;
        
        // Set only by the public constructor and left out of serialization, yet toObject mode 2
        // depends on it.
        [NonSerialized]
        internal oracle.jdbc.@internal.OracleConnection connection;
        
        public const bool TRACE = false;
        
        public const bool PRIVATE_TRACE = false;
        
        public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
    }
}
