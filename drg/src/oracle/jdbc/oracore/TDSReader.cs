/*
 * Walks a byte buffer with one cursor, decoding big-endian values and checking expected marker
 * bytes, while queueing patches to revisit later in first-in, first-out order. Positions come in
 * two frames: offset, skip_to and patch positions are relative to beginIndex, while absoluteOffset
 * reports the cursor's position in the whole array. Each read advances the cursor in a finally
 * block, so a read that throws still moves it.
 */
using System;
using System.Runtime.CompilerServices;
using java.lang;
using java.sql;
using java.util;
using oracle.jdbc.driver;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.oracore
{
	public class TDSReader : java.lang.Object
	{
		[LineNumberTable(new byte[]
		{
			159, 186, 200, 103, 103, 104, 135, 103,
			104, 104
		})]
		internal TDSReader(byte[] tdsBytes, long beginIndex)
		{
			// The buffer is stored by reference and tds() hands back that same array. beginIndex
			// is truncated to int, and both the start and the cursor begin there.
			this.nullOffset = 0;
			this.ldsOffset = 0;
			this.fixedDataSize = 0L;
			this.patches = null;
			this.edr = tdsBytes;
			this.beginIndex = (int)beginIndex;
			this.index = (int)beginIndex;
		}

		[LineNumberTable(new byte[]
		{
			111, byte.MaxValue, 71, 71
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual long readLong()
		{
			try
			{
				// Combines four bytes most-significant first, so bytes 00 00 01 02 give 1*256 + 2
				// = 258. The sum is computed in int before it is widened to long.
				return ((this.edr[this.index] * 256 + this.edr[this.index + 1]) * 256 + this.edr[this.index + 2]) * 256 + this.edr[this.index + 3];
			}
			finally
			{
				this.index += 4;
			}
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual long offset()
		{
			return (long)(this.index - this.beginIndex);
		}

		[LineNumberTable(new byte[]
		{
			159, 122, 68, 112, 240, 71, 81, 98, 
			98
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void checkNextByte(byte b)
		{
			try
			{
				// A mismatch raises SQLException code 47 through DatabaseError, yet the finally
				// block still consumes the byte.
				if ((sbyte)b != (sbyte)this.edr[this.index])
				{
					DatabaseError.throwSqlException(47, "parseTDS");
				}
			}
			finally
			{
				this.index++;
			}
		}

		[LineNumberTable(new byte[]
		{
			51, byte.MaxValue, 4, 70
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual byte readByte()
		{
			int num;
			try
			{
				num = (sbyte)this.edr[this.index];
			}
			finally
			{
				this.index++;
			}
			return (byte)num;
		}

		[LineNumberTable(new byte[]
		{
			18, 110
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void skipBytes(int N)
		{
			this.index += N;
		}

		[LineNumberTable(new byte[]
		{
			90, byte.MaxValue, 27, 70
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual short readShort()
		{
			short result;
			try
			{
				// Reads two bytes big-endian and narrows them to short: FF FE gives 65534, which
				// becomes -2.
				result = (short)(this.edr[this.index] * 256 + this.edr[this.index + 1]);
			}
			finally
			{
				this.index += 2;
			}
			return result;
		}

		internal virtual void skip_to(long size)
		{
			// Relative to beginIndex, not absolute: with beginIndex 10, skip_to(5) puts the cursor
			// at 15.
			this.index = this.beginIndex + (int)size;
		}

		internal virtual bool isJavaObject(int version, byte flags)
		{
			// Needs version 3 or later and the KOPT_JAVA_OBJECT bit (2) set; any older version
			// yields false.
			return version >= 3 && (flags & 2) != 0;
		}

		internal virtual bool isFinalType(int version, byte flags)
		{
			// Final means the KOPT_NONE_FINAL_TYPE bit (1) is clear, and this holds only from
			// version 3; older versions report not final.
			return version >= 3 && (flags & 1) == 0;
		}

		[LineNumberTable(new byte[]
		{
			160, 110, 130, 136, 142, 145, 204
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual TDSPatch getNextPatch()
		{
			TDSPatch result = null;
			// Returns null when no patch was ever added or all have been taken; otherwise it
			// removes and returns the oldest one.
			if (this.patches != null && this.patches.size() > 0)
			{
				result = (TDSPatch)this.patches.firstElement();
				this.patches.removeElementAt(0);
			}
			return result;
		}

		[LineNumberTable(new byte[]
		{
			160, 94, 135, 115, 172, 135
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual long moveToPatchPos(TDSPatch pi)
		{
			long position = pi.getPosition();
			// A target exactly at the end of the buffer passes this check; only a point past the
			// end raises code 47.
			if ((long)this.beginIndex + position > (long)this.edr.Length)
			{
				DatabaseError.throwSqlException(47, "parseTDS");
			}
			this.skip_to(position);
			return position;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual byte[] tds()
		{
			return this.edr;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual long absoluteOffset()
		{
			return (long)this.index;
		}

		[LineNumberTable(new byte[]
		{
			160, 81, 111
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void addSimplePatch(long offset, OracleType adtData)
		{
			this.addPatch(new TDSPatch(1, adtData, offset, 0));
		}

		[LineNumberTable(new byte[]
		{
			70, byte.MaxValue, 4, 70
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual int readUnsignedByte()
		{
			try
			{
				return this.edr[this.index];
			}
			finally
			{
				this.index++;
			}
		}

		[LineNumberTable(new byte[]
		{
			159, 96, 68, 111
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void addNormalPatch(long offset, byte posAdj, OracleType adtData)
		{
			// The sbyte cast sign-extends the adjustment, so a posAdj byte of 0xFF is stored as -1
			// rather than 255.
			this.addPatch(new TDSPatch(0, adtData, offset, (int)(sbyte)posAdj));
		}

		[LineNumberTable(new byte[]
		{
			160, 86, 104, 140, 108
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual void addPatch(TDSPatch tp)
		{
			if (this.patches == null)
			{
				this.patches = new Vector(5);
			}
			this.patches.addElement(tp);
		}

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		internal const int KOPT_NONE_FINAL_TYPE = 1;

		internal const int KOPT_JAVA_OBJECT = 2;

		internal int nullOffset;

		internal int ldsOffset;

		internal long fixedDataSize;

		internal Vector patches;

		internal byte[] edr;

		internal int beginIndex;

		internal int index;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
	}
}
