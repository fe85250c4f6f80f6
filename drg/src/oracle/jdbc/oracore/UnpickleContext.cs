/*
 * Reads values from a byte image through a cursor (edu) that starts at a given offset, and each
 * read advances the cursor. Multi-byte integers are read most significant byte first, and several
 * readers take a length from the image before copying bytes out. skipTo and markAndSkip count
 * offsets from the start offset. mark, markAndSkip and reset save and restore the cursor, so a
 * caller can jump ahead and later return.
 */
using System;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.oracore
{
	using IKVM.Attributes;
	using IKVM.Runtime;
	using LineNumberTableAttribute = IKVM.Attributes.LineNumberTableAttribute;
	using Vector = java.util.Vector;
	
	
public sealed class UnpickleContext : java.lang.Object
{
	public const bool TRACE = false;

	public const bool PRIVATE_TRACE = false;
	
	internal byte[] edt;
	/// <summary>
	/// edu is the absolute cursor into edt, beginOffset is the position that relative offsets count
	/// from, and markedOffset is where reset returns.
	/// </summary>
	internal int edu, beginOffset, markedOffset;
	internal Vector patches;
	internal long[] ldsOffsets;
	internal bool[] nullIndicators;
	internal bool bigEndian;
	
	public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
	
	[MethodImpl(MethodImplOptions.NoInlining)]
	[LineNumberTable(32)]
	public UnpickleContext()
	{
	}
	
	[MethodImpl(MethodImplOptions.NoInlining)]
	[LineNumberTable(new byte[]{ 159, 133, 67, 200, 103, 103, 103, 103, 103, 103, 104 })]
	public UnpickleContext(byte[] barr1, int i, bool[] barr2, long[] larr, bool b)
	{
		int flag = b?1:0;
		
		this.edt = barr1;
		this.beginOffset = i;
		this.edu = i;
		this.bigEndian = flag != 0;
		this.nullIndicators = barr2;
		this.patches = null;
		this.ldsOffsets = larr;
	}
	
	[LineNumberTable(267)]
	public bool isNull(int i)
	{
		return nullIndicators[i];
	}
	
	[MethodImpl(MethodImplOptions.NoInlining)]
	[LineNumberTable(new byte[]{ 160, 124, 110, 116 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public void  markAndSkip()
	{
		// The mark is set just past the 4-byte field read next, and that field's value is an
		// offset from beginOffset. With beginOffset 10, edu 20 and a stored 50, reading resumes at
		// 60 and reset later returns to 24.
		this.markedOffset = this.edu + 4;
		this.edu = (int) (this.beginOffset + readLong());
	}
	
	[MethodImpl(MethodImplOptions.NoInlining)]
	[LineNumberTable(new byte[]{ 160, 74, 135, 112 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public void  skipLengthBytes()
	{
		long len = readLong();
		this.edu = (int) (this.edu + len);
	}
	
	[MethodImpl(MethodImplOptions.NoInlining)]
	[LineNumberTable(new byte[]{ 126, 135 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public byte[] readLengthBytes()
	{
		long len = readLong();
		return readBytes((int) len);
	}
	
	[LineNumberTable(new byte[]{ 94, 255, 71, 69 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public long readLong()
	{
		try
		{
			// Bytes 0, 0, 1, 2 give 258. The finally block moves the cursor 4 bytes even when an
			// index past the end throws.
			return ((this.edt[this.edu] * 256 + this.edt[this.edu + 1]) * 256 + this.edt[this.edu + 2]) * 256 + this.edt[this.edu + 3];
		}
		finally
		{
			this.edu += 4;
		}
	}
	
	[LineNumberTable(new byte[]{ 111, 255, 27, 69 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public short readShort()
	{
		
		int toReturn;
		try
		{
			// The cast to short makes a first byte of 128 or more negative; for example, 0xFF,
			// 0xFE gives -2.
			toReturn = (short) (this.edt[this.edu] * 256 + this.edt[this.edu + 1]);
		}
		finally
		{
			this.edu += 2;
		}
		
		return (short) toReturn;
	}
	
	[LineNumberTable(new byte[]{ 160, 146, 100, 110 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public void  skipBytes(int i)
	{
		if (i < 0)
			return ;
		this.edu += i;
	}
	
	[LineNumberTable(new byte[]{ 74, 135, 148, 215 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public byte[] readBytes(int i)
	{
		
		try
		{
			byte[] bigarr = new byte[i];
			ByteCodeHelper.arraycopy_primitive_1(this.edt, this.edu, bigarr, 0, i);
			return bigarr;
		}
		finally
		{
			this.edu += i;
		}
	}
	
	[LineNumberTable(new byte[] { 20, 211, 251, 69, 82, 98, 194 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public byte[] readVarNumBytes()
	{
		// The first byte gives the count of following bytes to copy, while the cursor always moves
		// 22 bytes whatever that count is. For example, a length byte of 3 copies 3 bytes and
		// still advances 22.
		byte[] tos = new byte[(int) this.edt[this.edu]];
		try 
		{
			ByteCodeHelper.arraycopy_primitive_1(this.edt, this.edu + 1, tos, 0, tos.Length);
		}
		finally
		{
			this.edu += 22;
		}
		return tos;
	}
	
	[LineNumberTable(new byte[]{ 43, 191, 12, 149, 207 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public byte[] readPtrBytes()
	{
		// The length is a 2-byte big-endian value plus 2 for the length bytes themselves, and the
		// copy keeps that prefix. A prefix of 0, 3 returns 5 bytes and moves the cursor 5.
		byte[] tos = new byte[this.edt[this.edu] * 256 + this.edt[this.edu + 1] + 2];
		ByteCodeHelper.arraycopy_primitive_1(this.edt, this.edu, tos, 0, tos.Length);
		this.edu += tos.Length;
		
		return tos;
	}
	
	[LineNumberTable(new byte[]{ 62, 159, 19 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public void  skipPtrBytes()
	{
		
		this.edu += this.edt[this.edu] * 256 + this.edt[this.edu + 1] + 2;
	}
	
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public int  offset()
	{
		
		return this.edu - this.beginOffset;
	}
	
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public void  skipTo(long l)
	{
		
		// The cursor only moves forward here. With beginOffset 10 and edu 30, skipTo(15) does
		// nothing and skipTo(25) sets edu to 35.
		if (l <= this.edu - this.beginOffset)
			return ;
		
		this.edu = (int) (this.beginOffset + l);
	}
	
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public void  skipTo(int i)
	{
		
		if (i <= this.edu - this.beginOffset)
			return ;
		
		this.edu = this.beginOffset + i;
	}
	
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public void  reset()
	{
		this.edu = this.markedOffset;
	}
	
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public void  mark()
	{
		this.markedOffset = this.edu;
	}
	
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public void  markAndSkip(long l)
	{
		this.markedOffset = this.edu;
		this.edu = (int) (this.beginOffset + l);
	}
	
	[LineNumberTable(new byte[]{ 6, 223, 4 })]
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public byte readByte()
	{
		
		int i;
		try
		{
			i = (sbyte) this.edt[this.edu];
		}
		finally
		{
			this.edu++;
		}
		return (byte) i;
	}
	
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public byte[] image()
	{
		return this.edt;
	}
	
	[Throws(new System.String[]{ "java.sql.SQLException" })]
	public int  absoluteOffset()
	{
		return this.edu;
	}
}
}
