/*
 * Reads BLOB column values out of a statement's shared row buffers and copies each row's bytes
 * into a new oracle.sql.BLOB. Constructors run init, then initForDescribe where it applies, then
 * initForDataAccess, which fixes byteLength. getBLOB combines byteLength with columnIndex,
 * indicatorIndex and lengthIndex to locate a row, and every other getter here except
 * privateGetBytes builds on getBLOB.
 */
using System;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
	internal class BlobAccessor : Accessor
	{
		internal const int maxLength = 4000;
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override void initForDataAccess(int param, int define, string cloneParams)
		{
			if (param != 0)
			{
				externalType = param;
			}
			// Caps the per-row size at 4000, and only a define from 1 to 3999 shrinks it: define 0
			// or 5000 leaves 4000, while define 2000 gives 2000.
			internalTypeMaxLength = maxLength;
			if (define > 0 && define < internalTypeMaxLength)
			{
				internalTypeMaxLength = define;
			}
			// byteLength is the stride between rows in rowSpaceByte, which getBLOB multiplies by
			// the row position.
			byteLength = internalTypeMaxLength;
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override oracle.sql.BLOB getBLOB(int position) 
		{
			oracle.sql.BLOB theBLOB = null;
			// Without indicator data no row can be read, so this raises error 21 before any index
			// into the array.
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// An indicator of -1 marks a null value, and theBLOB then stays null.
			if (rowSpaceIndicator[indicatorIndex + position] != - 1)
			{
				// Each row starts byteLength bytes after the previous one, so columnIndex 100,
				// byteLength 4000 and position 2 put the data at 8100.
				int offset = columnIndex + byteLength * position;
				int length = rowSpaceIndicator[lengthIndex + position];
				// Copying into a fresh array keeps the BLOB from sharing the row buffer.
				byte[] temp = new byte[length];
				Array.Copy(rowSpaceByte, offset, temp, 0, length);
				theBLOB = new oracle.sql.BLOB(statement.connection, temp);
			}
			return theBLOB;
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal BlobAccessor(OracleStatement stmt, int definedColumnType, short formOfUse, int arrayLen, bool describeOnly) : base()
		{
			init(stmt, 113, 113, formOfUse, describeOnly);
			initForDataAccess(arrayLen, definedColumnType, null);
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal BlobAccessor(OracleStatement stmt, int actualColumnType, bool definitionOnly, int arrayLen, int columnIndex, int lengthIndex, int indicatorIndex, int columnSetNumber, short formOfUse) : base()
		{
			init(stmt, 113, 113, formOfUse, false);
			initForDescribe(113, actualColumnType, definitionOnly, arrayLen, columnIndex, lengthIndex, indicatorIndex, columnSetNumber, formOfUse, null);
			initForDataAccess(0, actualColumnType, null);
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override object getObject(int currentRow)
		{
			return getBLOB(currentRow);
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override object getObject(int currentRow, global::java.util.Map map)
		{
			return getBLOB(currentRow);
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override global::oracle.sql.Datum getOracleObject(int currentRow)
		{
			return getBLOB(currentRow);
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override global::java.io.InputStream getAsciiStream(int currentRow)
		{
			oracle.sql.BLOB localBLOB = getBLOB(currentRow);
			if (localBLOB == null)
			{
				return null;
			}
			return localBLOB.asciiStreamValue();
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override global::java.io.Reader getCharacterStream(int currentRow)
		{
			oracle.sql.BLOB localBLOB = getBLOB(currentRow);
			if (localBLOB == null)
			{
				return null;
			}
			return localBLOB.characterStreamValue();
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override global::java.io.InputStream getBinaryStream(int currentRow)
		{
			oracle.sql.BLOB localBLOB = getBLOB(currentRow);
			if (localBLOB == null)
			{
				return null;
			}
			return localBLOB.getBinaryStream();
		}
		
		/// <summary>
		/// Calls the base version directly, so callers get the base class result instead of the
		/// stream read done by getBytes below.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override byte[] privateGetBytes(int currentRow)
		{
			return base.getBytes(currentRow);
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override byte[] getBytes(int currentRow)
		{
			oracle.sql.BLOB localBLOB = getBLOB(currentRow);
			if (localBLOB == null)
			{
				return null;
			}
			// Reads the whole value in chunks of the BLOB's buffer size and appends each chunk
			// until read returns -1.
			java.io.InputStream localInputStream = localBLOB.getBinaryStream();
			int localInt = localBLOB.getBufferSize();
			java.io.ByteArrayOutputStream localByteArrayOutputStream = new java.io.ByteArrayOutputStream(localInt);
			byte[] buffer = new byte[localInt];
			try
			{
				while (true)
				{
					int bytesRead;
					if ((bytesRead = localInputStream.read(buffer)) == - 1)
					{
						break;
					}
					localByteArrayOutputStream.write(buffer, 0, bytesRead);
				}
			}
			catch (java.io.IOException localIOException)
			{
				DatabaseError.throwSqlException(localIOException);
			}
			catch (java.lang.IndexOutOfBoundsException)
			{
				DatabaseError.throwSqlException(151);
			}
			// Temporary BLOBs are handed to the statement so that it can free them later.
			if (localBLOB.isTemporary())
			{
				statement.addToTempLobsToFree(localBLOB);
			}
			return localByteArrayOutputStream.toByteArray();
		}
	}
}
