/*
 * Holds a database collection in up to three forms that are filled on demand: a packed ARRAY
 * (pickled), an array of Datum values (datums) and an array of plain objects (elements), with efr
 * as the shared length. Readers unpack pickled into datums the first time they need it. After
 * that, single slots are converted between datums and elements only when a slot is null, and each
 * result is cached. Each per-slot write clears that slot's cached copy in the other form, and each
 * write sets pickledCorrect to false, so the next toDatum call rebuilds the ARRAY. Slice methods
 * take a zero-based start index and clip their counts with sliceLength. sqlType and the two
 * factory fields decide which element types the getters build.
 */
namespace oracle.jpub.runtime
{
	using global::System;
	using global::System.Runtime.CompilerServices;
	using global::IKVM.Attributes;
	using global::oracle.sql;
	using global::java.lang;
	using global::oracle.jdbc.driver;
	using global::java.math;
	using global::java.sql;

	public class MutableArray : object
	{
		
		/// <summary>
		/// Element count shared by all three forms. -1 means either a null collection or a packed
		/// ARRAY that has not been unpacked yet, so readers that see a negative value call
		/// getLazyOracleArray to learn the real length.
		/// </summary>
		internal int efr;
		
		/// <summary>
		/// One plain object per slot. A null slot means the value has not been converted from
		/// datums yet, so getObjectElement fills it when it is first read.
		/// </summary>
		internal object[] elements;
		
		/// <summary>
		/// One Datum per slot. A null slot means the value must be converted from elements; a null
		/// array means pickled has not been unpacked yet or the collection is null.
		/// </summary>
		internal Datum[] datums;
		
		/// <summary>
		/// Packed form of the collection. getLazyOracleArray unpacks it once, and toDatum replaces
		/// it whenever pickledCorrect is false.
		/// </summary>
		internal ARRAY pickled;
		
		/// <summary>
		/// True only while pickled matches the current contents. Writes, and the hand-out of
		/// mutable values, set it to false so that toDatum rebuilds the ARRAY.
		/// </summary>
		internal bool pickledCorrect;

		/// <summary>
		/// Type code read by the getters' switch statements. It picks the runtime element type of
		/// returned arrays and whether values pass through a factory.
		/// </summary>
		internal int sqlType;

		/// <summary>
		/// Used for codes 0, 2002, 2003, 2006 and 2007 when old_factory is null.
		/// </summary>
		internal ORADataFactory factory;

		/// <summary>
		/// Checked first in every factory branch: when it is non-null it is used instead of
		/// factory, and getOracleArray builds CustomDatum arrays rather than ORAData arrays.
		/// </summary>
		internal CustomDatumFactory old_factory;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		[ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 82, 99, 168,
			104, 103, 113, 103,
			135
		})]
		internal virtual void setDatumArray(Datum[] array)
		{
			// A null input becomes a null collection (efr -1), not an empty one.
			if (array == null)
			{
				this.setNullArray();
			}
			else
			{
				// The Datum input becomes the only current form.
				this.efr = array.Length;
				this.elements = null;
				// Clone makes a shallow copy. Later changes to the caller's array do not reach
				// this object, but the Datum instances themselves are shared.
				this.datums = (Datum[])array.Clone();
				// Dropping pickled also leaves getBaseTypeName, getBaseType and getDescriptor
				// without an ARRAY to read until toDatum builds one.
				this.pickled = null;
				this.pickledCorrect = false;
			}
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 45, 99, 168,
			136, 145, 107, 43,
			166
		})]
		public virtual void setObjectArray(object[] objarr)
		{
			if (objarr == null)
			{
				this.setNullArray();
			}
			else
			{
				// setArrayGeneric sets efr and creates an all-null datums, so each slot is
				// converted from elements on its first Datum access.
				this.setArrayGeneric(objarr.Length);
				// References are copied into a new array, so replacing entries in objarr later
				// does not change this collection.
				this.elements = new object[this.efr];
				for (int i = 0; i < this.efr; i++)
				{
					this.elements[i] = objarr[i];
				}
			}
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 74, 99, 168,
			136, 145, 107, 53,
			166
		})]
		public virtual void setArray(double[] darr)
		{
			if (darr == null)
			{
				this.setNullArray();
			}
			else
			{
				this.setArrayGeneric(darr.Length);
				this.elements = new object[this.efr];
				for (int i = 0; i < this.efr; i++)
				{
					// Each primitive is boxed, so the slot looks like any other element to
					// getDatumElement.
					this.elements[i] = new java.lang.Double(darr[i]);
				}
			}
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 103, 99, 168,
			136, 145, 107, 53,
			166
		})]
		public virtual void setArray(int[] iarr)
		{
			if (iarr == null)
			{
				this.setNullArray();
			}
			else
			{
				this.setArrayGeneric(iarr.Length);
				this.elements = new object[this.efr];
				for (int i = 0; i < this.efr; i++)
				{
					this.elements[i] = new Integer(iarr[i]);
				}
			}
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 132, 99, 168,
			136, 145, 107, 53,
			166
		})]
		public virtual void setArray(float[] farr)
		{
			if (farr == null)
			{
				this.setNullArray();
			}
			else
			{
				this.setArrayGeneric(farr.Length);
				this.elements = new object[this.efr];
				for (int i = 0; i < this.efr; i++)
				{
					this.elements[i] = new Float(farr[i]);
				}
			}
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 161, 99, 168,
			136, 145, 107, 53,
			166
		})]
		public virtual void setArray(short[] sarr)
		{
			if (sarr == null)
			{
				this.setNullArray();
			}
			else
			{
				this.setArrayGeneric(sarr.Length);
				this.elements = new object[this.efr];
				for (int i = 0; i < this.efr; i++)
				{
					// Shorts are stored as Integer, not as Short. getArray's short case reads them
					// back through Integer and narrows the value.
					this.elements[i] = new Integer((int)sarr[i]);
				}
			}
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 66, 105, 135,
			104, 130, 140, 107,
			44, 166
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual Datum[] getDatumArray(global::java.sql.Connection conn)
		{
			// An unread ARRAY has efr -1, and unpacking it first gives the real length.
			if (this.efr < 0)
			{
				this.getLazyOracleArray();
			}
			// If datums is still null after that, the collection is null, and null is returned
			// rather than an empty array.
			if (this.datums == null)
			{
				return null;
			}
			// Builds a new array each time. Every slot goes through getDatumElement, which
			// converts values still held only as objects using conn and caches them in datums.
			Datum[] newarr = new Datum[this.efr];
			for (int i = 0; i < this.efr; i++)
			{
				newarr[i] = this.getDatumElement((long)i, conn);
			}
			return newarr;
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 48, 200, 154,
			231, 80
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual Datum toDatum(global::java.sql.Connection conn, string elementTypeName)
		{
			// While pickled is current, the cached ARRAY is returned unchanged, and
			// elementTypeName and conn are not used.
			if (!this.pickledCorrect)
			{
				// Looks up the descriptor by type name and packs the full Datum array. Any element
				// still held only as an object is converted on the way.
				this.pickled = new ARRAY(ArrayDescriptor.createDescriptor(elementTypeName, conn), conn, this.getDatumArray(conn));
				this.pickledCorrect = true;
			}
			return this.pickled;
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 115, 137, 100,
			194, 223, 160, 206,
			135, 165, 135, 229,
			69, 135, 165, 135,
			165, 135, 165, 135,
			165, 135, 165, 135,
			165, 135, 165, 135,
			165, 135, 229, 79,
			135, 165, 135, 165,
			135, 162, 135, 226,
			75, 136, 201, 167,
			162, 191, 16
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object[] getOracleArray(long index, int maxLength)
		{
			// Length of the slice that starts at index, capped at maxLength. For example, efr 5,
			// index 2 and int.MaxValue give 3. The length is negative for a negative index, an
			// index past the end or a null collection, and then null is returned.
			int length = this.sliceLength(index, maxLength);
			if (length < 0)
			{
				return null;
			}
			object[] objarr;
			// The runtime element type of the array follows sqlType, so callers can cast the
			// result to the matching typed array. Codes not listed here throw SQLException.
			switch (this.sqlType)
			{
			case -104:
			{
				objarr = new INTERVALDS[length];
				break;
			}
			case -103:
			{
				objarr = new INTERVALYM[length];
				break;
			}
			case -102:
			{
				objarr = new TIMESTAMPLTZ[length];
				break;
			}
			case -101:
			{
				objarr = new TIMESTAMPTZ[length];
				break;
			}
			case -13:
			{
				objarr = new BFILE[length];
				break;
			}
			case -2:
			{
				objarr = new RAW[length];
				break;
			}
			case 1:
			case 12:
			{
				objarr = new CHAR[length];
				break;
			}
			case 2:
			case 3:
			case 4:
			case 5:
			case 6:
			case 7:
			case 8:
			{
				objarr = new NUMBER[length];
				break;
			}
			case 91:
			{
				objarr = new DATE[length];
				break;
			}
			case 93:
			{
				objarr = new TIMESTAMP[length];
				break;
			}
			case 100:
			{
				objarr = new BINARY_FLOAT[length];
				break;
			}
			case 101:
			{
				objarr = new BINARY_DOUBLE[length];
				break;
			}
			case 2004:
			{
				objarr = new BLOB[length];
				break;
			}
			case 2005:
			{
				objarr = new CLOB[length];
				break;
			}
			case 0:
			case 2002:
			case 2003:
			case 2006:
			case 2007:
			{
				// Factory-built codes get an ORAData array, or a CustomDatum array when
				// old_factory is set, which matches what the delegate stores into it.
				if (this.old_factory == null)
				{
					objarr = new ORAData[length];
				}
				else
				{
					objarr = new CustomDatum[length];
				}
				break;
			}
			default:
			{
				throw new SQLException("Unexpected OracleTypes type code: " + this.sqlType);
			}
			}
			// length equals what sliceLength will compute again for this array, so the delegate's
			// exact-length check passes.
			return this.getOracleArray(index, objarr);
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 213, 105, 135,
			101, 131
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual int sliceLength(long index, int maxLength)
		{
			// Unpacks an unread ARRAY so that efr holds the real count before clipping.
			if (this.efr < 0)
			{
				this.getLazyOracleArray();
			}
			// A negative index comes back as a negative length. Readers turn that into null, and
			// slice writers loop zero times.
			if (index < 0L)
			{
				return (int)index;
			}
			// Remaining elements from index, capped at maxLength. With efr 5: index 3 and
			// maxLength 10 give 2, while index 6 gives -1. For a null collection, efr -1 makes the
			// result negative for any index of zero or more.
			return global::System.Math.Min(this.efr - (int)index, maxLength);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 253, 99, 130,
			106, 131, 101, 130,
			223, 32, 136, 105,
			63, 2, 230, 69,
			102, 63, 2, 230,
			70, 102, 48, 230,
			81
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object[] getOracleArray(long index, object[] objarr)
		{
			if (objarr == null)
			{
				return null;
			}
			int maxLength = this.sliceLength(index, objarr.Length);
			int num = (int)index;
			// The caller's array must fit exactly. With efr 5 and index 2, an array of length 2
			// receives slots 2 and 3. An array of length 4 gives min(3, 4) = 3, which differs from
			// 4, so null is returned and nothing is written.
			if (maxLength != objarr.Length)
			{
				return null;
			}
			// For these codes each Datum is passed to a factory together with sqlType. Any Datum
			// that still has to be made from an element is converted with a null connection.
			if (this.sqlType == 2002 || this.sqlType == 2007 || this.sqlType == 2003 || this.sqlType == 2006 || this.sqlType == 0)
			{
				if (this.old_factory == null)
				{
					for (int i = 0; i < maxLength; i++)
					{
						objarr[i] = this.factory.create(this.getDatumElement((long)(num++), null), this.sqlType);
					}
				}
				else
				{
					for (int i = 0; i < maxLength; i++)
					{
						objarr[i] = this.old_factory.create(this.getDatumElement((long)(num++), null), this.sqlType);
					}
				}
			}
			else
			{
				// All other codes store the Datum objects themselves.
				for (int i = 0; i < maxLength; i++)
				{
					objarr[i] = this.getDatumElement((long)(num++), null);
				}
			}
			return objarr;
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			164, 125, 138, 131,
			234, 70, 104, 234,
			80
		})]
		internal virtual Datum getDatumElement(long num, global::java.sql.Connection conn)
		{
			// getLazyOracleArray guarantees that datums exists, unpacking pickled the first time.
			Datum datum = this.getLazyOracleArray()[(int)num];
			// A null slot means the value lives only in elements. It is converted with conn and
			// cached, so later reads and toDatum reuse the result.
			if (datum == null)
			{
				object lazyElement = this.getLazyArray()[(int)num];
				datum = Util.convertToOracle(lazyElement, conn);
				this.datums[(int)num] = datum;
			}
			return datum;
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			162, 70, 137, 100,
			194, 255, 90, 70,
			135, 165, 135, 162,
			135, 226, 69, 135,
			226, 69, 135, 226,
			69, 135, 162, 135,
			162, 135, 162, 171
		})]
		public virtual object[] getObjectArray(long l, int i)
		{
			int num = this.sliceLength(l, i);
			if (num < 0)
			{
				return null;
			}
			object[] newarr;
			// Codes listed here get an array of the matching Java type. Any other code falls back
			// to getOracleArray, so its callers receive Datum or factory objects instead.
			switch (this.sqlType)
			{
			case -2:
			{
				newarr = new byte[num][];
				break;
			}
			case 1:
			case 12:
			{
				newarr = new string[num];
				break;
			}
			case 2:
			case 3:
			{
				newarr = new BigDecimal[num];
				break;
			}
			case 4:
			case 5:
			{
				newarr = new Integer[num];
				break;
			}
			case 6:
			case 8:
			{
				newarr = new java.lang.Double[num];
				break;
			}
			case 7:
			{
				newarr = new Float[num];
				break;
			}
			case 91:
			{
				newarr = new Date[num];
				break;
			}
			case 93:
			{
				newarr = new Timestamp[num];
				break;
			}
			default:
			{
				return this.getOracleArray(l, i);
			}
			}
			return this.getObjectArray(l, newarr);
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			162, 152, 99, 130,
			106, 131, 101, 130,
			255, 66, 80, 102,
			47, 166, 194
		})]
		public virtual object[] getObjectArray(long l, object[] objarr)
		{
			if (objarr == null)
			{
				return null;
			}
			// The same exact-fit rule as in getOracleArray(long, object[]) applies here.
			int maxLength = this.sliceLength(l, objarr.Length);
			int num = (int)l;
			if (maxLength != objarr.Length)
			{
				return null;
			}
			// Only the codes that getObjectArray(long, int) maps to a Java type are filled slot by
			// slot. Other codes hand the same array to getOracleArray.
			switch (this.sqlType)
			{
			case -2:
			case 1:
			case 2:
			case 3:
			case 4:
			case 5:
			case 6:
			case 7:
			case 8:
			case 12:
			case 91:
			case 93:
			{
				for (int i = 0; i < maxLength; i++)
				{
					objarr[i] = this.getObjectElement((long)(num++));
				}
				break;
			}
			default:
			{
				return this.getOracleArray(l, objarr);
			}
			}
			return objarr;
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 205, 138, 134,
			136, 138, 115, 138,
			110, 201, 138, 115,
			138, 110, 231, 81
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object getObjectElement(long num)
		{
			// getLazyArray may unpack pickled, and it allocates elements on first use.
			object[] lazyArray = this.getLazyArray();
			int index = (int)num;
			object obj = lazyArray[index];
			// A null slot has not been converted yet. The value is built from the Datum by
			// Util.convertToObject, using whichever factory is set, and cached in elements.
			if (obj == null)
			{
				if (this.old_factory == null)
				{
					Datum lazyOracleElement = this.getLazyOracleArray()[(int)num];
					obj = Util.convertToObject(lazyOracleElement, this.sqlType, this.factory);
					this.elements[(int)num] = obj;
					// If Util.isMutable reports the Datum as mutable, its slot is cleared and
					// pickled is marked stale. The returned object is then the only copy, and any
					// change made to it is picked up when getDatumElement converts it again.
					if (Util.isMutable(lazyOracleElement, this.factory))
					{
						this.resetOracleElement(num);
					}
				}
				else
				{
					Datum lazyOracleElement = this.getLazyOracleArray()[(int)num];
					obj = Util.convertToObject(lazyOracleElement, this.sqlType, this.old_factory);
					this.elements[(int)num] = obj;
					if (Util.isMutable(lazyOracleElement, this.old_factory))
					{
						this.resetOracleElement(num);
					}
				}
			}
			return obj;
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162, 215, 105, 131,
			100, 130, 255, 41,
			73, 135, 102, 58,
			166, 226, 69, 136,
			102, 58, 166, 227,
			69, 136, 102, 58,
			166, 227, 69, 136,
			102, 59, 166, 227,
			69, 136, 102, 58,
			166, 195
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object getArray(long l, int i)
		{
			int num = this.sliceLength(l, i);
			int num2 = (int)l;
			if (num < 0)
			{
				return null;
			}
			// For these codes the result is a primitive array, filled by unboxing
			// getObjectElement. Each cast needs the stored element to be an Integer, Double or
			// Float as listed, or it throws. Other codes return the object array from
			// getObjectArray.
			switch (this.sqlType)
			{
			case 4:
			{
				int[] array = new int[num];
				for (int i2 = 0; i2 < num; i2++)
				{
					array[i2] = ((Integer)this.getObjectElement((long)(num2++))).intValue();
				}
				return array;
			}
			case 5:
			{
				short[] array4 = new short[num];
				for (int i2 = 0; i2 < num; i2++)
				{
					// Short collections keep their elements as Integer, so each value is unboxed
					// as an int and narrowed.
					array4[i2] = (short)((Integer)this.getObjectElement((long)(num2++))).intValue();
				}
				return array4;
			}
			case 6:
			case 8:
			case 101:
			{
				double[] array2 = new double[num];
				for (int i2 = 0; i2 < num; i2++)
				{
					array2[i2] = ((java.lang.Double)this.getObjectElement((long)(num2++))).doubleValue();
				}
				return array2;
			}
			case 7:
			case 100:
			{
				float[] array3 = new float[num];
				for (int i2 = 0; i2 < num; i2++)
				{
					array3[i2] = ((Float)this.getObjectElement((long)(num2++))).floatValue();
				}
				return array3;
			}
			}
			return this.getObjectArray(l, i);
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 96, 99, 129,
			106, 131, 134, 15,
			198
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void setDatumArray(Datum[] objarr, long l)
		{
			// A null source leaves the collection unchanged.
			if (objarr == null)
			{
				return;
			}
			// The number of slots written is clipped to what remains from l, and extra source
			// entries are ignored. For example, efr 5, l 3 and a source of 4 set only slots 3 and
			// 4, from source entries 0 and 1.
			int num = this.sliceLength(l, objarr.Length);
			int num2 = (int)l;
			for (int i = 0; i < num; i++)
			{
				this.setDatumElement(objarr[i], (long)(num2++));
			}
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 60, 99, 129,
			106, 131, 134, 15,
			198
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setObjectArray(object[] objarr, long l)
		{
			if (objarr == null)
			{
				return;
			}
			// The same clipping applies. Each slot goes through setObjectElement, so its cached
			// Datum is cleared.
			int num = this.sliceLength(l, objarr.Length);
			int num2 = (int)l;
			for (int i = 0; i < num; i++)
			{
				this.setObjectElement(objarr[i], (long)(num2++));
			}
		}

		/// <summary>
		/// Marks a null collection. With efr -1 and no pickled, getLazyOracleArray finds nothing to
		/// unpack and the readers return null.
		/// </summary>
		internal virtual void setNullArray()
		{
			this.efr = -1;
			this.elements = null;
			this.datums = null;
			this.pickled = null;
			this.pickledCorrect = false;
		}

        /// <summary>
        /// Starts a fresh collection of length slots with an all-null datums. elements is left for
        /// the caller to replace, and dropping pickled makes the next toDatum build a new ARRAY.
        /// </summary>
        [LineNumberTable(new byte[]
		{
			164, 197, 103, 108,
			103, 103
		})]
		internal virtual void setArrayGeneric(int length)
		{
			this.efr = length;
			this.datums = new Datum[length];
			this.pickled = null;
			this.pickledCorrect = false;
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 22, 255, 35,
			73, 131, 167, 135,
			106
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setObjectElement(object obj, long num)
		{
			OracleLog.print(this, 2048, 2, 64, "MutableArray.setObjectElement( element = " + obj + ",  n = " + num + ")");
			// A null value looks the same as a slot that was never converted. Unpacking first
			// means the packed value cannot later refill this slot and hide the new value.
			if (obj == null || this.datums == null)
			{
				this.getLazyOracleArray();
			}
			// Clearing the cached Datum makes getDatumElement convert the new object on the next
			// read. It also marks pickled stale.
			this.resetOracleElement(num);
			// Goes through getLazyArray so that elements exists before the slot is written.
			this.getLazyArray()[(int)num] = obj;
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 253, 105, 135,
			136, 177
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual object[] getLazyArray()
		{
			// -1 means pickled is still unread. Unpacking it first sets efr, so elements gets the
			// right size.
			if (this.efr == -1)
			{
				this.getLazyOracleArray();
			}
			// elements is created lazily with every slot null, and each null slot means "convert
			// from datums when read".
			if (this.elements == null)
			{
				this.elements = new object[this.efr];
			}
			return this.elements;
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			165, 25, 203, 200,
			118, 109, 231, 70,
			136, 139, 138, 105,
			231, 59, 230, 76,
			105, 241, 81
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual Datum[] getLazyOracleArray()
		{
			// Unpacks at most once. Afterwards datums is non-null unless the collection is null.
			if (this.datums == null)
			{
				if (this.pickled != null)
				{
					// The unpacked Datum array becomes datums and sets efr. pickled is marked
					// current because it matches those values.
					Datum[] array = (Datum[])this.pickled.getOracleArray();
					this.datums = array;
					this.efr = this.datums.Length;
					this.pickledCorrect = true;
					// Slots that already hold an object were written before unpacking, so their
					// unpacked Datum is dropped and pickled is marked stale. The object wins, and
					// it is converted again when needed.
					if (this.elements != null)
					{
						for (int i = 0; i < this.efr; i++)
						{
							if (this.elements[i] != null)
							{
								array[i] = null;
								this.pickledCorrect = false;
							}
						}
					}
				}
				else if (this.efr >= 0)
				{
					// With no ARRAY but a known length, an all-null datums is created, so every
					// slot converts from elements.
					this.datums = new Datum[this.efr];
				}
			}
			return this.datums;
		}

        [LineNumberTable(new byte[]
		{
			164, 238, 136, 234,
			72, 103
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void resetOracleElement(long num)
		{
			// datums may still be null when nothing has been unpacked. pickled is marked stale in
			// every case.
			if (this.datums != null)
			{
				this.datums[(int)num] = null;
			}
			this.pickledCorrect = false;
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 172, 135, 106,
			103
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void setDatumElement(Datum datum, long num)
		{
			// Clearing the cached object first makes getObjectElement rebuild it from the new
			// Datum. The Datum is then stored, with pickled unpacked first so that the other slots
			// keep their values.
			this.resetElement(num);
			this.getLazyOracleArray()[(int)num] = datum;
			this.pickledCorrect = false;
		}

        [LineNumberTable(new byte[]
		{
			164, 180, 136, 138
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void resetElement(long num)
		{
			// Only the cached object is cleared; datums is not touched.
			if (this.elements != null)
			{
				this.elements[(int)num] = null;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			23, 232, 80, 103,
			103, 103, 103, 103,
			103, 103
		})]
		public MutableArray(int i, ARRAY array, ORADataFactory oradf)
		{
			// The ARRAY stays packed: efr -1 and a null datums defer unpacking to the first read.
			// pickledCorrect true lets toDatum return this ARRAY unchanged until something is
			// written.
			this.efr = -1;
			this.elements = null;
			this.datums = null;
			this.pickled = array;
			this.pickledCorrect = true;
			this.sqlType = i;
			this.factory = oradf;
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			49, 232, 80, 103,
			135, 103
		})]
		public MutableArray(int i, Datum[] darr, ORADataFactory oradf)
		{
			// sqlType and factory are set before the setter runs. The setter only stores values,
			// and conversion happens later on read.
			this.sqlType = i;
			this.factory = oradf;
			this.setDatumArray(darr);
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			72, 232, 80, 103,
			135, 103
		})]
		public MutableArray(int i, object[] objarr, ORADataFactory oradf)
		{
			this.sqlType = i;
			this.factory = oradf;
			this.setObjectArray(objarr);
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			95, 232, 80, 103,
			135, 103
		})]
		public MutableArray(int i, double[] darr, ORADataFactory oradf)
		{
			this.sqlType = i;
			this.factory = oradf;
			this.setArray(darr);
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			118, 232, 80, 103,
			135, 103
		})]
		public MutableArray(int i, int[] iarr, ORADataFactory oradf)
		{
			this.sqlType = i;
			this.factory = oradf;
			this.setArray(iarr);
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 77, 232, 80,
			103, 135, 103
		})]
		public MutableArray(int i, float[] farr, ORADataFactory oradf)
		{
			this.sqlType = i;
			this.factory = oradf;
			this.setArray(farr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 100, 232, 80,
			103, 135, 103
		})]
		public MutableArray(int i, short[] sarr, ORADataFactory oradf)
		{
			this.sqlType = i;
			this.factory = oradf;
			this.setArray(sarr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 123, 232, 80,
			103, 103, 103, 103,
			103, 103, 103
		})]
		public MutableArray(ARRAY array, int i, CustomDatumFactory cdf)
		{
			// Same deferred state as the ORADataFactory ARRAY constructor, but with old_factory
			// set, which makes factory-built element arrays CustomDatum.
			this.efr = -1;
			this.elements = null;
			this.datums = null;
			this.pickled = array;
			this.pickledCorrect = true;
			this.sqlType = i;
			this.old_factory = cdf;
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 149, 232, 80,
			103, 135, 103
		})]
		public MutableArray(Datum[] darr, int i, CustomDatumFactory cdf)
		{
			this.sqlType = i;
			this.old_factory = cdf;
			this.setDatumArray(darr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 172, 232, 80,
			103, 135, 103
		})]
		public MutableArray(object[] objarr, int i, CustomDatumFactory cdf)
		{
			this.sqlType = i;
			this.old_factory = cdf;
			this.setObjectArray(objarr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 195, 232, 80,
			103, 135, 103
		})]
		public MutableArray(double[] darr, int i, CustomDatumFactory cdf)
		{
			this.sqlType = i;
			this.old_factory = cdf;
			this.setArray(darr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 218, 232, 80,
			103, 135, 103
		})]
		public MutableArray(int[] iarr, int i, CustomDatumFactory cdf)
		{
			this.sqlType = i;
			this.old_factory = cdf;
			this.setArray(iarr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 241, 232, 80,
			103, 135, 103
		})]
		public MutableArray(float[] farr, int i, CustomDatumFactory cdf)
		{
			this.sqlType = i;
			this.old_factory = cdf;
			this.setArray(farr);
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 8, 232, 80,
			103, 135, 103
		})]
		public MutableArray(short[] sarr, int i, CustomDatumFactory cdf)
		{
			this.sqlType = i;
			this.old_factory = cdf;
			this.setArray(sarr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(446)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual Datum toDatum(global::oracle.jdbc.OracleConnection oc, string str)
		{
			// Both connection overloads cast to java.sql.Connection and share one cached ARRAY.
			return this.toDatum((global::java.sql.Connection)oc, str);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[Obsolete]
		[LineNumberTable(455)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual Datum toDatum(global::oracle.jdbc.driver.OracleConnection oc, string str)
		{
			// Forwards to the same method as the overload above, so the cache is shared.
			return this.toDatum((global::java.sql.Connection)oc, str);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(461)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object[] getOracleArray()
		{
			// Starting at 0 with int.MaxValue reads the whole collection, because sliceLength
			// clips the count to efr.
			return this.getOracleArray(0L, int.MaxValue);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(671)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object[] getOracleArray(object[] objarr)
		{
			// objarr must have exactly efr entries, or null is returned.
			return this.getOracleArray(0L, objarr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(676)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object[] getObjectArray()
		{
			return this.getObjectArray(0L, int.MaxValue);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(816)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object[] getObjectArray(object[] objarr)
		{
			return this.getObjectArray(0L, objarr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(821)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object getArray()
		{
			return this.getArray(0L, int.MaxValue);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 29, 112, 142,
			103
		})]
		public virtual void setOracleArray(object[] objarr)
		{
			// With no factory the input must be a Datum[] and is stored as Datum values. With
			// either factory it is stored as objects that are converted on read.
			if (this.factory == null && this.old_factory == null)
			{
				this.setDatumArray((Datum[])objarr);
				return;
			}
			this.setObjectArray(objarr);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 37, 112, 143,
			104
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setOracleArray(object[] objarr, long l)
		{
			if (this.factory == null && this.old_factory == null)
			{
				this.setDatumArray((Datum[])objarr, l);
				return;
			}
			this.setObjectArray(objarr, l);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 89, 99, 129,
			106, 131, 134, 25,
			198
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setArray(double[] darr, long l)
		{
			if (darr == null)
			{
				return;
			}
			// The count is clipped as in setDatumArray(Datum[], long).
			int num = this.sliceLength(l, darr.Length);
			int num2 = (int)l;
			for (int i = 0; i < num; i++)
			{
				// Each value is boxed and written through setObjectElement, which clears the
				// slot's cached Datum.
				this.setObjectElement(new java.lang.Double(darr[i]), (long)(num2++));
			}
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 118, 99, 129,
			106, 131, 134, 25,
			198
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setArray(int[] iarr, long l)
		{
			if (iarr == null)
			{
				return;
			}
			int num = this.sliceLength(l, iarr.Length);
			int num2 = (int)l;
			for (int i = 0; i < num; i++)
			{
				this.setObjectElement(new Integer(iarr[i]), (long)(num2++));
			}
		}

[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 147, 99, 129,
			106, 131, 134, 25,
			198
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setArray(float[] farr, long l)
		{
			if (farr == null)
			{
				return;
			}
			int num = this.sliceLength(l, farr.Length);
			int num2 = (int)l;
			for (int i = 0; i < num; i++)
			{
				this.setObjectElement(new Float(farr[i]), (long)(num2++));
			}
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 176, 99, 129,
			106, 131, 134, 25,
			198
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setArray(short[] sarr, long l)
		{
			if (sarr == null)
			{
				return;
			}
			int num = this.sliceLength(l, sarr.Length);
			int num2 = (int)l;
			for (int i = 0; i < num; i++)
			{
				this.setObjectElement(new Integer((int)sarr[i]), (long)(num2++));
			}
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 249, 144, 137,
			110, 135, 162
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object getOracleElement(long num)
		{
			if (this.factory == null && this.old_factory == null)
			{
				// Without a factory the Datum itself is returned. If Util.isMutable reports it as
				// mutable, pickled is marked stale because the caller may change it in place.
				Datum datum = this.getDatumElement(num, null);
				if (Util.isMutable(datum, this.factory))
				{
					this.pickledCorrect = false;
				}
				return datum;
			}
			// With a factory, the converted object is returned instead.
			return this.getObjectElement(num);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 43, 112, 143,
			104
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual void setOracleElement(object obj, long num)
		{
			if (this.factory == null && this.old_factory == null)
			{
				// Without a factory the argument must be a Datum.
				this.setDatumElement((Datum) obj, num);
				return;
			}
			this.setObjectElement(obj, num);
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1189)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual string getBaseTypeName()
		{
			// These three getters read pickled, which only the ARRAY constructors set or toDatum
			// refreshes. Whole-collection setters clear it.
			return this.pickled.getBaseTypeName();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1194)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual int getBaseType()
		{
			return this.pickled.getBaseType();
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1199)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual ArrayDescriptor getDescriptor()
		{
			return this.pickled.getDescriptor();
		}
		
[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			164, 205, 105, 135
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual int length()
		{
			// Unpacks an unread ARRAY to learn its length. A null collection reports -1.
			if (this.efr < 0)
			{
				this.getLazyOracleArray();
			}
			return this.efr;
		}
	}
}
