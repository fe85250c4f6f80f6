/*
 * Converts collection values (VARRAY and nested-table style ARRAY objects) between ARRAY datums
 * and two pickled byte layouts, and holds the collection's metadata: a user type code, a maximum
 * size and the element type. On decode, unlinearize locks the connection and checks the first
 * byte's high bit. When the bit is set, the PickleContext reader runs a header step and then a
 * body step. Otherwise the UnpickleContext reader parses the older layout. For partial reads, the
 * ARRAY keeps its last index and its per-index byte offsets, so later calls can resume or jump
 * instead of rescanning. Encoding goes through pickle81, which writes a header and then each
 * element through elementType.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using Map = java.util.Map;

namespace oracle.jdbc.oracore
{
#pragma warning disable 1717, 0219, 1607

	/// <summary>
	/// Collection type node in the type tree; element decoding and encoding are always delegated to
	/// elementType, so that field must be set before any unpickle or pickle path reaches the
	/// element loops.
	/// </summary>
	[Implements(new string[]{"java.io.Serializable"})]
	[global::System.Serializable]
	public class OracleTypeCOLLECTION:oracle.jdbc.oracore.OracleTypeADT, java.io.Serializable.__Interface
	{
		internal const long serialVersionUID = - 7279638692691669378;
		// These values are compared against userCode; only TYPE_VARRAY changes behaviour in the
		// code shown, where pickle81 enforces maxSize.
		public const int TYPE_PLSQL_INDEX_TABLE = 1;

		public const int TYPE_NESTED_TABLE = 2;

		public const int TYPE_VARRAY = 3;

		// user type code
		internal int userCode = 0;

		// max size
		internal long maxSize = 0;

		// element type
		internal oracle.jdbc.oracore.OracleType elementType = null;

		// constants
		internal const int TRY_USER_WITH_FULL_NAME = 1;
		internal const int TRY_USER_WITH_TYPE_NAME = 2;
		internal const int TRY_ALL_WITH_FULL_NAME = 3;
		internal const int TRY_ALL_WITH_TYPE_NAME = 4;
		internal const int BREAK_LOOP = 5;

		[Modifiers(Modifiers.Private | Modifiers.Static)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		[Modifiers(Modifiers.Public | Modifiers.Static)]
		public const bool TRACE = false;
		[Modifiers(Modifiers.Public | Modifiers.Static)]
		public const bool PRIVATE_TRACE = false;
		[Modifiers(Modifiers.Public | Modifiers.Static)]
		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
		
		[MethodImpl(MethodImplOptions.NoInlining), SpecialName]
		public static new void  dxr()
		{
		}
		
		
		// Builds the node beneath a parent ADT; userCode and maxSize stay zero until parseTDSrec
		// fills them.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			27, 235, 44, 103, 104, 231, 86
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public OracleTypeCOLLECTION(oracle.jdbc.oracore.OracleTypeADT otadt, int i, oracle.jdbc.@internal.OracleConnection oc):base(otadt, i, (java.sql.Connection) oc)
		{
			userCode = 0;
			maxSize = 0;
			elementType = null;
		}
		
		// Reads three values from the type descriptor stream, in this fixed order: an offset, the
		// maximum size and the user code. It then passes that offset, together with this object,
		// to the reader's addSimplePatch.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			122, 199, 236, 70, 173, 104
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void  parseTDSrec(oracle.jdbc.oracore.TDSReader tdsr)
		{
			long offsetForAfterTypeName = tdsr.readLong();
			maxSize = tdsr.readLong();
			// The byte is narrowed through sbyte, so a raw 0xFF becomes -1 rather than 255.
			userCode = (sbyte) tdsr.readByte();
			tdsr.addSimplePatch(offsetForAfterTypeName, this);
		}
		
		// Returns a new descriptor on each call. Each unpickle path calls it whenever the caller
		// supplies no target ARRAY.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(1186), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual oracle.sql.ArrayDescriptor createArrayDescriptor()
		{
			return new oracle.sql.ArrayDescriptor(this, (java.sql.Connection) connection);
		}
		
		// When a connection exists, decoding runs under that connection's monitor, and then under
		// this object's monitor, because unlinearizeInternal is synchronized. The lock order is
		// therefore connection first, then type.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			160, 88, 103, 226, 69, 131, 244, 69, 
			136, 146, 175
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override oracle.sql.Datum unlinearize(byte[] barr, long l1, oracle.sql.Datum d, long l2, int i1, int i2, Map m)
		{
			oracle.sql.Datum o;
			oracle.jdbc.@internal.OracleConnection c_Renamed = getConnection();
			if (c_Renamed == null)
				o = unlinearizeInternal(barr, l1, d, l2, i1, i2, m);
			else
				lock (c_Renamed)
				{
					o = unlinearizeInternal(barr, l1, d, l2, i1, i2, m);
				}
			return o;
		}
		
		// A null image yields null. This entry always requests returnType 1 and forwards i2 as the
		// conversion type, l2 as the first index and i1 as the count.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			160, 122, 99, 130, 140, 136, 249, 72, 
			177
		}), MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual oracle.sql.Datum unlinearizeInternal(byte[] barr, long l1, oracle.sql.Datum d, long l2, int i1, int i2, Map m)
		{
			if (barr == null)
				return null;

			// Only the high bit of the first array byte chooses the layout. For example, a first
			// byte of 0x81 goes to the PickleContext reader, and 0x01 goes to the UnpickleContext
			// reader at offset l1.
			if ((barr[0] & 0x80) > 0)
			{
				PickleContext pc = new PickleContext(barr, l1);
				return unpickle81(pc, (oracle.sql.ARRAY) d, l2, i1, 1, i2, m);
			}
			else
			{
                global::oracle.jdbc.oracore.UnpickleContext uc = new global::oracle.jdbc.oracore.UnpickleContext(barr, (int) l1, (bool[]) null, (long[]) null, bigEndian);
				return unpickle80(uc, (oracle.sql.ARRAY) d, l2, i1, 1, i2, m);
			}
        }

        [Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			162, 129, 130, 131, 135, 179, 142, 106, 
			142, 207
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual oracle.sql.ARRAY unpickle81(PickleContext pc, oracle.sql.ARRAY @in, long afterFirst, int howMany, int returnType, int convType, Map typeMap)
		{
			// The caller's ARRAY is filled in place when one is given; otherwise a fresh one is
			// built around a new descriptor.
			oracle.sql.ARRAY @out = @in;
			if (((object) @out == null))
			{
				oracle.sql.ArrayDescriptor ad = createArrayDescriptor();
				@out = new oracle.sql.ARRAY(ad, (byte[]) null, connection);
			}
			// The header step returns true only when the element data is inline in this image. For
			// skip, image-only or out-of-line values, the ARRAY comes back with just the header
			// data, such as the image bounds or the locator.
			if (unpickle81ImgHeader(pc, @out, returnType, convType))
			{
				// The pair (1, -1) means "from the first element, no limit", so the simpler
				// overload decodes every element. Any other pair goes through the ranged overload.
				if (afterFirst == 1 && howMany == - 1)
					unpickle81ImgBody(pc, @out, convType, typeMap);
				else
					unpickle81ImgBody(pc, @out, afterFirst, howMany, convType, typeMap);
            }
            return @out;
		}
		
		// Decodes the older layout. Here i2 is the return type and i3 the conversion type. Return
		// type 3 records the image, and return type 9 only moves the cursor past the value. Any
		// other return type reads the locator and then, if present, the data segment.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			160, 206, 130, 133, 131, 135, 179, 181, 
			135, 133, 130, 134, 136, 130, 197, 106, 
			136, 162, 131, 135, 179, 135, 104, 137, 
			177, 137, 135, 144, 187, 106, 181, 182, 
			168
		}), MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual oracle.sql.ARRAY unpickle80(UnpickleContext uc, oracle.sql.ARRAY array, long l, int i1, int i2, int i3, Map m)
		{
			oracle.sql.ARRAY o = array;
			if (i2 == 3)
			{
				if (((object) o == null))
				{
					oracle.sql.ArrayDescriptor ad = createArrayDescriptor();
					o = new oracle.sql.ARRAY(ad, (byte[]) null, connection);
				}
				// The image start is captured before the length is read, so the stored image
				// begins at the length field.
				o.setImage(uc.image(), uc.absoluteOffset(), 0);
			}

			long lng = uc.readLong();
			// A zero length means no collection value, so null is returned even if an ARRAY was
			// prepared above.
			if (lng == 0)
				return null;

			if (i2 == 9)
			{
				uc.skipBytes((int) lng);
				return o;
			}
			
			if (i2 == 3)
			{
				// The stored image length is 4 more than the read length; for example, a read
				// length of 100 is stored as 104.
				o.setImageLength(lng + 4);
				uc.skipBytes((int) lng);
				return o;
			}
			
			if (((object) o == null))
			{
				oracle.sql.ArrayDescriptor ad = createArrayDescriptor();
				o = new oracle.sql.ARRAY(ad, (byte[]) null, connection);
			}
			// After two skipped bytes, the locator length is read; the flag byte that follows is
			// counted in it, so the locator takes localDataLen - 1 bytes (for example, 17 gives
			// 16).
			uc.skipBytes(2);
			long localDataLen = uc.readLong();
			sbyte flg = (sbyte) uc.readByte();
			o.setLocator(uc.readBytes((int) localDataLen - 1));
			// Bit 0 of the flag says whether a data segment with elements follows the locator.
			bool hasDataSegment = (flg & 1) == 1;
			
			if (hasDataSegment)
			{
				// The relative length plus the current position gives the end of the data segment.
				// The element parse runs on a separate context (uc2) started at the current
				// absolute offset, and uc then jumps to that end, however much the parse consumed.
				long beginning = uc.readLong() + uc.offset();
				UnpickleContext uc2 = new UnpickleContext(uc.image(), uc.absoluteOffset(), (bool[]) null, (long[]) null, bigEndian);
				if (l == 1 && i1 == - 1)
					o = (oracle.sql.ARRAY) unpickle80rec(uc2, o, i3, m);
				else
					o = (oracle.sql.ARRAY) unpickle80rec(uc2, o, l, i1, i3, m);
				
				uc.skipTo(beginning);
			}
			return o;
		}
		
		// Decodes a whole collection body. It reads the element count first, and return type 0
		// stops after setting the length. It then reads the collection flag and hands every
		// element, from index 1, to the element loop.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			161, 43, 130, 131, 135, 211, 136, 135, 
			99, 226, 69, 136, 103, 191, 2, 169, 
			176
		}), MethodImpl(MethodImplOptions.NoInlining)]
		private  object unpickle80rec(UnpickleContext uc, oracle.sql.ARRAY in_Renamed, int returnType, Map typeMap)
		{
			oracle.sql.ARRAY out_Renamed = in_Renamed;
			if (((object) out_Renamed == null))
			{
				oracle.sql.ArrayDescriptor ad = createArrayDescriptor();
				out_Renamed = new oracle.sql.ARRAY(ad, (byte[]) null, connection);
			}
			
			int lengthFL = (int) uc.readLong();
			out_Renamed.setLength(lengthFL);
			
			if (returnType == 0)
				return out_Renamed;
			
			sbyte flag = (sbyte) uc.readByte();
			// Only flag values 0 and 2 are accepted; any other value is reported as error 23 with
			// the flag in the message.
			switch (flag)
			{
				case 0: 
				case 2:  {
					break;
				}
				
				default: 
					oracle.jdbc.driver.DatabaseError.throwSqlException(23, "collection flag = " + flag);
					break;
			}
			// The flag picks the element encoding that is passed down: flag 0 gives elemType 2,
			// and flag 2 gives elemType 3.
			int elemType = flag != 0?3:2;

			unpickle80rec_elems(uc, out_Renamed, 1, lengthFL, returnType, typeMap, elemType);
			
			return out_Renamed;
		}
		
		// Ranged version of the body decoder. It reads the count and flag as above, works out how
		// many elements to decode, moves the cursor to element "beginning", and decodes from
		// there. It uses offsets cached on the ARRAY by earlier calls when they can save a scan.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			161, 87, 130, 131, 135, 211, 135, 168, 
			136, 103, 191, 2, 169, 109, 203, 144, 
			255, 8, 70, 211, 141, 165, 141, 133, 
			235, 71, 136, 136, 102, 142, 132, 132, 
			140, 111, 242, 61, 233, 72, 108, 50, 
			201, 136, 137, 134, 205, 132, 137, 111, 
			242, 61, 233, 72, 105, 50, 232, 70, 
			140, 238, 70, 179
		}), MethodImpl(MethodImplOptions.NoInlining)]
		private  System.Object unpickle80rec(UnpickleContext uc, oracle.sql.ARRAY in_Renamed, long beginning, int length, int returnType, Map typeMap)
		{
			oracle.sql.ARRAY out_Renamed = in_Renamed;
			if (((object) out_Renamed == null))
			{
				oracle.sql.ArrayDescriptor ad = createArrayDescriptor();
				out_Renamed = new oracle.sql.ARRAY(ad, (byte[]) null, connection);
			}
			
			long totalLength = uc.readLong();
			out_Renamed.setLength((int) totalLength);

			int flag = (sbyte) uc.readByte();
			switch (flag)
			{
				case 0: 
				case 2:  {
					break;
				}
				
				default: 
					oracle.jdbc.driver.DatabaseError.throwSqlException(23, "collection flag = " + flag);
					break;
			}
			int elemType = flag != 0?3:2;

			// For example, with 10 elements, beginning 4 and length -1, end is 7; with length 3,
			// end is 3; with beginning 12, end is 0 and nothing is skipped.
			int end = (int) getAccessLength(totalLength, beginning, length);

			// Cache style 1 makes every skipped or decoded element's start offset be recorded on
			// the ARRAY through setIndexOffset.
			int cacheStyle = oracle.sql.ArrayDescriptor.getCacheStyle(out_Renamed)==1?1:0;
            long i;
			if (beginning > 1 && end > 0)
			{
				// NUMBER, FLOAT and SINT32 elements have a fixed width here, so the cursor jumps
				// by multiplication instead of walking. No last index or per-index offset is
				// recorded on this path.
				if (((object) elementType is OracleTypeNUMBER) || ((object) elementType is OracleTypeFLOAT) || ((object) elementType is OracleTypeSINT32))
				{
					// NUMBER IS FIXED 22 + 1(length)
					switch (elemType)
					{
						
						case 2:  {
							// Each element takes 23 bytes under elemType 2, so beginning 5 skips 4
							// * 23 = 92 bytes.
							uc.skipBytes(23 * ((int) (beginning - 1))); // bug 4063029
							break;
						}
						
						case 3:  {
							// Each element takes 22 bytes under elemType 3, so beginning 5 skips
							// 88 bytes.
							uc.skipBytes(22 * ((int) (beginning - 1)));
							break;
						}
						
						default: 
							oracle.jdbc.driver.DatabaseError.throwSqlException(1);
							break;
						
					}
				}
				else
				{
					// p is the last index an earlier call left on this ARRAY. The three branches
					// handle a target that lies ahead of p, behind p, or at p.
					long p = out_Renamed.getLastIndex();
					// skip if first access is not index 1
					if (p < beginning)
					{
						// When a previous position exists, the walk resumes from its offset; with
						// none, it starts at element 1, where the cursor already sits after the
						// header.
						if (p > 0)
						{
							// skip from the last index value -> p
							uc.skipTo(out_Renamed.getLastOffset());
						}
						else
						{
							// 0-Base case
							p = 1;
						}
						if (cacheStyle != 0)
						{
							for (i = p; i < beginning; i++)
							{
								out_Renamed.setIndexOffset(i, uc.offset());
								// Return type 9 asks the element type to advance past one element
								// without keeping it.
								elementType.unpickle80rec(uc, elemType, 9, null);
							}
						}
						else
						{
							for (i = p; i < beginning; i++)
							{
								elementType.unpickle80rec(uc, elemType, 9, null);
							}
						}
					}
					else if (p > beginning)
					{
						// Going backwards needs a cached offset for the target. A value of -1
						// means no offset was recorded, so the walk starts again at element 1,
						// from the cursor's current position just after the header.
						long offset = out_Renamed.getOffset(beginning);
						if (offset != - 1)
						{
							// direct access from index -> beginning
							uc.skipTo(offset);
						}
						else
						{
							// skip from 1st item to index equal to beginning
							if (cacheStyle != 0)
							{
								for (i = 1; i < beginning; i++)
								{
									out_Renamed.setIndexOffset(i, uc.offset());
									elementType.unpickle80rec(uc, elemType, 9, null);
								}
							}
							else
							{
								for (i = 1; i < beginning; i++)
								{
									elementType.unpickle80rec(uc, elemType, 9, null);
								}
							}
						}
					}
					else
					{
						// p==start
						uc.skipTo(out_Renamed.getLastOffset());
					}
					// Saving the target index and its offset lets a later call that starts at or
					// after this index resume without rescanning from element 1.
					out_Renamed.setLastIndexOffset(beginning, uc.offset());
				}
			}
			
			// When beginning is 1, or nothing is to be read, no skipping happens and decoding
			// starts at the current cursor.
			unpickle80rec_elems(uc, out_Renamed, (int) beginning, end, returnType, typeMap, elemType);

			return out_Renamed;
		}
		
		// Decodes length elements into the ARRAY, in the form chosen by returnType: 1 gives
		// datums, 2 gives a typed Java array of element values, and 4 to 8 give native numeric
		// arrays. Any other value reports error 1.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			161, 216, 202, 255, 15, 71, 136, 131, 
			138, 145, 250, 60, 230, 74, 135, 26, 
			230, 71, 167, 197, 179, 131, 135, 145, 
			245, 60, 230, 74, 103, 53, 230, 69, 
			167, 226, 76, 186, 214, 167, 162, 166, 
			146
		}), MethodImpl(MethodImplOptions.NoInlining)]
		private  System.Object unpickle80rec_elems(UnpickleContext uc, oracle.sql.ARRAY array, int beginning, int length, int returnType, Map typeMap, int elemType)
		{
			int cacheStyle = oracle.sql.ArrayDescriptor.getCacheStyle(array)==1?1:0;
			int i;
			
			switch (returnType)
			{
				
				case 1:  {
					oracle.sql.Datum[] darr = new oracle.sql.Datum[length];
					if (cacheStyle != 0)
					{
						for (i = 0; i < length; i++)
						{
							// The element's start offset is stored under its one-based collection
							// index, beginning + i.
							array.setIndexOffset(beginning + i, uc.offset());
							darr[i] = (oracle.sql.Datum) elementType.unpickle80rec(uc, elemType, returnType, typeMap);
						}
					}
					else
					{
						for (i = 0; i < length; i++)
						{
							darr[i] = (oracle.sql.Datum) elementType.unpickle80rec(uc, elemType, returnType, typeMap);
						}
					}
					array.setDatumArray(darr);
					break;
				}
				
				case 2:  {
					// makeJavaArray sizes and types the array from the element type code, so
					// elements are stored into it as produced.
					System.Object[] jarr = oracle.sql.ArrayDescriptor.makeJavaArray(length, elementType.getTypeCode());
					if (cacheStyle != 0)
					{
						for (i = 0; i < length; i++)
						{
							array.setIndexOffset(beginning + i, uc.offset());
							jarr[i] = elementType.unpickle80rec(uc, elemType, returnType, typeMap);
						}
					}
					else
					{
						for (i = 0; i < length; i++)
						{
							jarr[i] = elementType.unpickle80rec(uc, elemType, returnType, typeMap);
						}
					}
					array.setObjArray(jarr);
					break;
				}
				
				case 4: case 5: case 6: case 7: case 8:  {
					if (((object) elementType is OracleTypeNUMBER) || ((object) elementType is OracleTypeFLOAT))
					{
						// The native conversion always starts at element position 1 of this call
						// and records no per-element offsets, even when cache style 1 is on.
						array.setObjArray(OracleTypeNUMBER.unpickle80NativeArray(uc, 1, length, returnType, elemType));
					}
					else
						oracle.jdbc.driver.DatabaseError.throwSqlException(23);
					break;
				}
				
				default: 
					oracle.jdbc.driver.DatabaseError.throwSqlException(1);
					break;
				
			}
			// Records the index just past the last decoded element; for example, beginning 4 and
			// length 3 stores index 7 at the offset following element 6.
			array.setLastIndexOffset(beginning + length, uc.offset());
			return array;
		}
		
		// Counts the elements readable from a one-based start. A start past the end gives 0, a
		// negative length means all the remaining elements, and otherwise the smaller of the two
		// counts is used. For example, total 10, beginning 4 and length 5 gives 5.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			164, 86, 100, 131, 132, 199
		}), MethodImpl(MethodImplOptions.NoInlining)]
		private  long getAccessLength(long total, long beginning, int length)
		{
			if (beginning > total)
				return 0;
			if (length < 0)
				return total - beginning + 1;
			else
				return System.Math.Min((total - beginning + 1), ((int) length));
		}
		
		// Reads and checks the image header. It returns true only when the element body follows
		// inline and should be decoded; skip and image-only requests, as well as out-of-line
		// values, return false after moving the cursor.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			162, 153, 130, 132, 181, 136, 106, 171, 
			106, 171, 106, 100, 106, 132, 203, 168, 
			133, 143, 130, 132, 136, 103, 142, 162, 
			166, 231, 69, 141, 232, 71, 204, 175
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual bool unpickle81ImgHeader(PickleContext pc, oracle.sql.ARRAY @out, int returnType, int convType)
		{
			// The image offset must be captured before the flag byte is read, because the
			// image-only branch later skips to that offset plus the image length.
			if (returnType == 3)
				@out.setImage(pc.image(), pc.absoluteOffset(), 0);
			
			// flag
			sbyte flag = (sbyte) pc.readByte();
			// The flag must mark the newer format, carry a prefix segment, and be either a
			// collection image or a degenerate image; otherwise error 1 is reported with a
			// message.
			if (!PickleContext.is81format((byte) flag))
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Image is not in 8.1 format");
			if (!PickleContext.hasPrefix((byte) flag))
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Image has no prefix segment");
			
			if (!(PickleContext.isCollectionImage_pctx((byte) flag) || PickleContext.isDegenerateImage_pctx((byte) flag)))
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Image is not a collection image");
			
			// The byte after the flag is read and discarded.
			pc.readByte();
			
			if (convType == 9)
			{
				// For the skip conversion, the cursor moves by the length read minus 2; for
				// example, a length of 50 skips 48 bytes.
				pc.skipBytes((pc.readLength(true)) - 2);
				return false;
			}
			
			if (returnType == 3)
			{
				long length = pc.readLength();
				// get the length of this image as well
				@out.setImageLength(length);
				// nevigate to the end of current image
				pc.skipTo(@out.getImageOffset() + length);
				return false;
			}
			
			// The first length value is passed over; the next one gives the size of the prefix
			// data, which is a prefix flag byte followed by barrLen - 1 bytes.
			pc.skipLength();
			
			// get length of inline EMPV
			int barrLen = pc.readLength();
			
			// convert the flag into the right format - as in 8.0.4
			@out.setPrefixFlag((byte) pc.readByte());

			// if this is an inline, fetch the low bytes of the locator from pickler
			if (@out.isInline())
				pc.readDataValue(barrLen - 1);
			else
				@out.setLocator(pc.readDataValue(barrLen - 1));    // get the LOB locator
			
			// The locator bytes are consumed in both cases so that the cursor reaches the body;
			// they are kept only when the value is out of line.
			return @out.isInline();
		}
		
		// Decodes every element of an inline body. It reads a flag byte and the element count,
		// sets the ARRAY length, and for any return type other than 0 decodes elements 1 through
		// the count.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			163, 61, 168, 135, 135, 99, 193, 141
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void  unpickle81ImgBody(PickleContext pc, oracle.sql.ARRAY @out, int returnType, Map typeMap)
		{
			// ignore flag
			pc.readByte();
			// number of elements
			int actualLength = pc.readLength();
			@out.setLength(actualLength);
			
			if (returnType == 0)
				return ;
			
			unpickle81ImgBodyElements(pc, @out, 1, actualLength, returnType, typeMap);
		}
		
		// Ranged body decoder for the newer layout. It follows the same positioning scheme as the
		// older ranged decoder: it resumes after the last index, jumps to a cached offset, or
		// walks from element 1. It has no fixed-width shortcut for numeric elements.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			162, 232, 168, 135, 135, 100, 193, 109, 
			234, 69, 143, 135, 135, 101, 142, 131, 
			131, 139, 111, 240, 61, 233, 72, 107, 
			48, 201, 135, 137, 134, 205, 131, 137, 
			112, 240, 61, 232, 72, 105, 48, 232, 
			70, 140, 206, 143
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual void  unpickle81ImgBody(PickleContext pc, oracle.sql.ARRAY @out, long afterFirst, int howMany, int returnType, Map typeMap)
		{
			// ignore flag
			pc.readByte();
			// total number of elements
			int totalLength = pc.readLength();
			@out.setLength(totalLength);
			
			if (returnType == 0)
				return ;
			
			int acsLength = (int) getAccessLength(totalLength, afterFirst, howMany);

			int cacheStyle = oracle.sql.ArrayDescriptor.getCacheStyle(@out)==1?1:0;
			if (afterFirst > 1 && acsLength > 0)
			{
				long p = @out.getLastIndex();
				if (p < afterFirst)
				{
					// must access sequentially
					if (p > 0)
					{
						// skip from the last index value -> p
						pc.skipTo(@out.getLastOffset());
					}
					else
					{
						// 0-Base case
						p = 1;
					}
					if (cacheStyle != 0)
					{
						for (long i = p; i < afterFirst; i++)
						{
							@out.setIndexOffset(i, pc.offset());
							// Passing 9 as the return type makes the element type move past one
							// element without building a value.
							elementType.unpickle81rec(pc, 9, null);
						}
					}
					else
					{
						for (long i = p; i < afterFirst; i++)
						{
							elementType.unpickle81rec(pc, 9, null);
						}
					}
				}
				else if (p > afterFirst)
				{
					long offset = @out.getOffset(afterFirst);
					if (offset != - 1)
					{
						// direct access from index -> afterFirst
						pc.skipTo(offset);
					}
					else
					{
						// skip from 1st item to index equal to beginning
						if (cacheStyle != 0)
						{
							for (long j = 1; j < afterFirst; j++)
							{
								@out.setIndexOffset(j, pc.offset());
								elementType.unpickle81rec(pc, 9, null);
							}
						}
						else
						{
							for (int j = 1; j < afterFirst; j++)
							{
								elementType.unpickle81rec(pc, 9, null);
							}
						}
					}
				}
				else
				{
					// p==afterFirst
					pc.skipTo(@out.getLastOffset());
				}
				// The start of element afterFirst becomes the new last position, so a later read
				// at or after it can continue from here.
				@out.setLastIndexOffset(afterFirst, pc.offset());
			}
			
			unpickle81ImgBodyElements(pc, @out, (int) afterFirst, acsLength, returnType, typeMap);
		}
		
		// Fills the ARRAY with length decoded elements from the newer layout, in the form that
		// returnType asks for, and then stores the index and offset just past the last element
		// read.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			163, 82, 202, 255, 15, 69, 136, 131, 
			138, 145, 248, 60, 230, 74, 103, 56, 
			230, 69, 167, 197, 179, 131, 135, 145, 
			243, 60, 230, 73, 103, 51, 198, 167, 
			226, 76, 186, 212, 204, 226, 69, 255, 
			7, 71, 114
		}), MethodImpl(MethodImplOptions.NoInlining)]
		private void  unpickle81ImgBodyElements(PickleContext pc, oracle.sql.ARRAY array, int beginning, int length, int returnType, Map typeMap)
		{
			int cacheStyle = oracle.sql.ArrayDescriptor.getCacheStyle(array)==1?1:0;
			int i;
			
			switch (returnType)
			{
				
				case 1:  {
					oracle.sql.Datum[] datumArray = new oracle.sql.Datum[length];
					if (cacheStyle != 0)
					{
						for (i = 0; i < length; i++)
						{
							array.setIndexOffset(beginning + i, pc.offset());
							datumArray[i] = (oracle.sql.Datum) elementType.unpickle81rec(pc, returnType, typeMap);
						}
					}
					else
					{
						for (i = 0; i < length; i++)
						{
							datumArray[i] = (oracle.sql.Datum) elementType.unpickle81rec(pc, returnType, typeMap);
						}
					}
					array.setDatumArray(datumArray);
					break;
				}
				
				case 2:  {
					System.Object[] objectArray = oracle.sql.ArrayDescriptor.makeJavaArray(length, elementType.getTypeCode());
					if (cacheStyle != 0)
					{
						for (i = 0; i < length; i++)
						{
							array.setIndexOffset(beginning + i, pc.offset());
							objectArray[i] = elementType.unpickle81rec(pc, returnType, typeMap);
						}
					}
					else
					{
						for (i = 0; i < length; i++)
						{
							objectArray[i] = elementType.unpickle81rec(pc, returnType, typeMap);
						}
					}
					array.setObjArray(objectArray);
					break;
				}
				
				case 4: case 5: case 6: case 7: case 8:  {
					if (((object) elementType is OracleTypeNUMBER) || ((object) elementType is OracleTypeFLOAT))
					{
						// The native numeric conversion is limited to NUMBER and FLOAT element
						// types; other element types report error 23.
						array.setObjArray(OracleTypeNUMBER.unpickle81NativeArray(pc, 1, length, returnType));
					}
					else
						oracle.jdbc.driver.DatabaseError.throwSqlException(23, "This feature is limited to numeric collection");
					break;
				}
				
				default: 
					// An unsupported return type reports error 68, naming the element type in the
					// message.
					oracle.jdbc.driver.DatabaseError.throwSqlException(68, "Invalid conversion type " + ((System.Object) elementType));
					break;
				
			}
			array.setLastIndexOffset(beginning + length, pc.offset());
		}
		
		// Collections have no named attributes, so any index reports error 1.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			163, 246, 134
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override System.String getAttributeName(int i)
		{
			oracle.jdbc.driver.DatabaseError.throwSqlException(1);
			return null;
		}
		
		// Only index 1 is valid, and it names the element type. The collection's full name and the
		// element type name are loaded on demand when they are missing, and then the first entry
		// is returned.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			164, 8, 100, 135, 104, 135, 104, 134
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override System.String getAttributeType(int i)
		{
			if (i != 1)
				oracle.jdbc.driver.DatabaseError.throwSqlException(68);
			// Check if local data is loaded
			if (sqlName == null)
				getFullName();
			
			if (attrTypeNames == null)
				// attrTypeNames contains just one name for nested table and array; it is "" for PLSQL table
				initCollElemTypeName();
			
			return attrTypeNames[0];
		}

        // Builds the node from a type name on the given connection, with an empty user code, a
        // zero maximum size and no element type.
        [Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			18, 234, 53, 103, 104, 231, 77
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public OracleTypeCOLLECTION(System.String str, oracle.jdbc.@internal.OracleConnection oc):base(str, (java.sql.Connection) oc)
		{
			userCode = 0;
			maxSize = 0;
			elementType = null;
		}
		
		// Builds the node from a name plus raw type data, all handed to the base class; the
		// collection fields start empty.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			38, 243, 33, 103, 104, 231, 94
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public OracleTypeCOLLECTION(oracle.sql.SQLName sqln, byte[] barr1, int i, byte[] barr2, byte[] barr3, oracle.jdbc.@internal.OracleConnection oc, byte[] barr4):base(sqln, barr1, i, barr2, barr3, oc, barr4)
		{
			userCode = 0;
			maxSize = 0;
			elementType = null;
		}
		
		// An ARRAY passes through unchanged, null stays null, and any other object is wrapped in a
		// new ARRAY built from a fresh descriptor.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			55, 131, 104, 167, 135, 208
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override oracle.sql.Datum toDatum(System.Object obj, oracle.jdbc.@internal.OracleConnection oc)
		{
			if (obj != null)
			{
				// For oracle.sql.ARRAY objects, return them as is.
				if (obj is oracle.sql.ARRAY)
					return (oracle.sql.ARRAY) obj;
				
				// Create oracle.sql.ARRAY from JavaObject.
				oracle.sql.ArrayDescriptor ad = createArrayDescriptor();
				return new oracle.sql.ARRAY(ad, (java.sql.Connection) connection, obj);
			}
			else
				return null;
		}

        public override int getTypeCode()
		{
			return OracleTypes.ARRAY;
		}
		
		// Two collection types match only if they are the same object, or have the same runtime
		// class and descriptors with equal names.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			86, 99, 130, 100, 130, 110, 130
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override bool isInHierarchyOf(OracleType ot)
		{
			if (ot == null)
				return false;
			if (ot == this)
				return true;
			if (ot.GetType() != GetType())
				return false;
			
			// This is the same type category (both are collection types).
			return ot.getTypeDescriptor().getName().Equals(descriptor.getName());
		}
		
		[Throws(new string[]{"java.sql.SQLException"})]
		public override bool isInHierarchyOf(oracle.sql.StructDescriptor sd)
		{
			return false;
		}
		
		public override bool isObjectType()
		{
			return false;
		}
		
		// Decodes the whole collection: it forwards with first index 1 and count -1. Its last int
		// argument becomes the i2 of the full overload, which the decoders use as the conversion
		// type.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(195), MethodImpl(MethodImplOptions.NoInlining)]
		public override oracle.sql.Datum unlinearize(byte[] t_byte_array, long l, oracle.sql.Datum t_Datum, int length, Map t_Map)
		{
			return unlinearize(t_byte_array, l, t_Datum, 1, - 1, length, t_Map);
		}
		
		// Reports whether a collection's elements are stored in the image itself. It reads the
		// byte at offset i: with the high bit set, collection images count as inline, degenerate
		// images do not, and anything else reports error 1.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			160, 152, 99, 130, 140, 106, 98, 106, 
			130, 171, 226, 71, 156, 130
		}), MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		public virtual bool isInlineImage(byte[] barr, int i)
		{
			if (barr == null)
				return false;
			
			if ((barr[i] & 0x80) > 0)
			{
				if (PickleContext.isCollectionImage_pctx((byte) barr[i]))
					return true;
				if (PickleContext.isDegenerateImage_pctx((byte) barr[i]))
					return false;
				
				oracle.jdbc.driver.DatabaseError.throwSqlException(1, "Image is not a collection image");
				return false;
			}
			
			// In the older layout, four zero bytes at the start mean no data, and otherwise bit 0
			// of the byte at i + 10 decides.
			if (barr[i + 0] == 0 && barr[i + 1] == 0 && barr[i + 2] == 0 && barr[i + 3] == 0)
				return false;

			return (barr[i + 10] & 0x01) == 1;
        }

        // Older-layout decode of the whole collection; it forwards with first index 1 and count
        // -1.
        [Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(308), MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual oracle.sql.ARRAY unpickle80(UnpickleContext uc, oracle.sql.ARRAY array, int i1, int i2, Map m)
		{
			return unpickle80(uc, array, 1, - 1, i1, i2, m);
		}
		
		// Entry used when this collection is itself an element: i2 becomes the return type, and a
		// new ARRAY is always built.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(403), MethodImpl(MethodImplOptions.NoInlining)]
		protected internal override System.Object unpickle80rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			return unpickle80rec(uc, null, i2, m);
		}

        // Writes an ARRAY in the newer layout and returns the bytes written, not counting the
        // image length field. Inline data writes a header with the element count, then each
        // element; otherwise only a header carrying the locator is written.
        [Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			162, 67, 135, 103, 98, 137, 134, 104, 
			150, 168, 137, 108, 200, 146, 138, 103, 
			139, 244, 59, 232, 77, 175, 136
		}), MethodImpl(MethodImplOptions.NoInlining)]
		protected internal override int pickle81(PickleContext pc, oracle.sql.Datum d)
		{
			oracle.sql.ARRAY in_Renamed = (oracle.sql.ARRAY) d;
			bool hasData = in_Renamed.hasDataSeg();
			
			int totalPickledLen = 0;	// do not count image-length field
			
			// The image length field sits 2 bytes past the start; its position is kept so that the
			// final total can be written there once every element is out.
			int imageOfs = pc.offset() + 2;	// 7572819: remember offset so we can patch it later
			
			if (hasData)
			{
				// Before get the length of elements, need to check the properties. It should not do so before this moment.
				// bug 4470435
				if (!metaDataInitialized)
				{
					// Metadata is copied from the value's own descriptor before the elements are
					// examined, so that userCode, maxSize and elementType are in place for the
					// checks and loop below.
					copy_properties((oracle.jdbc.oracore.OracleTypeCOLLECTION) in_Renamed.getDescriptor().getPickler());
				}
				
				oracle.sql.Datum[] elements = in_Renamed.getOracleArray();
				
				// A VARRAY cannot hold more than maxSize elements; for example, with maxSize 10,
				// an 11-element value reports error 71 before anything is written.
				if (userCode == OracleTypeCOLLECTION.TYPE_VARRAY && (elements.Length > maxSize))
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(71, (object) null);
				}
				
				// write the collection header
				totalPickledLen += pc.writeCollImageHeader(elements.Length, typeVersion);
				
				for (int i = 0; i < elements.Length; i++)
				{
					// A null element is written as an element null marker instead of being passed
					// to elementType.
					if (((object) elements[i] == null))
						totalPickledLen += pc.writeElementNull();
					else
						totalPickledLen += elementType.pickle81(pc, elements[i]);
				}
			}
			else
			{
				// pickle VARRAY equivalent
				totalPickledLen += pc.writeCollImageHeader(in_Renamed.getLocator());
			}

			pc.patchImageLen(imageOfs, totalPickledLen);	// 7572819: patch the length now that we know it
			
			return totalPickledLen;
		}	// pickle81
		
		// Newer-layout decode of the whole collection; it forwards with first index 1 and count
		// -1.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(743), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual oracle.sql.ARRAY unpickle81(PickleContext pc, oracle.sql.ARRAY in_Renamed, int returnType, int convType, Map typeMap)
		{
			return unpickle81(pc, in_Renamed, 1, - 1, returnType, convType, typeMap);
		}

        [Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(1135), MethodImpl(MethodImplOptions.NoInlining)]
		public override System.String getAttributeName(int i, bool b)
		{
			return getAttributeName(i);
		}
		
		// With b true, this behaves like getAttributeType(i) and may load names. With b false,
		// only index 1 is accepted, and only names already loaded are returned; when either name
		// piece is missing, the result is null.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			158, 108, 67, 99, 170, 100, 135, 112, 
			137
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override System.String getAttributeType(int i, bool b)
		{
			// MetaData needed is in typeMap
			bool convToGetLocal = b;
			
			// Check whether need to convert to get local name
			if (convToGetLocal)
				return getAttributeType(i);
			
			if (i != 1)
				oracle.jdbc.driver.DatabaseError.throwSqlException(68);

			if (sqlName != null && attrTypeNames != null)
				return attrTypeNames[0];
			else
				return null;
		}
		
		[Throws(new string[]{"java.sql.SQLException"})]
		public override int getNumAttrs()
		{
			return 0;
		}
		
		[Throws(new string[]{"java.sql.SQLException"})]
		public override oracle.jdbc.oracore.OracleType getAttrTypeAt(int i)
		{
			return null;
		}

        // Returns the cached descriptor, creating it only when the field is empty. Without a known
        // name, the descriptor is built directly from this node; otherwise it is created by name
        // through the connection.
        [Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			164, 53, 136, 145, 212, 215
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal virtual oracle.sql.ArrayDescriptor createArrayDescriptorWithItsOwnTree()
		{
			// COLLECTION does not cache descriptor
			if (descriptor == null)
			{
				// when unpickling a top level VARRAY/NTABLE, there's no path from
				// root, so we have to check for this case and do create TREE
				if (sqlName == null && getFullName(false) == null)
				{
					// Don't have schema name yet. Create one using connection and create ArrayDescriptorWithTree in it.
					descriptor = new oracle.sql.ArrayDescriptor(this, (java.sql.Connection) connection);
				}
				else
				{
					// Schema name already set, so simply create ArrayDescriptorWithTree
					descriptor = oracle.sql.ArrayDescriptor.createDescriptor(sqlName, (java.sql.Connection) connection);
				}
			}
			return (oracle.sql.ArrayDescriptor) descriptor;
		}
		
		[Throws(new string[]{"java.sql.SQLException"})]
		public virtual oracle.jdbc.oracore.OracleType getElementType()
		{
			return elementType;
		}

        [Throws(new string[]{"java.sql.SQLException"})]
		public virtual int getUserCode()
		{
			return userCode;
		}

        [Throws(new string[]{"java.sql.SQLException"})]
		public virtual long getMaxLength()
		{
			return maxSize;
		}

        // The three collection fields are written in this order; readObject must read them back in
        // the same order.
        [Throws(new string[]{"java.io.IOException"}), LineNumberTable(new byte[]{
			164, 108, 108, 108, 108
		}), MethodImpl(MethodImplOptions.NoInlining)]
		private void writeObject(global::java.io.ObjectOutputStream stream)
		{
			stream.writeInt(userCode);
			stream.writeLong(maxSize);
			stream.writeObject(elementType);
		}
		
		// Restores userCode, maxSize and elementType in the order writeObject wrote them.
		[Throws(new string[]{"java.io.IOException", "java.lang.ClassNotFoundException"}), LineNumberTable(new byte[]{
			164, 119, 108, 108, 113
		}), MethodImpl(MethodImplOptions.NoInlining)]
		private void readObject(global::java.io.ObjectInputStream stream)
		{
			userCode = stream.readInt();
			maxSize = stream.readLong();
			elementType = (oracle.jdbc.oracore.OracleType) stream.readObject();
		}

        // elementType is called without a null check, so it must already be set before the
        // connection is changed.
        [Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			164, 126, 135, 108
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void  setConnection(oracle.jdbc.@internal.OracleConnection oc)
		{
			// Go up the tree setting _all_ the connections, but only down level-by-level
			// on the local data.
			connection = oc;
			elementType.setConnection(oc);
		}
		
		// Metadata for this node is set up first, then the element type's metadata; a missing
		// element type stops the recursion.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			164, 133, 109, 115
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void  initMetadataRecursively()
		{
			// Go up the tree initializing _all_ the metadata and local data, recursively
			// down the tree.
			initMetadata(connection);
			if (((object) elementType != null))
				elementType.initMetadataRecursively();
		}
		
		// The map must hold a tree entry under this node's sqlName. Its first child's schema and
		// type names are given to the element type before that type recurses and caches its own
		// descriptor.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			164, 139, 146, 136, 121, 108, 139
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void  initChildNamesRecursively(Map m)
		{
			TypeTreeElement ttElement = (TypeTreeElement) m.get((System.Object) sqlName);
			if (((object) elementType != null))
			{
				elementType.setNames(ttElement.getChildSchemaName(0), ttElement.getChildTypeName(0));
				elementType.initChildNamesRecursively(m);
				elementType.cacheDescriptor();
			}
		}
		
		// Unlike createArrayDescriptorWithItsOwnTree, this always replaces the descriptor field
		// with a new one.
		[Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			164, 151, 108
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void  cacheDescriptor()
		{
			descriptor = oracle.sql.ArrayDescriptor.createDescriptor(this);
		}

        // Writes an opening tag with sqlName and toid, the element type nested one level deeper,
        // and a closing tag; each level indents by two spaces.
        [Throws(new string[]{"java.sql.SQLException"}), LineNumberTable(new byte[]{
			164, 157, 119, 223, 57, 104, 111, 119, 
			107
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public override void  printXML(global::java.io.PrintWriter pw, int indent)
		{
			for (int i = 0; i < indent; i++)
				pw.print("  ");
			pw.println("<OracleTypeCOLLECTION sqlName=\"" + sqlName + "\" " + " toid=\"" + toid + "\" " + ">");
			if (((object) elementType != null))
				elementType.printXML(pw, indent + 1);
			for (int i = 0; i < indent; i++)
				pw.print("  ");
			pw.println("</OracleTypeCOLLECTION>");
		}
		
		static OracleTypeCOLLECTION()
		{
			oracle.jdbc.oracore.OracleTypeADT.dwg();
		}
    }
#pragma warning restore 1717, 0219, 1607
}
