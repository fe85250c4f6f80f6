/*
 * Represents a database collection value as a java.sql.Array that is bound to a connection and
 * described by an ArrayDescriptor. Nearly every read, such as length, element Datums, Java arrays,
 * result sets, primitive numeric arrays and the byte image, is delegated to the descriptor, which
 * is passed this object and works from its state. That state holds several forms of the value,
 * filled through setters: a Datum array, an object array, a locator, a prefix flag and segment, a
 * shared byte image with offset and length, and a per-element offset index. Most public accessors
 * are synchronized on the instance. Whole-array reads pass the auto-buffering flag to the
 * descriptor, while sliced reads pass false.
 */
using IKVM.Attributes;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;

using java.lang;
using java.sql;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jdbc.util;

namespace oracle.sql
{
	[Implements(new string[] { "java.sql.Array" })]
	[System.Serializable]
	public class ARRAY : DatumWithConnection, java.sql.Array
	{
		#region Fields

		// Same value as the bit that isInline tests in prefixFlag.
		internal const byte KOPUP_INLINE_COLL = 1;

		#endregion

		// Required to be non-null by both public constructors, and nearly all reads delegate to
		// it.
		internal ArrayDescriptor descriptor;
		// Assigned only through setObjArray, which rejects null.
		internal object objArray;
		// Empty when the first constructor gets a null object, null after the byte constructor
		// until setDatumArray assigns it.
		internal Datum[] datumArray;
		// Null until setLocator receives a non-empty array, and hasDataSeg reports true while it
		// stays null.
		internal byte[] locator;
		// Bit 0 marks an inline collection, as read by isInline.
		internal byte prefixFlag;
		internal byte[] prefixSegment;
		// Stays -1 until setLength is called, and setIndexOffset sizes indexArray from it, so
		// setLength must come first.
		internal int numElems = -1;
		// Forwarded to the descriptor by toBytes and whole-array reads, while sliced reads ignore
		// it.
		internal bool enableBuffering = false;
		internal bool enableIndexing = false;

		public const int ACCESS_FORWARD = 1;
		public const int ACCESS_REVERSE = 2;
		public const int ACCESS_UNKNOWN = 3;
		// Starts as ACCESS_UNKNOWN and is changed only by the setAutoIndexing overloads.
		internal int accessDirection = 3;

		// One remembered index and offset pair, written together by setLastIndexOffset and read
		// back separately.
		internal long lastIndex;
		internal long lastOffset;
		// Offsets keyed by one-based element index, stored at slot index minus one and allocated
		// on first use.
		internal long[] indexArray;

		// Position and length of this value inside the byte buffer handed to setImage.
		internal long imageOffset;
		internal long imageLength;
		


		[HideFromJava]
		void java.sql.Array.free()
		{
			throw new AbstractMethodError("oracle.sql.ARRAY.free()V");
		}
		

		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:31_PST_2008";

		[LineNumberTable(new byte[]
		{
			77, 232, 39, 135, 103, 231, 69, 231, 85, 134, 
			135, 134, 216, 208, 103, 167, 99, 142, 213
		}), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
		public ARRAY(ArrayDescriptor ad, java.sql.Connection c, object obj)
		{
			// Checks the descriptor, then the connection, before any state is attached.
			DatumWithConnection.assertNotNull(ad);
			this.descriptor = ad;
			DatumWithConnection.assertNotNull(c);
			// The cast requires c to be an oracle.jdbc.OracleConnection, and the descriptor's
			// connection must be able to share descriptors with c's physical connection, or a
			// SQLException is thrown.
			if (!ad.getInternalConnection().isDescriptorSharable(((oracle.jdbc.OracleConnection)c).physicalConnectionWithin()))
			{
                string message = "Cannot construct ARRAY instance, invalid connection";
                throw new SQLException(message);
			}
			// Rebinding happens before the conversion below, so the descriptor already carries c
			// when toOracleArray runs.
			ad.setConnection(c);
			setPhysicalConnectionOf(c);
			if (obj == null)
			{
				this.datumArray = new Datum[0];
			}
			else
			{
				// Converts obj starting at element 1 with count -1, the whole-array arguments used
				// throughout this class.
				this.datumArray = this.descriptor.toOracleArray(obj, 1L, -1);
			}
		}


        [LineNumberTable(new byte[]
        {
            120, 233,
            159, 188, 135, 103, 231, 69, 231, 160, 65,
            134, 135, 134, 216, 208, 103, 135, 103,
            199
        }), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public ARRAY(ArrayDescriptor ad, byte[] barr, java.sql.Connection c) : base(barr)
        {
            // Same validation as the object constructor, but the raw bytes go to the base datum
            // and no element conversion happens here.
            DatumWithConnection.assertNotNull(ad);
            this.descriptor = ad;
            DatumWithConnection.assertNotNull(c);
            if (!ad.getInternalConnection().isDescriptorSharable(((oracle.jdbc.OracleConnection)c).physicalConnectionWithin()))
            {
                string message = "Cannot construct ARRAY instance, invalid connection";
                throw new SQLException(message);
            }
            ad.setConnection(c);
            setPhysicalConnectionOf(c);
            // Both stay null, so the value exists only as bytes after construction.
            this.datumArray = null;
            this.locator = null;
        }

        [Throws(new string[] { "java.sql.SQLException" })]
        public virtual ArrayDescriptor getDescriptor()
        {
            return this.descriptor;
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(580), Throws(new string[] { "java.sql.SQLException" })]
        public virtual int length()
        {
            // Asks the descriptor rather than reading numElems directly.
            return this.descriptor.toLength(this);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(new byte[]
		{
			161, 229, 137, 204
		}), Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual Datum[] getOracleArray(long l, int i)
		{
			// Index l is one-based and the count must not be negative, although a count of 0
			// passes; failures call DatabaseError with code 68.
			if (l < 1L || i < 0)
			{
				DatabaseError.throwSqlException(68, "getOracleArray()");
			}
			// Slices always pass false for buffering, whatever enableBuffering holds.
			return this.descriptor.toOracleArray(this, l, i, false);
		}

        [MethodImpl(MethodImplOptions.Synchronized)]
        [LineNumberTable(new byte[]
        {
            162, 117, 103, 103
        })]
        public virtual void setLocator(byte[] barr)
        {
            // Null or empty input is ignored, so any earlier locator stays in place.
            if (barr != null && barr.Length != 0)
            {
                this.locator = barr;
            }
        }
        

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(680), Throws(new string[] { "java.sql.SQLException" })]
        public virtual byte[] toBytes()
        {
            // Passes the current buffering flag so the descriptor can apply it.
            return this.descriptor.toBytes(this, this.enableBuffering);
        }


        [LineNumberTable(new byte[]
        {
            160, 100, 130, 101, 136, 137, 136, 244, 69,
            136, 249, 72, 232, 70
        }), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        public static ARRAY toARRAY(object obj, oracle.jdbc.OracleConnection oc)
        {
            // Null input returns null. The checks run in order: an ARRAY is returned as is,
            // ORAData and CustomDatum are converted and cast, and any other type goes to
            // DatabaseError with code 59.
            ARRAY array = null;
            if (obj == null)
            {
            }
            else if (obj is ARRAY)
            {
                array = (ARRAY)obj;
            }
            else if (obj is ORAData)
            {
                // The C# cast throws InvalidCastException if toDatum yields something other than
                // an ARRAY.
                array = (ARRAY)((ORAData)obj).toDatum(oc);
            }
            else if (obj is CustomDatum)
            {
                // Requires oc to also be the internal OracleConnection type, because of the cast.
                array = (ARRAY)((oracle.jdbc.@internal.OracleConnection)oc).toDatum((CustomDatum)obj);
            }
            else
            {
                DatabaseError.throwSqlException(59, obj);
            }
            return array;
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(new byte[]
        {
            161,
            255, 130, 136, 206, 236, 69
        }), Throws(new string[] { "java.sql.SQLException" })]
        public virtual string getSQLTypeName()
        {
            string name = null;
            // With no descriptor it calls DatabaseError with code 61 instead of reading a name.
            if (this.descriptor != null)
            {
                name = this.descriptor.getName();
            }
            else
            {
                DatabaseError.throwSqlException(61, "ARRAY");
            }
            return name;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[]
        {
            164,
            108, 135, 103, 199
        }), Throws(new string[] { "java.sql.SQLException" })]
        public virtual void setImage(byte[] barr, long l1, long l2)
        {
            // Shares the buffer through the base datum, then records where this value lies within
            // it, while setImageLength can later change only the length.
            base.setShareBytes(barr);
            this.imageOffset = l1;
            this.imageLength = l2;
        }

        [Throws(new string[] { "java.sql.SQLException" })]
        public virtual void setImageLength(long l)
        {
            this.imageLength = l;
        }


        [MethodImpl(MethodImplOptions.Synchronized)]
        public virtual void setLength(int i)
        {
            this.numElems = i;
        }


        [Throws(new string[] { "java.sql.SQLException" })]
        public virtual long getLastIndex()
        {
            return this.lastIndex;
        }

        [Throws(new string[] { "java.sql.SQLException" })]
        public virtual long getLastOffset()
        {
            return this.lastOffset;
        }

        [LineNumberTable(new byte[]
        {
            164,
            43, 104, 145, 108
        }), Throws(new string[] { "java.sql.SQLException" })]
        public virtual void setIndexOffset(long l1, long l2)
        {
            if (this.indexArray == null)
            {
                // Sized from numElems, so setLength must have run; for example, with numElems 5
                // the valid indexes are 1 to 5.
                this.indexArray = new long[this.numElems];
            }
            // The unchecked cast truncates l1 to int before the one-based shift, so l1 = 3 writes
            // slot 2.
            this.indexArray[unchecked((int)l1) - 1] = l2;
        }


        [LineNumberTable(new byte[]
        {
            164, 82, 131, 104, 236, 69
        }), Throws(new string[] { "java.sql.SQLException" })]
        public virtual long getOffset(long l)
        {
            // Returns -1 when no index has been built yet; otherwise getOffset(1) reads slot 0.
            long offset = -1L;
            if (this.indexArray != null)
            {
                offset = this.indexArray[(int)l - 1];
            }
            return offset;
        }

        [Throws(new string[] { "java.sql.SQLException" })]
        public virtual void setLastIndexOffset(long l1, long l2)
        {
            this.lastIndex = l1;
            this.lastOffset = l2;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        public virtual void setDatumArray(Datum[] darr)
        {
            this.datumArray = darr;
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(new byte[]
        {
            162, 89, 227, 69, 166, 231, 72
        }), Throws(new string[] { "java.sql.SQLException" })]
        public virtual void setObjArray(object obj)
        {
            // A null object is rejected through DatabaseError with code 1.
            if (obj == null)
            {
                DatabaseError.throwSqlException(1);
            }
            this.objArray = obj;
        }


        public virtual bool hasDataSeg()
        {
            // Reports a data segment exactly when no locator has been set.
            return this.locator == null;
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(565), Throws(new string[] { "java.sql.SQLException" })]
        public virtual Datum[] getOracleArray()
        {
            // Whole-array read with start 1, count -1 and the buffering flag.
            return this.descriptor.toOracleArray(this, 1L, -1, this.enableBuffering);
        }


        public virtual byte[] getLocator()
        {
            return this.locator;
        }


        public virtual long getImageOffset()
        {
            return this.imageOffset;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        public virtual void setPrefixFlag(byte b)
        {
            // The round trip through sbyte and int leaves the bits of b unchanged.
            int i = (int)((sbyte)b);
            this.prefixFlag = (byte)i;
        }


        public virtual bool isInline()
        {
            // Tests only bit 0, so flag 0x03 is inline and 0x02 is not.
            return ((sbyte)this.prefixFlag & 1) == 1;
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(new byte[]
        {
            160, 160, 204
        }), Throws(new string[] { "java.sql.SQLException" })]
        public virtual string getBaseTypeName()
        {
            string text = this.descriptor.getBaseName();
            return text;
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(297), Throws(new string[] { "java.sql.SQLException" })]
        public virtual int getBaseType()
        {
            return this.descriptor.getBaseType();
        }


        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(650), Throws(new string[] { "java.sql.SQLException" })]
        public virtual java.util.Map getMap()
        {
            // Reads the type map from the internal connection on every call, without caching it.
            return this.getInternalConnection().getTypeMap();
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(460), Throws(new string[] { "java.sql.SQLException" })]
        public virtual java.sql.ResultSet getResultSet(java.util.Map m)
        {
            // Uses the caller's map for the whole array and honours buffering.
            return this.descriptor.toResultSet(this, 1L, -1, m, this.enableBuffering);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(new byte[]
{
			161,
			169, 137, 204
}), Throws(new string[] {
			"java.sql.SQLException"
})]
		public virtual java.sql.ResultSet getResultSet(long l, int i, java.util.Map m)
		{
			// Count -1 passes this check, unlike getArray(long, int), which rejects any negative
			// count.
			if (l < 1L || i < -1)
			{
				DatabaseError.throwSqlException(68, "getResultSet()");
			}
			return this.descriptor.toResultSet(this, l, i, m, false);
		}

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(315), Throws(new string[] { "java.sql.SQLException" })]
        public virtual object getArray()
        {
            // Uses the connection's type map via getMap, and the call does not take the instance
            // lock itself.
            return this.descriptor.toJavaArray(this, 1L, -1, this.getMap(), this.enableBuffering);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(333), Throws(new string[] { "java.sql.SQLException" })]
        public virtual object getArray(java.util.Map m)
        {
            // Same as getArray(), but with the caller's map in place of the connection's map.
            return this.descriptor.toJavaArray(this, 1L, -1, m, this.enableBuffering);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(new byte[]
{
			160, 242, 233, 69, 204
}), Throws(new string[] {
			"java.sql.SQLException"
})]
		public virtual object getArray(long l, int i)
		{
			if (l < 1L || i < 0)
			{
				DatabaseError.throwSqlException(68, "getArray()");
			}
			// Slice read with the connection's map and buffering switched off.
			return this.descriptor.toJavaArray(this, l, i, this.getMap(), false);
		}

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(new byte[]
{
			161, 19, 233, 69, 204
}), Throws(new string[] {
			"java.sql.SQLException"
})]
		public virtual object getArray(long l, int i, java.util.Map m)
		{
			if (l < 1L || i < 0)
			{
				DatabaseError.throwSqlException(68, "getArray()");
			}
			// Slice read with the caller's map and buffering switched off.
			return this.descriptor.toJavaArray(this, l, i, m, false);
		}


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(428), Throws(new string[] { "java.sql.SQLException" })]
        public virtual java.sql.ResultSet getResultSet()
        {
            // Routes through getResultSet(Map), and calling a synchronized method from another is
            // fine because the monitor is reentrant.
            return this.getResultSet(this.getInternalConnection().getTypeMap());
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(498), Throws(new string[] { "java.sql.SQLException" })]
        public virtual java.sql.ResultSet getResultSet(long l, int i)
        {
            // Goes through the overload that checks its arguments, so its bounds rules apply here
            // too.
            return this.getResultSet(l, i, this.getInternalConnection().getTypeMap());
        }


        [MethodImpl(MethodImplOptions.Synchronized)]
        [LineNumberTable(new byte[]
{
			162, 134, 103, 103
})]
		public virtual void setPrefixSegment(byte[] barr)
		{
			// Like setLocator, null or empty input leaves the earlier segment untouched.
			if (barr != null && barr.Length != 0)
			{
				this.prefixSegment = barr;
			}
		}

        [Throws(new string[] { "java.sql.SQLException" })]
		public override object toJdbc()
		{
			// The ARRAY itself is the JDBC form, so no conversion takes place.
			return this;
		}


		public override bool isConvertibleTo(Class c)
		{
			// Reports no class as a conversion target, whatever c is.
			return false;
		}

		[LineNumberTable(872)]
		public override object makeJdbcArray(int i)
		{
			// Builds an outer array of i null slots, each typed object[], and allocates no inner
			// arrays.
			return new object[i][];
		}


		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(887), Throws(new string[] { "java.sql.SQLException" })]
        public virtual int[] getIntArray()
        {
            // Code 4 picks the descriptor's numeric conversion, and the result is cast to int[],
            // so the descriptor must return that exact type or the cast throws.
            return (int[])this.descriptor.toNumericArray(this, 1L, -1, 4, this.enableBuffering);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(905), Throws(new string[] { "java.sql.SQLException" })]
        public virtual int[] getIntArray(long l, int i)
        {
            // No argument check happens here, so l and i go straight to the descriptor with
            // buffering switched off.
            return (int[])this.descriptor.toNumericArray(this, l, i, 4, false);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(920), Throws(new string[] { "java.sql.SQLException" })]
        public virtual double[] getDoubleArray()
        {
            // Same pattern as getIntArray with code 5, and the result is cast to double[].
            return (double[])this.descriptor.toNumericArray(this, 1L, -1, 5, this.enableBuffering);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(939), Throws(new string[] { "java.sql.SQLException" })]
        public virtual double[] getDoubleArray(long l, int i)
        {
            // Unchecked slice, as in getIntArray(long, int).
            return (double[])this.descriptor.toNumericArray(this, l, i, 5, false);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(954), Throws(new string[] { "java.sql.SQLException" })]
        public virtual short[] getShortArray()
        {
            // Code 8, with the result cast to short[].
            return (short[])this.descriptor.toNumericArray(this, 1L, -1, 8, this.enableBuffering);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(963), Throws(new string[] { "java.sql.SQLException" })]
        public virtual short[] getShortArray(long l, int i)
        {
            return (short[])this.descriptor.toNumericArray(this, l, i, 8, false);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(978), Throws(new string[] { "java.sql.SQLException" })]
        public virtual long[] getLongArray()
        {
            // Code 7, with the result cast to long[].
            return (long[])this.descriptor.toNumericArray(this, 1L, -1, 7, this.enableBuffering);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(996), Throws(new string[] { "java.sql.SQLException" })]
        public virtual long[] getLongArray(long l, int i)
        {
            return (long[])this.descriptor.toNumericArray(this, l, i, 7, false);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(1011), Throws(new string[] { "java.sql.SQLException" })]
        public virtual float[] getFloatArray()
        {
            // Code 6, with the result cast to float[].
            return (float[])this.descriptor.toNumericArray(this, 1L, -1, 6, this.enableBuffering);
        }


        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        [LineNumberTable(1029), Throws(new string[] { "java.sql.SQLException" })]
        public virtual float[] getFloatArray(long l, int i)
        {
            return (float[])this.descriptor.toNumericArray(this, l, i, 6, false);
        }


        [MethodImpl(MethodImplOptions.Synchronized)]
        [Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual void setAutoBuffering(bool b)
		{
			// The round trip through int does not change the value.
			int num = b ? 1 : 0;
			this.enableBuffering = (num != 0);
		}


		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual bool getAutoBuffering()
		{
			return this.enableBuffering;
		}


		[MethodImpl(MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual void setAutoIndexing(bool b, int i)
		{
			int num = b ? 1 : 0;
			this.enableIndexing = (num != 0);
			// The direction is stored without checking that it is one of the ACCESS_* constants.
			this.accessDirection = i;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual void setAutoIndexing(bool b)
		{
			int num = b ? 1 : 0;
			this.enableIndexing = (num != 0);
			// Enabling or disabling without a direction resets it to ACCESS_UNKNOWN.
			this.accessDirection = 3;
		}


		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual bool getAutoIndexing()
		{
			return this.enableIndexing;
		}


		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public virtual int getAccessDirection()
		{
			return this.accessDirection;
		}


		public virtual long getImageLength()
		{
			return this.imageLength;
		}



		[MethodImpl(MethodImplOptions.NoInlining), Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(1295)]
		public override java.sql.Connection getJavaSqlConnection()
		{
			// Forwards to the base class.
			return base.getJavaSqlConnection();
		}


		[MethodImpl(MethodImplOptions.NoInlining), Throws(new string[] {
			"java.sql.SQLException"
		}), LineNumberTable(1318)]
		public virtual string dump()
		{
			// Hands this ARRAY to STRUCT.dump, which produces the text.
			return STRUCT.dump(this);
		}


		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			164, 185, 170, 103, 116, 159, 6, 116, 127, 6,
			108, 116, 127, 4, 134, 120, 127, 11, 236, 60,
			230, 70
		}), Throws(new string[] {
			"java.sql.SQLException"
		})]
		internal static void dump(ARRAY a, java.io.PrintWriter pw, int offset)
		{
			// A nested dump starts on a fresh line, so its output does not run on after a label
			// such as the one printed below.
			if (offset > 0)
			{
				pw.println();
			}
			ArrayDescriptor descriptor = a.getDescriptor();
			int i;
			for (i = 0; i < offset; i++)
			{
				pw.print(' ');
			}
			pw.println("name = " + descriptor.getName());
			for (i = 0; i < offset; i++)
			{
				pw.print(' ');
			}
			pw.println("max length = " + descriptor.getMaxLength());
			// Elements come from getArray() with the connection's type map and are cast to
			// object[], so any other result type throws here.
			object[] array = (object[])a.getArray();
			for (i = 0; i < offset; i++)
			{
				pw.print(' ');
			}
			int length;
			// Stores the element count while printing it, for use as the loop bound below.
			pw.println("length = " + (length = array.Length));
			i = 0;
			while (i < length)
			{
				int j = 0;
				while (j < offset)
				{
					pw.print(' ');
					j++;
				}
				pw.print("element[" + i + "] = ");
				// Each element is dumped four columns deeper, so at offset 0 the elements print at
				// depth 4 and their own fields at depth 8.
				STRUCT.dump(array[i], pw, offset + 4);
				i++;
			}
		}


		[HideFromJava]
		protected ARRAY(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
