/*
 * Reads CLOB columns from the statement's fetched row buffers. Each row stores a locator of up to
 * byteLength bytes, plus an indicator and a length in rowSpaceIndicator. getCLOB turns these into
 * a CLOB object, and the object, stream and string getters all go through it, returning null when
 * the column is null. The constructors call init first and then initForDataAccess, which sets the
 * byteLength that getCLOB uses for row offsets.
 */
using System.Runtime.CompilerServices;
using ikvm.@internal;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.sql;
using global::java.io;
using global::java.lang;
using global::java.sql;

namespace oracle.jdbc.driver
{
	internal class ClobAccessor : Accessor
	{
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override void initForDataAccess(int subType, int strLen, string paramName)
		{
			// A zero subType keeps the external type set by init.
			if (subType != 0)
			{
				externalType = subType;
			}
			// The slot width starts at 4000 and shrinks to a smaller positive strLen. A strLen of
			// 100 gives 100, while 0 or 5000 leave 4000.
			internalTypeMaxLength = 4000;
			if (strLen > 0)
			{
				if (strLen < internalTypeMaxLength)
				{
					internalTypeMaxLength = strLen;
				}
			}
			byteLength = internalTypeMaxLength;
		}

		[LineNumberTable(new byte[]
		{
			75, 130, 232, 69, 231, 71, 146, 112,
			144, 135, 175, 184
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override CLOB getCLOB(int rowOffset)
		{
			CLOB clob = null;
			// Without row buffers there is nothing to read, so error 21 is raised.
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			// An indicator of -1 marks a null column and leaves clob null.
			if (rowSpaceIndicator[indicatorIndex + rowOffset] != -1)
			{
				// Rows are byteLength apart: columnIndex 100, byteLength 4000 and rowOffset 2
				// start at byte 8100.
				int valueOffset = columnIndex + byteLength * rowOffset;
				// The locator length comes from the row's own length entry, not from byteLength.
				int length = rowSpaceIndicator[lengthIndex + rowOffset];
				byte[] locator = new byte[length];
				global::java.lang.System.arraycopy(rowSpaceByte, valueOffset, locator, 0, length);
				clob = new CLOB((oracle.jdbc.OracleConnection)statement.connection, locator, formOfUse);
			}
			return clob;
		}

		[LineNumberTable(new byte[]
		{
			159, 135, 102, 104, 109, 106
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal ClobAccessor(OracleStatement stmt_, int type, short formOfUse_, int type2, bool nullable_)
		{
			init(stmt_, 112, 112, formOfUse_, nullable_);
			initForDataAccess(type2, type, null);
		}

		[LineNumberTable(new byte[]
		{
			159, 133, 102, 104, 109, 150, 105
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal ClobAccessor(OracleStatement stmt, int type, bool nullable, int elemMaxLen, int precision, int scale, int flag, int contflag, short cfrm)
		{
			// Passes false as nullable to init, while the nullable argument goes to
			// initForDescribe. Data access is then sized by the described length.
			init(stmt, 112, 112, cfrm, false);
			initForDescribe(112, type, nullable, elemMaxLen, precision, scale, flag, contflag, cfrm, null);
			initForDataAccess(0, type, null);
		}

		[LineNumberTable(74)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override object getObject(int rowOffset)
		{
			return getCLOB(rowOffset);
		}

		[LineNumberTable(89)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override object getObject(int rowOffset, global::java.util.Map map)
		{
			return getCLOB(rowOffset);
		}

		[LineNumberTable(109)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override Datum getOracleObject(int rowOffset)
		{
			return getCLOB(rowOffset);
		}

		[LineNumberTable(new byte[]
		{
			116, 136, 99, 130
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override InputStream getAsciiStream(int rowOffset)
		{
			CLOB clob = getCLOB(rowOffset);
			if (clob == null)
			{
				return null;
			}
			return clob.getAsciiStream();
		}

		[LineNumberTable(new byte[]
		{
			160, 71, 136, 99, 130
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override Reader getCharacterStream(int rowOffset)
		{
			CLOB clob = getCLOB(rowOffset);
			if (clob == null)
			{
				return null;
			}
			return clob.getCharacterStream();
		}

		[LineNumberTable(new byte[]
		{
			160, 90, 136, 99, 130
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override InputStream getBinaryStream(int rowOffset)
		{
			CLOB clob = getCLOB(rowOffset);
			if (clob == null)
			{
				return null;
			}
			return clob.getAsciiStream();
		}

		[LineNumberTable(new byte[]
		{
			160, 110, 136, 99, 130, 103, 103, 98,
			103, 200, 142, 255, 15, 74, 226, 57,
			130, 231, 69, 226, 61, 129, 170, 116
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override string getString(int rowOffset)
		{
			CLOB clob = getCLOB(rowOffset);
			if (clob == null)
			{
				return null;
			}
			// Reads the whole character stream into a StringWriter, in chunks the size of the
			// CLOB's buffer.
			Reader reader = clob.getCharacterStream();
			int bufferSize = clob.getBufferSize();
			StringWriter writer = new StringWriter(bufferSize);
			char[] buffer = new char[bufferSize];
			try
			{
				int count;
				while ((count = reader.read(buffer)) != -1)
				{
					writer.write(buffer, 0, count);
				}
			}
			catch (IOException e)
			{
				// I/O failures are rethrown as SQL exceptions, and an index error maps to error
				// 151.
				DatabaseError.throwSqlException(e);
			}
			catch (IndexOutOfBoundsException)
			{
				DatabaseError.throwSqlException(151);
			}
			// Temporary CLOBs are registered with the statement's list of temporary LOBs to free,
			// since the caller receives only the string.
			if (clob.isTemporary())
			{
				statement.addToTempLobsToFree(clob);
			}
			return writer.getBuffer().substring(0);
		}

		[LineNumberTable(264)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override byte[] privateGetBytes(int rowOffset)
		{
			// Gives internal callers the raw locator bytes through the base accessor, while the
			// public getBytes is refused.
			return base.getBytes(rowOffset);
		}

		[LineNumberTable(new byte[]
		{
			160, 165, 101
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override byte[] getBytes(int rowOffset)
		{
			// Raw bytes are not offered for CLOB columns, so this always throws.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}

		internal const int maxLength = 4000;
	}
}
