/*
 * Reads locator bytes for one column out of a statement's shared row buffer and returns them as
 * BFILE objects, streams or a fully read byte array. Both constructors call init and then
 * initForDataAccess, which sets byteLength, the per-row stride that getBFILE uses to find each
 * row's bytes. Every value getter goes through getBFILE, so a row whose indicator is -1 yields
 * null from each of them.
 */
using System;

namespace oracle.jdbc.driver
{
	using BFILE = oracle.sql.BFILE;
	using Datum = oracle.sql.Datum;
	using ByteArrayOutputStream = java.io.ByteArrayOutputStream;
	using InputStream = java.io.InputStream;
	using IOException = java.io.IOException;
	using Reader = java.io.Reader;
	
	internal class BfileAccessor : Accessor
	{
		/// <summary>
		/// Upper bound for byteLength; initForDataAccess never lets the per-row size exceed it.
		/// </summary>
		internal const int maxLength = 530;

		//----------------------------------------------------------------------
		//  initForDataAccess()
		//----------------------------------------------------------------------

		internal override void initForDataAccess(int externualType, int maxLen, string colName)
		{
			// A zero external type leaves the existing externalType unchanged, which the describe
			// constructor relies on by passing 0.
			if (externualType != 0)
			{
				externalType = externualType;
			}

			// the length of the data is capped by the largest locator size

			internalTypeMaxLength = maxLength;

			// Only a positive maxLen below the cap narrows it; e.g. maxLen 100 gives byteLength
			// 100, while 0 or 1000 keep 530.
			if (maxLen > 0 && maxLen < internalTypeMaxLength)
			{
				internalTypeMaxLength = maxLen;
			}

			byteLength = internalTypeMaxLength;
		}

		//----------------------------------------------------------------------
		//  getBFILE()
		//----------------------------------------------------------------------
		// gets raw bytes from the row buffer and then wraps it in a BFILE.

		internal override oracle.sql.BFILE getBFILE(int rowIndex)
		{
			oracle.sql.BFILE bfile = null;
			
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			
			// An indicator of -1 marks a null row, and the method then returns null.
			if (rowSpaceIndicator[indicatorIndex + rowIndex] != -1)
			{
				// Rows sit back to back in rowSpaceByte at a stride of byteLength from
				// columnIndex; e.g. columnIndex 0, byteLength 530, row 2 starts at 1060. The
				// stored length, not the stride, decides how many bytes are copied.
				int start = columnIndex + byteLength*rowIndex;
				int datumLength = rowSpaceIndicator[lengthIndex + rowIndex];
				byte[] datumBytes = new byte[datumLength];
				
				Array.Copy(rowSpaceByte, start, datumBytes, 0, datumLength);
				// The BFILE gets its own newly allocated copy of the bytes rather than a view into
				// rowSpaceByte.
				bfile = new BFILE(statement.connection, datumBytes);
			}
			
			return bfile;
		}

		// Constructor used in the define process
		internal BfileAccessor(OracleStatement statement, int maxLength, short formOfUse, int externalType, bool define)
		{
			init(statement, 114, 114, formOfUse, define);
			initForDataAccess(externalType, maxLength, null);
		} // end of constructor

		// Constructor used in the describe process
		internal BfileAccessor(OracleStatement statement, int maxLength, bool isNullable, int columnIndex, int lengthIndex, int indicatorIndex, int rows, int bytePrefetchSpaceOffset, short formOfUse)
		{
			init(statement, 114, 114, formOfUse, false);
			initForDescribe(114, maxLength, isNullable, columnIndex, lengthIndex, indicatorIndex, rows, bytePrefetchSpaceOffset, formOfUse, null);
			// Passing 0 as the external type keeps the external type set earlier, while the length
			// cap is recomputed from maxLength.
			initForDataAccess(0, maxLength, null);
		}
		
		internal override object getObject(int rowIndex)
		{
			return getBFILE(rowIndex);
		}
		
		internal override object getObject(int rowIndex, java.util.Map map)
		{
			return getBFILE(rowIndex);
		}
		
		internal override Datum getOracleObject(int rowIndex)
		{
			return getBFILE(rowIndex);
		}

		internal override InputStream getAsciiStream(int rowIndex)
		{
			BFILE bfile = getBFILE(rowIndex);
			
			if (bfile == null)
			{
				return null;
			}
			
			return bfile.asciiStreamValue();
		}
		
		internal override Reader getCharacterStream(int rowIndex)
		{
			BFILE bfile = getBFILE(rowIndex);
			
			if (bfile == null)
			{
				return null;
			}
			
			return bfile.characterStreamValue();
		}
		
		internal override InputStream getBinaryStream(int rowIndex)
		{
			BFILE bfile = getBFILE(rowIndex);
			
			if (bfile == null)
			{
				return null;
			}
			
			return bfile.getBinaryStream();
		}
		
		/// <summary>
		/// Returns the base class's getBytes result, not the file contents that getBytes below
		/// reads.
		/// </summary>
		internal override byte[] privateGetBytes(int rowIndex)
		{
			return base.getBytes(rowIndex);
		}
		
		/// <summary>
		/// Unlike privateGetBytes, reads the whole external file through its binary stream.
		/// </summary>
		internal override byte[] getBytes(int rowIndex)
		{
			BFILE bfile = getBFILE(rowIndex);
			
			if (bfile == null)
			{
				return null;
			}

			InputStream binaryStream = bfile.getBinaryStream();
			// Reads in 4096-byte chunks, appending only the i bytes each read returned, until read
			// gives -1.
			int n = 4096;
			ByteArrayOutputStream outputStream = new ByteArrayOutputStream(n);
			byte[] input = new byte[n];

			try
			{
				int i;
				while ((i = binaryStream.read(input)) != -1)
				{
					outputStream.write(input, 0, i);
				}
			}
			catch (IOException ioe)
			{
			    // I/O failures are rethrown as SQL exceptions through DatabaseError, and an
			    // out-of-range index is reported with code 151.
			    DatabaseError.throwSqlException(ioe);
			}
			catch (java.lang.IndexOutOfBoundsException)
			{
			    DatabaseError.throwSqlException(151);
			}
			
			return outputStream.toByteArray();
		}
    }
}
