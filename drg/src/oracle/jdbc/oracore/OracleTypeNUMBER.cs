/*
 * Converts Java values and arrays into Oracle NUMBER datums, and decodes pickled NUMBER data back
 * into objects or primitive arrays. For conversion, toDatum and toDatumArray pass to static
 * helpers: toNUMBERArray handles object arrays, and cArrayToNUMBERArray handles primitive, boolean
 * and char-array arrays, with copyLength choosing the 1-based slice. For decoding, parseTDSrec
 * first stores the null and LDS slot indexes plus precision and scale, which numericUnpickle80rec
 * later uses to find and read the value. The two native-array unpicklers fill int, long, short,
 * float or double arrays, reading one slot per element.
 */
using System;
using IKVM.Attributes;

namespace oracle.jdbc.oracore
{
	[Serializable]
	[Implements(new string[]{"java.io.Serializable"})]
	public class OracleTypeNUMBER : OracleType, java.io.Serializable.__Interface
	{
		internal const long serialVersionUID = -7182242886677299812L;
		// Precision and scale come from parseTDSrec, are returned by the getters and are the only
		// state written by writeObject.
		internal int precision;
		internal int scale;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		protected internal OracleTypeNUMBER()
		{
		}

		// The type code is handed to the base OracleType unchanged.
		protected internal OracleTypeNUMBER(int typeCode) : base(typeCode)
		{
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		public override oracle.sql.Datum toDatum(object obj, oracle.jdbc.@internal.OracleConnection conn)
		{
			return toNUMBER(obj, conn);
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		public override oracle.sql.Datum[] toDatumArray(object obj, oracle.jdbc.@internal.OracleConnection conn, long beginIdx, int count)
		{
			return toNUMBERArray(obj, conn, beginIdx, count);
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		public override void parseTDSrec(TDSReader tdsReader)
		{
			// Stores the reader's current null and LDS slot numbers for this attribute, then bumps
			// both counters so the next attribute parsed gets the following slots; unpickle80rec
			// depends on these stored indexes.
			nullOffset = tdsReader.nullOffset;
			ldsOffset = tdsReader.ldsOffset;
			tdsReader.nullOffset++;
			tdsReader.ldsOffset++;
			precision = tdsReader.readUnsignedByte();
			// Precision is read unsigned, while scale is read signed, so a negative scale
			// survives.
			scale = tdsReader.readByte();
		}

		public override int getSizeLDS(byte[] barr)
		{
			// A zero size marks the layout as not computed yet; the first call to either
			// getSizeLDS or getAlignLDS fills both cached values.
			if (sizeForLds == 0)
			{
				sizeForLds = (sbyte)Util.fdoGetSize(barr, 12);
				alignForLds = (sbyte)Util.fdoGetAlign(barr, 12);
			}
			return sizeForLds;
		}

		public override int getAlignLDS(byte[] barr)
		{
			// Shares the lazy initialisation with getSizeLDS, so whichever runs first caches size
			// and alignment together.
			if (sizeForLds == 0)
			{
				sizeForLds = (sbyte)Util.fdoGetSize(barr, 12);
				alignForLds = (sbyte)Util.fdoGetAlign(barr, 12);
			}
			return alignForLds;
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		protected internal override object unpickle80rec(UnpickleContext context, int format, int style, java.util.Map map)
		{
			return numericUnpickle80rec(ldsOffset, nullOffset, context, format, style, map);
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		protected internal override object toObject(byte[] bytes, int style, java.util.Map map)
		{
			return toNumericObject(bytes, style, map);
		}

		public override int getPrecision()
		{
			return precision;
		}

		public override int getScale()
		{
			return scale;
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		public static oracle.sql.NUMBER toNUMBER(object obj, oracle.jdbc.@internal.OracleConnection conn)
		{
			oracle.sql.NUMBER result = null;
			// A null input gives a null result instead of a datum.
			if (obj != null)
			{
				try
				{
					// An existing NUMBER is returned as the same reference; any other object goes
					// through the NUMBER object constructor.
					if (obj is oracle.sql.NUMBER)
					{
						result = (oracle.sql.NUMBER)obj;
					}
					else
					{
						result = new oracle.sql.NUMBER(obj);
					}
				}
				catch (java.sql.SQLException)
				{
					// A conversion SQLException is replaced by error 59, which carries the
					// offending object.
					oracle.jdbc.driver.DatabaseError.throwSqlException(59, obj);
				}
			}
			return result;
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		public static oracle.sql.Datum[] toNUMBERArray(object obj, oracle.jdbc.@internal.OracleConnection conn, long beginIdx, int count)
		{
			oracle.sql.Datum[] result = null;
			if (obj != null)
			{
				// A char[][] is also an object[] through array covariance, so it is excluded here
				// and sent to the primitive path, which turns each char array into a string.
				if (obj is object[] && !(obj is char[][]))
				{
					object[] values = (object[])obj;
					// beginIdx is 1-based; with 10 values, beginIdx 3 and count -1 this gives 8,
					// and with count 5 it gives min(8, 5) = 5.
					int length = copyLength(values.Length, beginIdx, count);
					result = new oracle.sql.Datum[length];
					for (int i = 0; i < length; i++)
					{
						// Subtracting 1 maps the 1-based beginIdx onto the 0-based array, so
						// beginIdx 3 starts at values[2].
						result[i] = toNUMBER(values[(int)beginIdx + i - 1], conn);
					}
				}
				else
				{
					result = cArrayToNUMBERArray(obj, conn, beginIdx, count);
				}
			}
			return result;
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		internal static oracle.sql.Datum[] cArrayToNUMBERArray(object obj, oracle.jdbc.@internal.OracleConnection conn, long beginIdx, int count)
		{
			oracle.sql.Datum[] result = null;
			if (obj != null)
			{
				int length;
				if (obj is short[])
				{
					short[] values = (short[])obj;
					length = copyLength(values.Length, beginIdx, count);
					result = new oracle.sql.Datum[length];
					for (int i = 0; i < length; i++)
					{
						result[i] = new oracle.sql.NUMBER(values[(int)beginIdx + i - 1]);
					}
				}
				else if (obj is int[])
				{
					int[] values = (int[])obj;
					length = copyLength(values.Length, beginIdx, count);
					result = new oracle.sql.Datum[length];
					for (int i = 0; i < length; i++)
					{
						result[i] = new oracle.sql.NUMBER(values[(int)beginIdx + i - 1]);
					}
				}
				else if (obj is long[])
				{
					long[] values = (long[])obj;
					length = copyLength(values.Length, beginIdx, count);
					result = new oracle.sql.Datum[length];
					for (int i = 0; i < length; i++)
					{
						result[i] = new oracle.sql.NUMBER(values[(int)beginIdx + i - 1]);
					}
				}
				else if (obj is float[])
				{
					float[] values = (float[])obj;
					length = copyLength(values.Length, beginIdx, count);
					result = new oracle.sql.Datum[length];
					for (int i = 0; i < length; i++)
					{
						result[i] = new oracle.sql.NUMBER(values[(int)beginIdx + i - 1]);
					}
				}
				else if (obj is double[])
				{
					double[] values = (double[])obj;
					length = copyLength(values.Length, beginIdx, count);
					result = new oracle.sql.Datum[length];
					for (int i = 0; i < length; i++)
					{
						result[i] = new oracle.sql.NUMBER(values[(int)beginIdx + i - 1]);
					}
				}
				else if (obj is bool[])
				{
					bool[] values = (bool[])obj;
					length = copyLength(values.Length, beginIdx, count);
					result = new oracle.sql.Datum[length];
					for (int i = 0; i < length; i++)
					{
						// Each bool is boxed as a java.lang.Boolean so it goes through the object
						// constructor of NUMBER.
						result[i] = new oracle.sql.NUMBER((object)new java.lang.Boolean(values[(int)beginIdx + i - 1]));
					}
				}
				else if (obj is char[][])
				{
					char[][] values = (char[][])obj;
					length = copyLength(values.Length, beginIdx, count);
					result = new oracle.sql.Datum[length];
					for (int i = 0; i < length; i++)
					{
						// Each char array is turned into a string first, so the text is converted
						// as a number string.
						result[i] = new oracle.sql.NUMBER((object)new string(values[(int)beginIdx + i - 1]));
					}
				}
				else
				{
					// Any array type not matched above is rejected with error 59.
					oracle.jdbc.driver.DatabaseError.throwSqlException(59, obj);
				}
			}
			return result;
		}

		private static int copyLength(int arrayLength, long beginIdx, int count)
		{
			// count -1 means copy to the end of the array; otherwise the copy stops at count or at
			// the end, whichever comes first.
			return (int)(count == -1 ? arrayLength - beginIdx + 1L : Math.Min(arrayLength - beginIdx + 1L, (long)count));
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		protected internal static object numericUnpickle80rec(int ldsIndex, int nullIndex, UnpickleContext context, int format, int style, java.util.Map map)
		{
			switch (format)
			{
				// Format 1 tests a null bitmap at nullIndex and then jumps to the value through
				// the LDS offset table.
				case 1:
					if (context.isNull(nullIndex))
					{
						return null;
					}
					context.skipTo(context.ldsOffsets[ldsIndex]);
					break;
				case 2:
					// Format 2 starts each value with a flag byte whose low bit marks null; the
					// value bytes after it are skipped so the context stays aligned.
					if ((context.readByte() & 1) == 1)
					{
						context.skipBytes(22);
						return null;
					}
					break;
				// Format 3 has no null indicator, so the value is read from the current position.
				case 3:
					break;
				default:
					oracle.jdbc.driver.DatabaseError.throwSqlException(1, "format=" + format);
					break;
			}
			// Style 9 skips the value without decoding it, so later reads stay in step.
			if (style == 9)
			{
				context.skipBytes(22);
				return null;
			}
			return toNumericObject(context.readVarNumBytes(), style, map);
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		internal static object toNumericObject(byte[] bytes, int style, java.util.Map map)
		{
			// A null or empty byte array decodes to null for every style.
			if (bytes == null || bytes.Length == 0)
			{
				return null;
			}
			switch (style)
			{
				// Style 1 yields a NUMBER, style 2 a BigDecimal and style 3 the raw bytes
				// unchanged.
				case 1:
					return new oracle.sql.NUMBER(bytes);
				case 2:
					return oracle.sql.NUMBER.toBigDecimal(bytes);
				case 3:
					return bytes;
				default:
					oracle.jdbc.driver.DatabaseError.throwSqlException(23);
					return null;
			}
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		protected internal static object unpickle80NativeArray(UnpickleContext context, long offset, int length, int elementType, int format)
		{
			int elementSize = 0;
			// Format 2 slots are one byte wider than format 3 slots because they hold the null
			// flag byte that readNativeNumber checks.
			switch (format)
			{
				case 2:
					elementSize = 23;
					break;
				case 3:
					elementSize = 22;
					break;
				default:
					oracle.jdbc.driver.DatabaseError.throwSqlException(1, "format=" + format);
					break;
			}
			if (length > 0)
			{
				// offset is 1-based, so offset - 1 whole slots are skipped; with offset 3 in
				// format 2 that is 46 bytes.
				context.skipBytes(elementSize * ((int)offset - 1));
			}
			// Elements are read straight from the image starting here, not through the context's
			// read methods.
			int start = context.absoluteOffset();
			byte[] image = context.image();
			byte[] numberBytes;
			switch (elementType)
			{
				case 4:
				{
					int[] values = new int[length];
					for (int i = 0; i < length; i++)
					{
						numberBytes = readNativeNumber(image, start + i * elementSize, format);
						// A null element leaves the default 0 in the primitive array.
						if (numberBytes != null)
						{
							values[i] = oracle.sql.NUMBER.toInt(numberBytes);
						}
					}
					// Moves the context past every slot read directly from the image, so the next
					// read starts after the array.
					context.skipBytes(elementSize * length);
					return values;
				}
				case 5:
				{
					double[] values = new double[length];
					for (int i = 0; i < length; i++)
					{
						numberBytes = readNativeNumber(image, start + i * elementSize, format);
						if (numberBytes != null)
						{
							values[i] = oracle.sql.NUMBER.toDouble(numberBytes);
						}
					}
					// Same advance past the array slots as in the int case.
					context.skipBytes(elementSize * length);
					return values;
				}
				case 7:
				{
					long[] values = new long[length];
					for (int i = 0; i < length; i++)
					{
						numberBytes = readNativeNumber(image, start + i * elementSize, format);
						if (numberBytes != null)
						{
							values[i] = oracle.sql.NUMBER.toLong(numberBytes);
						}
					}
					// Same advance past the array slots as in the int case.
					context.skipBytes(elementSize * length);
					return values;
				}
				case 6:
				{
					float[] values = new float[length];
					for (int i = 0; i < length; i++)
					{
						numberBytes = readNativeNumber(image, start + i * elementSize, format);
						if (numberBytes != null)
						{
							values[i] = oracle.sql.NUMBER.toFloat(numberBytes);
						}
					}
					// Same advance past the array slots as in the int case.
					context.skipBytes(elementSize * length);
					return values;
				}
				case 8:
				{
					short[] values = new short[length];
					for (int i = 0; i < length; i++)
					{
						numberBytes = readNativeNumber(image, start + i * elementSize, format);
						if (numberBytes != null)
						{
							values[i] = oracle.sql.NUMBER.toShort(numberBytes);
						}
					}
					// Same advance past the array slots as in the int case.
					context.skipBytes(elementSize * length);
					return values;
				}
				default:
					// An element type other than 4 through 8 is rejected with error 23.
					oracle.jdbc.driver.DatabaseError.throwSqlException(23);
					return null;
			}
		}

		private static byte[] readNativeNumber(byte[] image, int position, int format)
		{
			// Only format 2 has a leading flag byte; it is consumed and its low bit marks null,
			// while format 3 starts straight at the length byte.
			if (format != 3 && (image[position++] & 1) != 0)
			{
				return null;
			}
			// The next byte gives the number of value bytes after it, which are copied into a new
			// array.
			byte[] numberBytes = new byte[(sbyte)image[position++]];
			Array.Copy(image, position, numberBytes, 0, numberBytes.Length);
			return numberBytes;
		}

		[Throws(new string[]{"java.sql.SQLException"})]
		protected internal static object unpickle81NativeArray(PickleContext context, long offset, int length, int elementType)
		{
			// Skips the offset - 1 values before the 1-based start, and only when elements will be
			// read.
			for (int i = 1; i < offset && length > 0; i++)
			{
				context.skipDataValue();
			}
			byte[] data;
			switch (elementType)
			{
				case 4:
				{
					int[] values = new int[length];
					for (int i = 0; i < length; i++)
					{
						// readDataValue returns null for a null element, which stays 0 in the
						// array.
						if ((data = context.readDataValue()) != null)
						{
							values[i] = oracle.sql.NUMBER.toInt(data);
						}
					}
					return values;
				}
				case 5:
				{
					double[] values = new double[length];
					for (int i = 0; i < length; i++)
					{
						if ((data = context.readDataValue()) != null)
						{
							// Null elements stay 0.0 because the array is never filled at those
							// places.
							values[i] = oracle.sql.NUMBER.toDouble(data);
						}
					}
					return values;
				}
				case 7:
				{
					long[] values = new long[length];
					for (int i = 0; i < length; i++)
					{
						if ((data = context.readDataValue()) != null)
						{
							// As above, null elements stay 0.
							values[i] = oracle.sql.NUMBER.toLong(data);
						}
					}
					return values;
				}
				case 6:
				{
					float[] values = new float[length];
					for (int i = 0; i < length; i++)
					{
						if ((data = context.readDataValue()) != null)
						{
							// As above, null elements stay 0.
							values[i] = oracle.sql.NUMBER.toFloat(data);
						}
					}
					return values;
				}
				case 8:
				{
					short[] values = new short[length];
					for (int i = 0; i < length; i++)
					{
						if ((data = context.readDataValue()) != null)
						{
							// As above, null elements stay 0.
							values[i] = oracle.sql.NUMBER.toShort(data);
						}
					}
					return values;
				}
				default:
					// Element types outside the handled set are rejected with error 23.
					oracle.jdbc.driver.DatabaseError.throwSqlException(23);
					return null;
			}
		}

		[Throws(new string[]{"java.io.IOException"})]
		private void writeObject(java.io.ObjectOutputStream output)
		{
			// Scale is written before precision, and readObject must read them back in that same
			// order.
			output.writeInt(scale);
			output.writeInt(precision);
		}

		[Throws(new string[]{"java.io.IOException", "java.lang.ClassNotFoundException"})]
		private void readObject(java.io.ObjectInputStream input)
		{
			// Reads in the order writeObject wrote, scale first; swapping the order would exchange
			// the two values.
			scale = input.readInt();
			precision = input.readInt();
		}
	}
}
