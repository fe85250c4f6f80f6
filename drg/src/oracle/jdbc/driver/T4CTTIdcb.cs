/*
 * Reads a described column list from the marshaling engine and turns it into one accessor per
 * column. receive and receiveFromRefCursor each discard their own leading fields and then call
 * receiveCommon. receiveCommon reads the column count and one T4C8TTIuds per column, and decodes
 * each column name. When the statement needs define buffers, receiveCommon sizes or reuses the
 * accessor array and calls fillupAccessors. fillupAccessors picks an accessor class from each
 * column's described data type and from the statement's defined type, size and form of use. init
 * must run first, because receiveCommon dereferences the statement field, which starts null.
 */
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	using IKVM.Attributes;
	using IKVM.Runtime;
	using java.lang;
	using java.sql;
	using java.util;
	using oracle.jdbc.oracore;

	[Modifiers( Modifiers.Super )]
	internal sealed class T4CTTIdcb : T4CTTIMsg
	{
		/// <summary>
		/// Per-column descriptors from the latest receiveCommon call; fillupAccessors reads them by
		/// the same index as colnames.
		/// </summary>
		internal T4C8TTIuds[] uds;
		/// <summary>
		/// Column count read from the stream; it sizes uds and colnames and bounds the loops in
		/// receiveCommon and fillupAccessors.
		/// </summary>
		internal int numuds;
		internal string[] colnames;
		/// <summary>
		/// Number of accessor slots ahead of the first described column; described column i lands
		/// in slot colOffset + i.
		/// </summary>
		internal int colOffset;
		/// <summary>
		/// Scratch space for the bytes receive skips; it starts at 40 bytes and is replaced only by
		/// a larger array, so it never shrinks.
		/// </summary>
		internal byte[] ignoreBuff;
		internal StringBuffer colNameSB = null;
		/// <summary>
		/// Statement whose define settings are read and whose describe state is written; it stays
		/// null until init runs.
		/// </summary>
		internal OracleStatement statement = null;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		/// <summary>
		/// Registers the engine and preallocates the 40-byte skip buffer.
		/// </summary>
		[MethodImpl( MethodImplOptions.NoInlining )]
		[ThrowsAttribute( new string[]
			                  {
				                   "java.io.IOException", "java.sql.SQLException"
			                  } )]
		[LineNumberTable(new byte[]
			                {
				                 37, 234, 57, 135, 231, 71, 135, 109
			                } )]
		internal T4CTTIdcb( T4CMAREngine engine ) : base( 16 )
		{
			setMarshalingEngine( engine );
			ignoreBuff = new byte[40];
		}

		/// <summary>
		/// Must run before any receive call, because receiveCommon and fillupAccessors dereference
		/// statement and place columns from colOffset on.
		/// </summary>
		internal void init( OracleStatement oracleStatement, int offset )
		{
			statement = oracleStatement;
			colOffset = offset;
		}

		/// <summary>
		/// Reads a one-byte length, skips that many bytes, discards a four-byte value and then
		/// parses the list with the long-count layout. For example, a length of 60 replaces the
		/// 40-byte buffer with a 60-byte one, which later calls reuse.
		/// </summary>
		[LineNumberTable( new byte[]
			{
				56, 140, 106, 140, 148, 141,138
			} ), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute( new string[]
				                                                                {
					                                                                 "java.sql.SQLException", "java.io.IOException"
				                                                                } )]
		internal Accessor[] receive( Accessor[] accessors )
		{
			int ignoreLength = meg.unmarshalUB1();
			if (ignoreBuff.Length < ignoreLength)
			{
				ignoreBuff = new byte[ignoreLength];
			}
			// The skipped bytes must still be consumed so that the following four-byte value and
			// the column count are read from the right position.
			meg.unmarshalNBytes( ignoreBuff, 0, ignoreLength );
			meg.unmarshalUB4();
			return receiveCommon( accessors, false );
		}

		/// <summary>
		/// With shortCount true, the count is a two-byte value, and neither the trailing fields nor
		/// the statement's describe flags are handled. With false, the count is a four-byte value,
		/// followed by one extra byte when it is positive, and the list is followed by DALC data
		/// and, from version 10000 on, two four-byte values. The method returns either the array it
		/// was given or a replacement.
		/// </summary>
		[LineNumberTable( new byte[]
			                {
				                 159, 109, 163, 99, 179, 114, 201, 204, 113, 145,
				                 142, 147, 173, 146, 172, 255, 19, 52, 233, 80, 
				                 195, 172, 146, 109, 237, 86, 240, 69, 148, 147, 
				                 141, 175, 131, 237, 70, 131, 108, 108, 113, 204, 
				                 242, 69, 171, 235, 69
			                }), ThrowsAttribute( new string[]
				                                      {
					                                       "java.sql.SQLException", "java.io.IOException"
				                                      } )]
		[MethodImpl( MethodImplOptions.NoInlining )]
		internal Accessor[] receiveCommon( Accessor[] accessors, bool shortCount )
		{
			if (shortCount)
			{
				numuds = meg.unmarshalUB2();
			}
			else
			{
				numuds = (int)meg.unmarshalUB4();
				// The extra byte is read only for a positive count; a count of zero leaves uds and
				// colnames empty and skips the loop.
				if (numuds > 0)
				{
					meg.unmarshalUB1();
				}
			}
			uds = new T4C8TTIuds[numuds];	
			colnames = new string[numuds];
			var index = 0;

			while (true)
			{
				if (index >= numuds)
				{
					break;
				}
				// Each descriptor reads itself from meg, so descriptors must be read strictly in
				// column order.
				uds[index] = new T4C8TTIuds( meg );
				uds[index].unmarshal();
				// From version 10000 on, a two-byte value follows each descriptor; it is read and
				// discarded so that the next column starts in the right place.
				if (meg.versionNumber >= 10000)
				{
					meg.unmarshalUB2();
				}
				colnames[index] = meg.conv.CharBytesToString( uds[index].getColumName(), (int)uds[index].getColumNameByteLength() );
				index++;
			}

			if (!shortCount)
			{
				meg.unmarshalDALC();
				if (meg.versionNumber >= 10000)
				{
					meg.unmarshalUB4();
					meg.unmarshalUB4();
				}
			}
			// When this is false, the accessors argument is returned untouched, even if it is
			// null.
			if (statement.needToPrepareDefineBuffer)
			{
				// A new array is allocated only when the length differs from numuds +
				// colOffset; an array of the right length is reused, and its described slots are
				// refilled.
				if (accessors == null || accessors.Length != numuds + colOffset)
				{
					Accessor[] newAccessors = new Accessor[numuds + colOffset];
					// Old entries are copied only when the old array holds exactly colOffset
					// slots. With colOffset 1 and 3 columns, a 1-element array has slot 0 copied
					// into the new 4-element array, while a 2-element array is dropped.
					if (accessors != null && accessors.Length == colOffset)
					{
						ByteCodeHelper.arraycopy( accessors, 0, newAccessors, 0, colOffset );
					}
					accessors = newAccessors;
				}
				fillupAccessors( accessors, colOffset );
				// Only the long-count layout records the describe on the statement;
				// numberOfDefinePositions receives numuds, not numuds + colOffset.
				if (!shortCount)
				{
					statement.describedWithNames = true;
					statement.described = true;
					statement.numberOfDefinePositions = numuds;
					statement.accessors = accessors;
					// prepareAccessors runs before allocateTmpByteArray, and only when the
					// connection sets useFetchSizeWithLongColumn.
					if (statement.connection.useFetchSizeWithLongColumn)
					{
						statement.prepareAccessors();
						statement.allocateTmpByteArray();
					}
				}
			}
			return accessors;
		}

		/// <summary>
		/// Differs from receive only in its prefix: one byte and one four-byte value are discarded,
		/// with no variable-length skip.
		/// </summary>
		[LineNumberTable( new byte[]
			                {
				                 73, 108, 141, 138
			                } ), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute( new string[]
				                                                                                {
					                                                                                 "java.sql.SQLException",
					                                                                                 "java.io.IOException"
				                                                                                } )]
		internal Accessor[] receiveFromRefCursor( Accessor[] accessors )
		{
			meg.unmarshalUB1();
			meg.unmarshalUB4();
			return receiveCommon( accessors, false );
		}

		/// <summary>
		/// Builds accessors[offset + i] for each described column i. A defined type is taken from
		/// the statement only when the array exists, is long enough and holds a nonzero value; a
		/// defined size or form of use needs a positive value. Otherwise 0 is used. The described
		/// data type code then chooses the accessor class, the buffer length and sometimes a
		/// describeType override. After that the object type, column name and null-by-describe flag
		/// are set.
		/// </summary>
		[LineNumberTable( new byte[]
			                {
				                 160, 139, 108, 108, 236, 71, 142, 99, 99, 131, 
				                 177, 135, 178, 135, 178, 135, 138, 223, 13, 191, 
				                 13, 127, 5, 142, 255, 160, 190, 78, 254, 70, 
				                 240, 69, 228, 69, 246, 69, 132, 255, 78, 79, 
				                 159, 11, 255, 1, 69, 255, 81, 78, 229, 69, 
				                 126, 144, 132, 214, 132, 255, 78, 79, 159, 11, 
				                 255, 1, 69, 255, 16, 78, 101, 198, 231, 70, 
				                 99, 255, 78, 78, 240, 71, 131, 255, 81, 80, 
				                 165, 255, 81, 78, 165, 255, 75, 83, 165, 255, 
				                 75, 79, 165, 255, 76, 78, 197, 255, 11, 71, 
				                 99, 255, 76, 77, 177, 255, 81, 79, 229, 69, 
				                 255, 81, 78, 118, 249, 69, 255, 76, 78, 165, 
				                 255, 81, 78, 165, 254, 69, 255, 84, 79, 145, 
				                 254, 69, 255, 79, 77, 209, 255, 76, 78, 165, 
				                 99, 100, 133, 253, 69, 98, 255, 74, 80, 145, 
				                 255, 4, 70, 103, 139, 132, 255, 71, 79, 177, 
				                 255, 76, 78, 165, 255, 76, 78, 165, 255, 78, 
				                 79, 165, 255, 78, 79, 165, 255, 81, 78, 165, 
				                 255, 81, 78, 165, 255, 81, 78, 165, 255, 76, 
				                 78, 165, 255, 76, 78, 226, 69, 230, 70, 144, 
				                 255, 73, 69, 171, 210, 116, 233, 157, 87, 233, 
				                 162, 201, 199
			                }), ThrowsAttribute( new[]
				                                     {
					                                      "java.sql.SQLException"
				                                     } )]
		[MethodImpl( MethodImplOptions.NoInlining )]
		internal void fillupAccessors( Accessor[] accessors, int offset )
		{
			int[] definedTypes = statement.definedColumnType;
			int[] definedSizes = statement.definedColumnSize;
			int[] definedFormsOfUse = statement.definedColumnFormOfUse;
			var index = 0;
			while (true)
			{
				if (index >= numuds)
				{
					break;
				}
				// Zero in these three means the statement defined nothing for this slot.
				var definedType = 0;
				var definedSize = 0;
				var definedFormOfUse = 0;
				if (definedTypes != null && definedTypes.Length > offset + index && definedTypes[offset + index] != 0)
				{
					definedType = definedTypes[offset + index];
				}
				if (definedSizes != null && definedSizes.Length > offset + index && definedSizes[offset + index] > 0)
				{
					definedSize = definedSizes[offset + index];
				}
				if (definedFormsOfUse != null && definedFormsOfUse.Length > offset + index && definedFormsOfUse[offset + index] > 0)
				{
					definedFormOfUse = definedFormsOfUse[offset + index];
				}
				var t4C8TTIuds = uds[index];
				// fullTypeName joins the decoded names as schema.type; only the named-type and
				// reference-type accessors use it.
				var typeName = meg.conv.CharBytesToString( uds[index].getTypeName(), (int)uds[index].getTypeCharLength() );
				var schemaName = meg.conv.CharBytesToString( uds[index].getSchemaName(), (int)uds[index].getSchemaCharLength() );
				var fullTypeName = new StringBuffer().append( schemaName ).append( "." ).append( typeName ).toString();
				int maxLength = t4C8TTIuds.udsoac.oacmxl;
				int bufferLength;
				short dataType = t4C8TTIuds.udsoac.oacdty;
				switch (dataType)
				{
					case 1:
						// A nonzero oacmxlc below the described length sets maxLength to twice
						// that value. For example, oacmxl 100 and oacmxlc 20 give 40; a defined
						// type of 1 or 12 with size 10 then narrows bufferLength to 10 while
						// maxLength stays 40.
						if (t4C8TTIuds.udsoac.oacmxlc != 0 && t4C8TTIuds.udsoac.oacmxlc < maxLength)
						{
							maxLength = 2 * t4C8TTIuds.udsoac.oacmxlc;
						}
						bufferLength = maxLength;
						if ((definedType == 1 || definedType == 12) && definedSize > 0 && definedSize < maxLength)
						{
							bufferLength = definedSize;
						}
						accessors[offset + index] = new T4CVarcharAccessor( statement, bufferLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, maxLength, definedType, definedSize, meg );
						// The display size comes from oacmxlc when bit 4096 of oacfl2 is set or
						// when oacmxlc is nonzero.
						if ((t4C8TTIuds.udsoac.oacfl2 & 4096) == 4096 || t4C8TTIuds.udsoac.oacmxlc != 0)
						{
							accessors[colOffset + index].setDisplaySize( t4C8TTIuds.udsoac.oacmxlc );
						}
						break;
					case 2:
						T4CNumberAccessor.ecr();
						accessors[offset + index] = new T4CNumberAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 23:
						accessors[offset + index] = new T4CRawAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 24:
						// A defined type of -2 with version 9000 or later and a defined size under
						// 2001, including the unset 0, reads a raw accessor with maxLength -1 and
						// describeType 24. Otherwise a long raw accessor receives offset + index +
						// 1, one past its slot.
						if (definedType == -2 && definedSize < 2001 && meg.versionNumber >= 9000)
						{
							maxLength = -1;
							accessors[offset + index] = new T4CRawAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
							accessors[offset + index].describeType = 24;
							break;
						}
						accessors[offset + index] = new T4CLongRawAccessor( statement, offset + index + 1, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					// Same length and display-size rules as code 1, but the column gets a char
					// accessor.
					case 96:
						if (t4C8TTIuds.udsoac.oacmxlc != 0 && t4C8TTIuds.udsoac.oacmxlc < maxLength)
						{
							maxLength = 2 * t4C8TTIuds.udsoac.oacmxlc;
						}
						bufferLength = maxLength;
						if ((definedType == 1 || definedType == 12) && definedSize > 0 && definedSize < maxLength)
						{
							bufferLength = definedSize;
						}
						accessors[offset + index] = new T4CCharAccessor( statement, bufferLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, maxLength, definedType, definedSize, meg );
						if ((t4C8TTIuds.udsoac.oacfl2 & 4096) == 4096 || t4C8TTIuds.udsoac.oacmxlc != 0)
						{
							accessors[colOffset + index].setDisplaySize( t4C8TTIuds.udsoac.oacmxlc );
						}
						break;
					case 100:
					{
						// The fixed lengths 4 and 8 replace the described length for codes 100 and
						// 101.
						int floatLength = 4;
						accessors[offset + index] = new T4CBinaryFloatAccessor( statement, floatLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					}
					case 101:
					{
						int doubleLength = 8;
						accessors[offset + index] = new T4CBinaryDoubleAccessor( statement, doubleLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					}
					case 8:
						// A defined type of 1 or 12 with version 9000 or later and a size under
						// 4001 gives a varchar accessor: size 0 gives a 4000-byte buffer, size 500
						// gives 500. All other cases get a long accessor with maxLength 0.
						if ((definedType == 1 || definedType == 12) && meg.versionNumber >= 9000 && definedSize < 4001)
						{
							if (definedSize > 0)
							{
								bufferLength = definedSize;
							}
							else
							{
								bufferLength = 4000;
							}
							maxLength = -1;
							accessors[offset + index] = new T4CVarcharAccessor( statement, bufferLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, maxLength, definedType, definedSize, meg );
							accessors[offset + index].describeType = 8;
							break;
						}
						maxLength = 0;
						accessors[offset + index] = new T4CLongAccessor( statement, offset + index + 1, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 6:
						T4CVarnumAccessor.ecs();
						accessors[offset + index] = new T4CVarnumAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 104:
					case 208:
						// Codes 104 and 208 share the rowid accessor; describeType is set here
						// only for 208.
						T4CRowidAccessor.ecq();
						accessors[offset + index] = new T4CRowidAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						if (t4C8TTIuds.udsoac.oacdty == 208)
						{
							accessors[offset + index].describeType = t4C8TTIuds.udsoac.oacdty;
						}
						break;
					case 102:
						accessors[offset + index] = new T4CResultSetAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 12:
						T4CDateAccessor.ect();
						accessors[offset + index] = new T4CDateAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					// With version 9000 or later, a defined type of -4 gives an unlimited long raw
					// accessor and -3 gives a 4000-byte raw accessor, both marked 113; anything
					// else gets a blob accessor.
					case 113:
						if (definedType == -4 && meg.versionNumber >= 9000)
						{
							accessors[offset + index] = new T4CLongRawAccessor( statement, offset + index + 1, int.MaxValue, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
							accessors[offset + index].describeType = 113;
							break;
						}
						if (definedType == -3 && meg.versionNumber >= 9000)
						{
							accessors[offset + index] = new T4CRawAccessor( statement, 4000, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
							accessors[offset + index].describeType = 113;
							break;
						}
						accessors[offset + index] = new T4CBlobAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 112:
					{
						// Form of use defaults to 1 and is replaced by a positive defined form. It
						// reaches only the long and varchar accessors; the clob accessor takes the
						// described form.
						int charFormOfUse = 1;
						if (definedFormOfUse != 0)
						{
							charFormOfUse = (short)definedFormOfUse;
						}
						if (definedType == -1 && meg.versionNumber >= 9000)
						{
							accessors[offset + index] = new T4CLongAccessor( statement, offset + index + 1, int.MaxValue, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, (short)charFormOfUse, definedType, definedSize, meg );
							accessors[offset + index].describeType = 112;
							break;
						}
						// A defined type of 12 or 1 with version 9000 or later gives a varchar
						// buffer of at most 4000: size 100 gives 100, while size 5000 or an unset
						// size gives 4000. Older versions fall through to the clob accessor.
						if (definedType == 12 || definedType == 1)
						{
							if (meg.versionNumber >= 9000)
							{
								bufferLength = 4000;
								if (definedSize > 0 && definedSize < bufferLength)
								{
									bufferLength = definedSize;
								}
								accessors[offset + index] = new T4CVarcharAccessor( statement, bufferLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, (short)charFormOfUse, 4000, definedType, definedSize, meg );
								accessors[offset + index].describeType = 112;
								break;
							}
						}
						accessors[offset + index] = new T4CClobAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					}
					case 114:
						accessors[offset + index] = new T4CBfileAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 109:
						accessors[offset + index] = new T4CNamedTypeAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, fullTypeName, definedType, definedSize, meg );
						break;
					case 111:
						accessors[offset + index] = new T4CRefTypeAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, fullTypeName, definedType, definedSize, meg );
						break;
					case 180:
						T4CTimestampAccessor.ecu();
						accessors[offset + index] = new T4CTimestampAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 181:
						T4CTimestamptzAccessor.ecv();
						accessors[offset + index] = new T4CTimestamptzAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 231:
						T4CTimestampltzAccessor.ecw();
						accessors[offset + index] = new T4CTimestampltzAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 182:
						accessors[offset + index] = new T4CIntervalymAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					case 183:
						accessors[offset + index] = new T4CIntervaldsAccessor( statement, maxLength, t4C8TTIuds.udsnull, (int)t4C8TTIuds.udsoac.oacflg, (int)t4C8TTIuds.udsoac.oacpre, (int)t4C8TTIuds.udsoac.oacscl, t4C8TTIuds.udsoac.oacfl2, t4C8TTIuds.udsoac.oacmal, t4C8TTIuds.udsoac.formOfUse, definedType, definedSize, meg );
						break;
					default:
						accessors[offset + index] = null;
						break;
				}
				// A non-empty oactoid attaches an object type built from the type id, version,
				// character set, form of use and schema.type name; an empty oactoid sets
				// internalOtype to null.
				if (t4C8TTIuds.udsoac.oactoid.Length > 0)
				{
					OracleTypeADT.dwg();
					accessors[offset + index].internalOtype = new OracleTypeADT( t4C8TTIuds.udsoac.oactoid, t4C8TTIuds.udsoac.oacvsn, t4C8TTIuds.udsoac.ncs, t4C8TTIuds.udsoac.formOfUse, new StringBuffer().append( schemaName ).append( "." ).append( typeName ).toString() );
				}
				else
				{
					accessors[offset + index].internalOtype = null;
				}
				accessors[offset + index].columnName = colnames[index];
				// A described maximum length of 0 marks the column as null by describe; this
				// indexes by offset + index.
				if (uds[index].udsoac.oacmxl == 0)
				{
					accessors[offset + index].isNullByDescribe = true;
				}
				index++;
			}
			colNameSB = null;
		}

		[ModifiersAttribute(Modifiers.Private | Modifiers.Final | Modifiers.Static)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;
	}
}
