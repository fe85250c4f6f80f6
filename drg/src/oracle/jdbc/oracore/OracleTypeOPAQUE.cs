/*
 * Models an opaque SQL type whose values travel as raw byte images wrapped in OPAQUE datums.
 * parseTDSrec reads its flag bits and maximum length from the type descriptor; the isX methods
 * test single bits of flagBits against the KOLOFL masks, and getMaxLength returns maxLen. Reading
 * runs unlinearize, then unpickle81, then unpickle81datum, or unpickle81rec for elements inside a
 * larger image, while writing runs linearize, then pickle81, which emits an opaque image header
 * and the bytes. Each OPAQUE built here takes its descriptor from createOpaqueDescriptor and the
 * stored connection field.
 */
using System;
using IKVM.Attributes;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using ObjectInputStream = java.io.ObjectInputStream;
using ObjectOutputStream = java.io.ObjectOutputStream;
using Map = java.util.Map;
using Connection = java.sql.Connection;
using Connection1 = oracle.jdbc.@internal.OracleConnection;
using DatabaseError = oracle.jdbc.driver.DatabaseError;
using Datum = oracle.sql.Datum;
using OPAQUE = oracle.sql.OPAQUE;
using OpaqueDescriptor = oracle.sql.OpaqueDescriptor;
using StructDescriptor = oracle.sql.StructDescriptor;

namespace oracle.jdbc.oracore
{
	
	[Implements(new String[] {"java.io.Serializable"})]
	[Serializable]
	public class OracleTypeOPAQUE : OracleTypeADT, java.io.Serializable.__Interface
	{
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const String BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
		// Bit masks for flagBits, tested in this order by isTrustedLibrary, isModeledInC,
		// isUnboundedSized and isFixedSized.
		internal const long KOLOFLLB = 1L;
		internal const long KOLOFLCL = 2L;
		internal const long KOLOFLUB = 4L;
		internal const long KOLOFLFX = 8L;
		internal const long serialVersionUID = -7279638692691669378L;
		internal long flagBits;
		internal long maxLen;
		[Modifiers(Modifiers.Static | Modifiers.Private | Modifiers.Final)]
		private static String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;


		
		[LineNumberTable(new byte[] 
		{
			1, 200
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public OracleTypeOPAQUE(String str, Connection1 oc) : base(str, (Connection) oc)
		{
		}


		
		[LineNumberTable(new byte[] 
		{
			10, 201
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public OracleTypeOPAQUE(OracleTypeADT otadt, int i, Connection1 oc) : base(otadt, i, (Connection) oc)
		{
		}


		
		[LineNumberTable(new byte[] 
		{
			85, 135, 108, 108
		})]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void parseTDSrec(TDSReader tdsr)
		{
			// The first five bytes of the record are not used by this type; the flags and then the
			// maximum length follow as two longs, in that fixed order.
			tdsr.skipBytes(5);
			flagBits = tdsr.readLong();
			maxLen = tdsr.readLong();
		}


		
		[LineNumberTable(new byte[] 
		{
			160, 194, 104, 143
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		internal virtual OpaqueDescriptor createOpaqueDescriptor()
		{
			// Without a SQL name the descriptor is built from this type object itself; with one,
			// it is looked up by name over the connection.
			if (sqlName == null)
				return new OpaqueDescriptor((OracleTypeADT) this, (Connection) connection);
			return OpaqueDescriptor.createDescriptor(sqlName, (Connection) connection);
		}


		
		[LineNumberTable((ushort) 213)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		internal virtual OPAQUE unpickle81(PickleContext a, OPAQUE b, int c, Map d)
		{
			return unpickle81datum(a, b, c);
		}


		
		[LineNumberTable(new byte[] 
		{
			160, 160, 135, 235, 69, 131, 196, 252, 71, 252, 
			70, 142
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		private OPAQUE unpickle81datum(PickleContext a, OPAQUE b, int c)
		{
			// Two bytes are skipped before the length is read, and the payload is that length
			// minus 2, so a length of 10 reads 8 data bytes. The int cast keeps only the low 32
			// bits of the length.
			a.skipBytes(2);
			long l = a.readLength(true) - 2L;
			// A null target creates a new OPAQUE: c == 2 selects the constructor taking the bytes
			// before the connection, and any other value selects the one taking the bytes as a
			// trailing object. A non-null target is refilled in place and returned.
			if (b == null)
			{
				if (c == 2)
					return new OPAQUE(createOpaqueDescriptor(), a.readBytes((int) l), (Connection) connection);
				return new OPAQUE(createOpaqueDescriptor(), (Connection) connection, (object) a.readBytes((int) l));
			}
			b.setValue(a.readBytes((int) l));
			return b;
		}


		
		[LineNumberTable((ushort) 263)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		private OPAQUE unpickle81datum(PickleContext a, OPAQUE b)
		{
			// Passing 1 means a new OPAQUE, when one is needed, is built with the object-argument
			// constructor.
			return unpickle81datum(a, b, 1);
		}


		
		[LineNumberTable(new byte[] 
		{
			29, 131, 104, 167, 135, 208
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public override Datum toDatum(Object obj, Connection1 oc)
		{
			// Null stays null and an existing OPAQUE is returned as is; anything else is wrapped
			// with a fresh descriptor and this type's stored connection, not the oc argument.
			if (obj != null)
			{
				if (obj is OPAQUE)
					return (OPAQUE) obj;
				OpaqueDescriptor opaqueDescriptor = createOpaqueDescriptor();
				return new OPAQUE(opaqueDescriptor, (Connection) connection, obj);
			}
			return null;
		}


		public override int getTypeCode()
		{
			return 2007;
		}


		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public override bool isInHierarchyOf(OracleType type)
		{
			// Opaque types take no part in type inheritance, so this check and the
			// StructDescriptor overload always return false.
			return false;
		}


		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public override bool isInHierarchyOf(StructDescriptor structDescriptor)
		{
			return false;
		}


		public override bool isObjectType()
		{
			return false;
		}


		
		[LineNumberTable(new byte[] 
		{
			102, 99, 130, 140, 136, 244, 70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public override Datum unlinearize(byte[] barr, long l, Datum d, int i, Map m)
		{
			// Only images whose first byte has the high bit set, such as 0x81, are unpickled; any
			// other first byte, and a null array, yield null.
			if (barr == null)
				return null;
			if ((barr[0] & 128) > 0)
			{
				PickleContext a = new PickleContext(barr, l);
				return unpickle81(a, (OPAQUE) d, i, m);
			}
			return null;
		}


		
		[LineNumberTable((ushort) 179)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public override byte[] linearize(Datum d)
		{
			return pickle81(d);
		}


		
		[LineNumberTable(new byte[] 
		{
			160, 78, 103, 103, 130, 107, 138
		})]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal override int pickle81(PickleContext pc, Datum d)
		{
			// The cast throws if d is not an OPAQUE. The return value is the total count from
			// header plus data, so a 20-byte value gives 20 plus whatever the header write
			// reports.
			OPAQUE opaque = (OPAQUE) d;
			byte[] data = opaque.getBytesValue();
			int num = 0;
			num += pc.writeOpaqueImageHeader(data.Length);
			num += pc.writeData(data);
			return num;
		}


		
		[LineNumberTable(new byte[] 
		{
			160, 105, 104, 130, 106, 130, 135, 223, 15, 105, 
			162, 110, 162, 216, 130, 102, 162, 166
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		protected internal override Object unpickle81rec(PickleContext pc, int i, Map m)
		{
			// The leading length byte is checked first: a null marker returns null before any more
			// of the image is consumed; otherwise the rest of the length field is skipped so the
			// reader sits at the element data.
			int num = pc.readByte();
			Object obj = null;
			if (PickleContext.isElementNull((byte) num))
				return null;
			pc.skipRestOfLength((byte) num);
			// i selects the result form: 1 gives an OPAQUE, 2 its JDBC object, 3 an OPAQUE built
			// from the raw data value, and 9 skips the element and returns null; any other value
			// raises SQL error 1 through DatabaseError.
			switch (i)
			{
				case 1:
					obj = unpickle81datum(pc, null);
					break;
				case 2:
					obj = unpickle81datum(pc, null).toJdbc();
					break;
				case 3:
					obj = new OPAQUE(createOpaqueDescriptor(), pc.readDataValue(), (Connection) connection);
					break;
				case 9:
					pc.skipDataValue();
					break;
				default:
					DatabaseError.throwSqlException(1);
					break;
			}
			return obj;
		}


		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public virtual long getMaxLength()
		{
			return maxLen;
		}


		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public virtual bool isTrustedLibrary()
		{
			// Each test isolates one mask bit, so flagBits of 5 reports a trusted library and
			// unbounded size only.
			return (flagBits & 1L) != 0L;
		}


		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public virtual bool isModeledInC()
		{
			return (flagBits & 2L) != 0L;
		}


		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public virtual bool isUnboundedSized()
		{
			return (flagBits & 4L) != 0L;
		}


		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public virtual bool isFixedSized()
		{
			return (flagBits & 8L) != 0L;
		}


		

		// The body is empty, so this hook adds nothing to the stream, and readObject likewise
		// reads nothing.
		[ThrowsAttribute(new String[] {"java.io.IOException"})]
		private void writeObject(ObjectOutputStream objectOutputStream)
		{
		}


		

		[ThrowsAttribute(new String[] {"java.io.IOException", "java.lang.ClassNotFoundException"})]
		private void readObject(ObjectInputStream objectInputStream)
		{
		}


		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public override void setConnection(Connection1 connection)
		{
			// This is the connection used by createOpaqueDescriptor and by every OPAQUE
			// constructed in this class.
			this.connection = connection;
		}


		static OracleTypeOPAQUE()
		{

			OracleTypeADT.dwg();
		}


		
		[HideFromJava]
		public static implicit operator java.io.Serializable(OracleTypeOPAQUE o)
		{
			return (java.io.Serializable.__Interface)(object)o;
		}
	

		
		// .NET serialization constructor that delegates entirely to the base class.
		[HideFromJava]
		protected OracleTypeOPAQUE(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
