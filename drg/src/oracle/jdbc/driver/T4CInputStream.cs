/*
 * Reads a column's streamed value in chunks through the statement's accessor and reports SQL
 * errors as IOExceptions. When the connection uses the fetch size with long columns, it also
 * checks the current fetched row for null.
 */
using java.io;
using java.sql;
namespace oracle.jdbc.driver
{
	internal sealed class T4CInputStream : OracleInputStream
	{
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";

		internal T4CInputStream(OracleStatement statement, int index, Accessor accessor) : base(statement, index, accessor)
		{
		}

		public override bool isNull()
		{
			if (!this.statement.connection.useFetchSizeWithLongColumn)
			{
				return base.isNull();
			}
			bool valueIsNull = false;
			try
			{
				int row = this.statement.currentRow;
				// A negative current row is read as row 0. A row at or past validRows is reported
				// as null and not read.
				if (row < 0)
				{
					row = 0;
				}
				if (row >= this.statement.validRows)
				{
					return true;
				}
				valueIsNull = this.accessor.isNull(row);
			}
			catch (SQLException exception)
			{
				DatabaseError.SQLToIOException(exception);
			}
			return valueIsNull;
		}

		public override int getBytes()
		{
			// The connection is locked first, then this stream, while the accessor fills buf with
			// up to chunkSize bytes.
			lock (this.statement.connection)
			{
				lock (this)
				{
					try
					{
						return this.accessor.readStream(this.buf, this.chunkSize);
					}
					catch (SQLException exception)
					{
						string message = exception.getMessage();
						throw new IOException(message);
					}
					catch (IOException exception)
					{
						// The connection handles the IOException first. Any SQLException from that
						// is ignored, and the original exception is rethrown.
						T4CConnection t4CConnection = (T4CConnection)this.statement.connection;
						try
						{
							t4CConnection.handleIOException(exception);
						}
						catch (SQLException)
						{
						}
						throw;
					}
				}
			}
		}
	}
}
