/*
 * Collects bytes written to a java.io OutputStream in a fixed buffer and writes them as characters
 * into a CLOB from a 1-based starting position. Both write overloads fill buf and call flushBuffer
 * when it is full. flush and close also empty it through flushBuffer. Each flush widens the
 * buffered bytes to chars, calls putChars at lobOffset and advances lobOffset by the count the
 * CLOB reports. After close sets isClosed, ensureOpen makes writes and flush fail with an
 * IOException.
 */
using System;
namespace oracle.jdbc.driver
{
	public class OracleClobOutputStream : global::java.io.OutputStream
	{
		/// <summary>
		/// 1-based CLOB position where the next flushed characters will be written.
		/// </summary>
		internal long lobOffset;

		internal global::oracle.sql.CLOB clob;

		internal byte[] buf;

		/// <summary>
		/// Number of bytes in buf not yet written to the CLOB; it stays between 0 and bufSize.
		/// </summary>
		internal int count;

		internal int bufSize;

		internal bool isClosed;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			26, 232, 69, 140, 176, 103, 135, 108, 103, 135, 103
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public OracleClobOutputStream(global::oracle.sql.CLOB clob, int bufferSize, long offset)
		{
			// A null CLOB, an empty buffer or a position below 1 is rejected before any state is
			// set.
			if ((object)clob == null || bufferSize <= 0 || offset < 1L)
			{
				throw new global::java.lang.IllegalArgumentException("Illegal Arguments");
			}
			this.clob = clob;
			lobOffset = offset;
			buf = new byte[bufferSize];
			count = 0;
			bufSize = bufferSize;
			isClosed = false;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 115, 104, 250, 69, 226, 61, 129, 134
		})]
		internal virtual void ensureOpen()
		{
			try
			{
				// The SQLException raised for a closed stream is caught below and converted to an
				// IOException.
				if (isClosed)
				{
					global::oracle.jdbc.driver.DatabaseError.throwSqlException(57, (object)null);
				}
			}
			catch (global::java.sql.SQLException e)
			{
				global::oracle.jdbc.driver.DatabaseError.SQLToIOException(e);
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 84, 137, 140, 107, 44, 166, 159, 1, 249, 70, 226, 61, 129, 134
		})]
		private void flushBuffer()
		{
			try
			{
				// An empty buffer is a no-op, so calling flush or close again writes nothing.
				if (count > 0)
				{
					char[] chars = new char[count];
					for (int index = 0; index < count; index++)
					{
						// The sbyte cast sign-extends each byte. Example: 0x41 becomes 'A'
						// (0x0041), while 0xE9 becomes -23 and then char 0xFFE9.
						chars[index] = (char)(sbyte)buf[index];
					}
					// lobOffset moves by what putChars reports as written. count is cleared only
					// after the call returns, so a failed write leaves the bytes buffered.
					lobOffset += clob.putChars(lobOffset, chars);
					count = 0;
				}
			}
			catch (global::java.sql.SQLException e)
			{
				global::oracle.jdbc.driver.DatabaseError.SQLToIOException(e);
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			159, 185, 249, 71
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public OracleClobOutputStream(global::oracle.sql.CLOB clob) : this(clob, ((global::oracle.jdbc.driver.PhysicalConnection
			)(object)clob.getInternalConnection()).getDefaultStreamChunkSize(), 1L)
		{
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			10, 234, 69
		})]
		public OracleClobOutputStream(global::oracle.sql.CLOB clob, int bufferSize) : this(clob, bufferSize, 1L)
		{
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			58, 134, 111, 134, 124
		})]
		public override void write(int value)
		{
			ensureOpen();
			// The buffer is flushed before storing when it is full, so the index below never
			// passes the array end.
			if (count >= buf.Length)
			{
				flushBuffer();
			}
			// Only the low 8 bits of value are kept.
			buf[count++] = (byte)value;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			81, 134, 98, 141, 132, 150, 148, 100, 142, 110, 168
		})]
		public override void write(byte[] bytes, int offset, int length)
		{
			ensureOpen();
			int position = offset;
			// The length is clamped to the bytes available after offset. Example: a 10-byte array,
			// offset 4 and length 20 give end = 10.
			int end = position + global::java.lang.Math.min(length, bytes.Length - offset);
			while (position < end)
			{
				// Each pass copies only what fits in the buffer's free space. Example: bufSize 8,
				// count 5 and 10 bytes to write copy 3, flush, then copy 7.
				int chunk = global::java.lang.Math.min(bufSize - count, end - position);
				global::java.lang.System.arraycopy(bytes, position, buf, count, chunk);
				position += chunk;
				count += chunk;
				// A full buffer is written out at once, so the next pass starts with count 0.
				if (count >= bufSize)
				{
					flushBuffer();
				}
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			114, 134, 102
		})]
		public override void flush()
		{
			// Unlike close, flush refuses to run on a closed stream.
			ensureOpen();
			flushBuffer();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 67, 134, 103
		})]
		public override void close()
		{
			// Buffered bytes are written before the stream is marked closed. close does not call
			// ensureOpen, so closing twice only repeats a flush of an empty buffer.
			flushBuffer();
			isClosed = true;
		}
	}
}
