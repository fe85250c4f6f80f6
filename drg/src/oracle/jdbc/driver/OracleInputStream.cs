using System;
using System.Runtime.CompilerServices;
using Debug = System.Diagnostics.Debug;

namespace oracle.jdbc.driver
{
	/// <summary>
	/// OracleInputStream is the base class for all InputStreams obtained
	/// from Oracle JDBC. This class inherits from OracleBufferedStream
	/// and defines more methods to navigate the Oracle specific parts of the
	/// stream: NULLS, lengths, and multiple columns. All streams are inherited
	/// from this class, and are written to take advantage of this type
	/// of data stream structure.
	/// </summary>
	public abstract class OracleInputStream:OracleBufferedStream
	{
		virtual public bool isClosed()
		{

			return closed;
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		public override void close()
		{

			// Synchronizing on "statement.connection" to avoid deadlock
			lock (statement.connection)
			{
				lock (this)
				{

					if (!closed && hasBeenOpen)
					{
						while (true)
						{
							// Streams earlier in the row are closed first, because the row data
							// arrives in column order and this column can only be reached once
							// they are drained.
							if (statement.nextStream == this)
								break;

							statement.nextStream.close();
							statement.nextStream = statement.nextStream.nextStream;
						}


						if (!this.isNull())
						{
							while (true)
							{
								if (!needBytes())
									break;

								// Throws away the rest of the current chunk so the next needBytes
								// fetches a new one; this repeats until the column ends.
								pos = count;
							}
						}

						// In the event the rest of this stream isn't read. Make sure all
						// outstanding rest of stream already available is flushed.
						closed = true;
					}
                }
            }
        }
		
		/// <returns>
		/// </returns>
		/// <exception cref="java.io.IOException">
		/// </exception>
		public override bool isNull()
		{
			int isNull=0;

			try
			{

				isNull = accessor.isNull(0)?1:0;
			}
			catch (java.sql.SQLException sqle)
			{
				// On error isNull stays 0, so the method returns false unless the conversion
				// throws.
				DatabaseError.SQLToIOException(sqle);
			}
			return (isNull == 1);
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		public abstract int getBytes();
		
		/// <returns>
		/// </returns>
		/// <exception cref="java.io.IOException">
		/// </exception>
		public override bool needBytes()
		{

			if (closed)
				return false;

			// A fetch happens only when the buffer is used up. A count of -1 marks the end of this
			// column.
			if (pos >= count)
			{
				try
				{

					count = this.getBytes();
					pos = 0;

					if (count == - 1)
					{

						// The line is released only by the last stream in the row; otherwise later
						// columns still have data to read from it.
						if (nextStream == null)
						{

							statement.connection.releaseLine();
						}

						closed = true;
						// Moves the accessor on to the following columns once this one is
						// exhausted.
						accessor.fetchNextColumns();

						return false;
					}
				}
				catch (java.sql.SQLException sqle)
				{
                    DatabaseError.SQLToIOException(sqle);
				}
			}

			return true;
		}
		
		/// <summary>
		/// Starts closed and not opened, so closing it before use does not drain anything. It is
		/// linked into statement.streamList, which is kept in ascending columnIndex order.
		/// </summary>
		protected internal OracleInputStream(OracleStatement os, int i, Accessor a):base(os, os.connection.getDefaultStreamChunkSize())
		{

			hasBeenOpen = false;
			closed = true;
			statement = os;
			columnIndex = i;
			accessor = a;
			nextStream = null;

			OracleInputStream h = statement.streamList;

			if ((h == null) || (columnIndex < h.columnIndex))
			{

				nextStream = statement.streamList;
				statement.streamList = this; 
			}
			else if (columnIndex == h.columnIndex)
			{

				// A stream already in the list for the same column is replaced; it is cut off by
				// clearing its nextStream link.
				nextStream = h.nextStream;
				h.nextStream = null;
				statement.streamList = this;
			}
			else
			{
				// Finds the last node whose successor has a lower or equal column index, so the
				// insertion keeps the list in order.
				while (h.nextStream != null && columnIndex > h.nextStream.columnIndex)
				{
					h = h.nextStream;
				} 

				if (h.nextStream != null && columnIndex == h.nextStream.columnIndex)
				{

					nextStream = h.nextStream.nextStream;
					h.nextStream.nextStream = null;
					h.nextStream = this;
				}
				else
				{

					nextStream = h.nextStream;
					h.nextStream = this;
				}
			}
		}
		
		public const bool TRACE = false;
		
		public const bool PRIVATE_TRACE = false;
		
		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";

		public override System.String toString()
		{
			return new java.lang.StringBuffer().append("OIS@").append(java.lang.Integer.toHexString(this.GetHashCode())).append("{").append("statement = ").append((object)statement)
				.append(", accessor = ").append((object)accessor).append(", nextStream = ").append((object)nextStream).append(", columnIndex = ").append(columnIndex).append(", hasBeenOpen = ")
				.append(hasBeenOpen).append("}").toString();
		}
		
		private static System.String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;


		
		/// <summary> These are utility methods that define a StreamList, which is a
		/// a stream within a row of data, that is linked to nextStreams.
		/// This allows us to move back & forth within a row. Mostly this
		/// was implemented for use with TTC7 REFCURs. 
		/// </summary>

		internal int columnIndex; // = 0
		
		internal Accessor accessor;		/* = null */
		
		// nextStream is the pointer to the next stream
		// if there is more than one stream in a row...
		internal OracleInputStream nextStream;/* = null */
		
		internal bool hasBeenOpen;
	}
}
