/*
 * Reads LONG column data through an OracleInputStream that the connection's driver extension
 * creates for this accessor and its column position, not from rowSpaceByte. initForDataAccess
 * creates the stream, initForNewRow replaces it for each row, and updateColumnNumber keeps the
 * position in the accessor and the current stream in step. getBytes reads the stream to its end
 * and getString decodes those bytes, while the stream getters pass the live stream to the
 * connection's conversion. Every getter checks the buffers and the row's null indicator, and
 * raises an error if the stream is closed.
 */
using System;
using System.IO;
using java.io;
using java.lang;
using oracle;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jdbc.util;

namespace oracle.jdbc.driver
{
	internal class LongAccessor : CharCommonAccessor
	{
		internal OracleInputStream stream;

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override OracleInputStream initForNewRow()
		{
			// Each new row gets a fresh stream for the current column position; the caller
			// receives the same object that is stored in the field.
			stream = statement.connection.driverExtension.createInputStream(statement, columnPosition, this);
			return stream;
		}

		/// <summary>
		/// Passed to every stream created; set by the constructors after init and by
		/// updateColumnNumber.
		/// </summary>
		internal int columnPosition = 0;

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override void initForDataAccess(int externalType, int clientDefinedLength, string encoding)
		{
			if (externalType != 0)
			{
				base.externalType = externalType;
			}
			isStream = true;
			isColumnNumberAware = true;
			// There is no size limit unless a positive client length is smaller: 0 leaves
			// Int32.MaxValue, while 4000 gives 4000.
			internalTypeMaxLength = System.Int32.MaxValue;
			if (clientDefinedLength > 0 && clientDefinedLength < internalTypeMaxLength)
			{
				internalTypeMaxLength = clientDefinedLength;
			}
			charLength = 0;
			// Creating the stream here means one exists before the first initForNewRow call.
			stream = statement.connection.driverExtension.createInputStream(statement, columnPosition, this);
		}

		internal override void updateColumnNumber(int internalColumnNumber)
		{
			// Stored one higher than the number received (0 becomes 1), and copied into the
			// existing stream as its columnIndex.
			internalColumnNumber++;
			this.columnPosition = internalColumnNumber;
			if (stream != null)
			{
				stream.columnIndex = internalColumnNumber;
			}
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override byte[] getBytes(int rowIndex)
		{
			byte[] data = null;
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowIndex] != -1)
			{
				java.io.InputStream stream = this.stream;
				if (stream != null)
				{
					// A closed stream raises SQL error 27.
					if (((OracleBufferedStream)this.stream).closed)
					{
						DatabaseError.throwSqlException(27);
					}
					// Reads the stream to its end in 1024-byte chunks; an IOException goes to
					// DatabaseError.throwSqlException.
					java.io.ByteArrayOutputStream byteArrayOutputStream = new java.io.ByteArrayOutputStream(1024);
					byte[] bufferArray = new byte[1024];
					int len;
					try
					{
						while ((len = ((OracleBufferedStream)this.stream).read((byte[])bufferArray)) != -1)
						{
							byteArrayOutputStream.write(bufferArray, 0, len);
						}
					}
					catch (java.io.IOException e)
					{
						DatabaseError.throwSqlException(e);
					}
					data = byteArrayOutputStream.toByteArray();
				}
			}
			return data;
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal LongAccessor(OracleStatement stmt, int columnPosition, int internalType, short form, int jdbcType)
			: base()
		{
			// columnPosition is 0 while init runs and gets the caller's value only afterwards,
			// before initForDataAccess creates the stream with it.
			this.columnPosition = 0;
			init(stmt, 8, 8, form, false);
			{
				this.columnPosition = columnPosition;
				initForDataAccess(jdbcType, internalType, null);
			}
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal LongAccessor(OracleStatement stmt, int columnPosition, int defineType, bool nullable, int cn, int csfrm, int charset, int maxLen, int precision, short form)
			: base()
		{
			this.columnPosition = 0;
			init(stmt, 8, 8, form, false);
			{
				this.columnPosition = columnPosition;
				initForDescribe(8, defineType, nullable, cn, csfrm, charset, maxLen, precision, form, null);
				// A positive maxFieldSize caps the client length. With maxFieldSize 4000, a
				// defineType of 0 or 8000 becomes 4000, while 100 stays 100.
				int maxFieldSize = stmt.maxFieldSize;
				if (maxFieldSize > 0)
				{
					if (defineType == 0 || maxFieldSize < defineType)
					{
						defineType = maxFieldSize;
					}
				}
				initForDataAccess(0, defineType, null);
			}
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override string getString(int rowIndex)
		{
			string result = null;
			byte[] theBytes = getBytes(rowIndex);
			if (theBytes != null)
			{
				// Only the first internalTypeMaxLength bytes are decoded: 3000 bytes with a limit
				// of 2000 decode 2000. An empty value gives an empty string, and a null or
				// unreadable row gives null.
				int length = java.lang.Math.min(theBytes.Length, internalTypeMaxLength);
				if (length == 0)
				{
					result = "";
				}
				else if (formOfUse == OraclePreparedStatement.FORM_NCHAR)
				{
					result = statement.connection.conversion.NCharBytesToString(theBytes, length);
				}
				else
				{
					result = statement.connection.conversion.CharBytesToString(theBytes, length);
				}
			}
			return result;
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override java.io.InputStream getAsciiStream(int rowIndex)
		{
			java.io.InputStream inputStream = null;
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowIndex] != -1)
			{
				java.io.InputStream tempStream = stream;
				if (tempStream != null)
				{
					if (((OracleBufferedStream)stream).closed)
					{
						DatabaseError.throwSqlException(27);
					}
					PhysicalConnection conn = statement.connection;
					// Passes the row's stream to the connection's conversion and returns what
					// comes back; the ascii, unicode and binary getters differ only in the numeric
					// argument.
					inputStream = conn.conversion.ConvertStream((java.io.InputStream)stream, 0);
				}
			}
			return (java.io.InputStream)inputStream;
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override java.io.InputStream getUnicodeStream(int rowIndex)
		{
			java.io.InputStream inputStream = null;
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowIndex] != -1)
			{
				java.io.InputStream tempStream = stream;
				if (tempStream != null)
				{
					if (((OracleBufferedStream)stream).closed)
					{
						DatabaseError.throwSqlException(27);
					}
					PhysicalConnection conn = statement.connection;
					inputStream = conn.conversion.ConvertStream((java.io.InputStream)stream, 1);
				}
			}
			return inputStream;
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override java.io.Reader getCharacterStream(int rowIndex)
		{
			java.io.Reader reader = null;
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowIndex] != -1)
			{
				java.io.InputStream tempStream = stream;
				if (tempStream != null)
				{
					if (((OracleBufferedStream)stream).closed)
					{
						DatabaseError.throwSqlException(27);
					}
					PhysicalConnection conn = statement.connection;
					// Character reader over the same stream; formOfUse is passed along with it.
					reader = conn.conversion.ConvertCharacterStream((java.io.InputStream)stream, 9, formOfUse);
				}
			}
			return reader;
		}

		/// <exception cref="java.sql.SQLException">java.sql.SQLException</exception>
		internal override java.io.InputStream getBinaryStream(int rowIndex)
		{
			java.io.InputStream inputStream = null;
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[indicatorIndex + rowIndex] != -1)
			{
				java.io.InputStream tempStream = stream;
				if (tempStream != null)
				{
					if (((OracleBufferedStream)stream).closed)
					{
						DatabaseError.throwSqlException(27);
					}
					PhysicalConnection conn = statement.connection;
					inputStream = conn.conversion.ConvertStream((java.io.InputStream)stream, 6);
				}
			}
			return inputStream;
		}

		public override string toString()
		{
			// Identifies the instance by hash code and column position, for example
			// LongAccessor@1a2b{columnPosition = 3}.
			return new java.lang.StringBuffer().append("LongAccessor@").append(java.lang.Integer
				.toHexString(java.lang.Object.instancehelper_hashCode(this))).append("{columnPosition = ").append(columnPosition
				).append("}").toString();
		}

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:35_PST_2008";
	}
}
