/*
 * Writes and reads LOB data as one message on the marshaling engine, in either raw-byte or
 * two-byte-character form. A value longer than one chunk is sent as a 254 marker, then chunks each
 * led by a one-byte length, then a zero byte. A value that fits in one chunk is sent as one length
 * byte and its data. The readers use a small state machine that tells the two forms apart by the
 * first byte. They fill the caller's array and return the sum of the chunk lengths read.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4C8TTILobd : T4CTTIMsg
	{
		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright;

		/// <summary>
		/// States of the reading loops below; the loops use the literal values, and state 4 ends
		/// them.
		/// </summary>
		internal const int LOBD_STATE0 = 0;

		internal const int LOBD_STATE1 = 1;

		internal const int LOBD_STATE2 = 2;

		internal const int LOBD_STATE3 = 3;

		internal const int LOBD_STATE_EXIT = 4;

		/// <summary>
		/// Marker byte written before a chunked value; the readers compare the first byte with 254
		/// to choose chunked reading.
		/// </summary>
		internal const short TTCG_LNG = 254;

		/// <summary>
		/// Largest chunk; marshalLobData splits at 252 bytes, and the two-byte variant fits 84
		/// characters of three wire bytes each into it.
		/// </summary>
		internal const short LOBDATALENGTH = 252;

		internal static byte[] ucs2Char = new byte[2];

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";

		[LineNumberTable(new byte[]
		{
			69,
			235,
			162,
			24
		})]
		static T4C8TTILobd()
		{
			_Copyright = null;
		}

		[LineNumberTable(new byte[]
		{
			82,
			138,
			103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4C8TTILobd(T4CMAREngine mare)
			: base(14)
		{
			// Every method below reads or writes the stream through meg, so the engine must be in
			// place before any of them is called.
			setMarshalingEngine(mare);
		}

		[LineNumberTable(new byte[]
		{
			123,
			98,
			162,
			166,
			137,
			130,
			208,
			131,
			137,
			112,
			252,
			61,
			240,
			71,
			133,
			110,
			249,
			69,
			100,
			236,
			71
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal void marshalLobData(byte[] src, long srcOffset, long srcLength)
		{
			// Remembers whether the 254 marker was written, so the closing zero byte is written
			// only for chunked values.
			int chunked = 0;
			this.marshalTTCcode();
			// Example: srcLength 600 writes 254, chunks of 252 bytes at offsets 0 and 252, a last
			// chunk of 96 bytes at 504, then 0. Exactly 252 bytes is not chunked: one length byte
			// and the data, with no terminator.
			if (srcLength > 252L)
			{
				chunked = 1;
				this.meg.marshalUB1(254);
			}
			long chunk;
			for (chunk = 0L; srcLength > 252L; chunk += 1L)
			{
				this.meg.marshalUB1(252);
				// Chunk n starts at srcOffset + n * 252; the sum is cast to int, so offsets must
				// stay within int range.
				this.meg.marshalB1Array(src, (int)(srcOffset + chunk * 252L), 252);
				srcLength -= 252L;
			}
			if (srcLength > 0L)
			{
				this.meg.marshalUB1((short)srcLength);
				this.meg.marshalB1Array(src, (int)(srcOffset + chunk * 252L), (int)srcLength);
			}
			if (chunked == 1)
			{
				this.meg.marshalUB1(0);
			}
		}

		[LineNumberTable(new byte[]
		{
			161,
			18,
			99,
			99,
			162,
			162,
			135,
			251,
			69,
			236,
			69,
			104,
			228,
			70,
			130,
			226,
			72,
			144,
			101,
			130,
			229,
			73,
			172,
			100,
			231,
			69,
			130,
			229,
			73,
			176,
			165,
			229,
			69,
			130,
			165,
			229,
			75
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal long unmarshalLobData(byte[] byArray)
		{
			long totalLength = 0L;
			long offset = 0L;
			int chunkLength = 0;
			int state = 0;
			// State 0 reads the first length byte. State 1 reads a single unchunked value and
			// stops. States 2 and 3 read chunk lengths and data until a zero length arrives.
			while (state != 4)
			{
				switch (state)
				{
					case 0:
						chunkLength = this.meg.unmarshalUB1();
						state = ((chunkLength != 254) ? 1 : 2);
						break;

					case 1:
						this.meg.getNBytes(byArray, (int)offset, chunkLength);
						totalLength += (long)chunkLength;
						state = 4;
						break;

					case 2:
						chunkLength = this.meg.unmarshalUB1();
						// A zero length is the terminator that the writer appends after the last
						// chunk.
						state = ((chunkLength <= 0) ? 4 : 3);
						break;

					case 3:
						// Chunks go one after another into byArray, which must be large enough for
						// the whole value.
						this.meg.getNBytes(byArray, (int)offset, chunkLength);
						totalLength += (long)chunkLength;
						offset += (long)chunkLength;
						state = 2;
						break;
				}
			}
			return totalLength;
		}

		[LineNumberTable(new byte[]
		{
			161,
			177,
			99,
			99,
			98,
			98,
			162,
			162,
			135,
			251,
			69,
			236,
			69,
			104,
			228,
			70,
			130,
			226,
			72,
			136,
			15,
			238,
			69,
			101,
			130,
			229,
			73,
			172,
			100,
			231,
			69,
			130,
			229,
			74,
			136,
			15,
			238,
			70,
			229,
			69,
			130,
			165,
			229,
			74
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal long unmarshalClobUB2(byte[] byArray)
		{
			long totalLength = 0L;
			long offset = 0L;
			int chunkLength = 0;
			int state = 0;
			int consumed;
			while (state != 4)
			{
				switch (state)
				{
					case 0:
						chunkLength = this.meg.unmarshalUB1();
						state = ((chunkLength != 254) ? 1 : 2);
						break;

					case 1:
						consumed = 0;
						while (consumed < chunkLength)
						{
							// Each call writes two bytes at offset; its return value counts toward
							// chunkLength, so the loop ends once the chunk's wire length has been
							// read.
							consumed += this.meg.unmarshalUCS2(byArray, offset);
							offset += 2L;
						}
						// The total is the sum of wire chunk lengths, not the number of bytes
						// written into byArray.
						totalLength += (long)chunkLength;
						state = 4;
						break;

					case 2:
						chunkLength = this.meg.unmarshalUB1();
						state = ((chunkLength <= 0) ? 4 : 3);
						break;

					case 3:
						consumed = 0;
						while (consumed < chunkLength)
						{
							consumed += this.meg.unmarshalUCS2(byArray, offset);
							offset += 2L;
						}
						totalLength += (long)chunkLength;
						state = 2;
						break;
				}
			}
			return totalLength;
		}

		[LineNumberTable(new byte[]
		{
			160,
			141,
			98,
			130,
			166,
			134,
			130,
			240,
			70,
			131,
			198,
			240,
			69,
			199,
			172,
			253,
			57,
			230,
			55,
			240,
			86,
			197,
			134,
			239,
			69,
			201,
			172,
			254,
			57,
			232,
			78,
			100,
			236,
			71
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		internal void marshalLobDataUB2(byte[] src, long srcOffset, long srcLength)
		{
			int chunked = 0;
			this.marshalTTCcode();
			// Here srcLength counts two-byte characters, and each is sent as a length byte 2 plus
			// the two bytes; 84 characters fill 252 wire bytes.
			if (srcLength > 84L)
			{
				chunked = 1;
				this.meg.marshalUB1(254);
			}
			long chunk;
			for (chunk = 0L; srcLength > 84L; chunk += 1L)
			{
				this.meg.marshalUB1(252);
				for (int i = 0; i < 84; i++)
				{
					this.meg.marshalUB1(2);
					// Each full chunk takes 168 source bytes, so character i of chunk n is at
					// srcOffset + n * 168 + i * 2.
					this.meg.marshalB1Array(src, (int)(srcOffset + chunk * 168L + i * 2), 2);
				}
				srcLength -= 84L;
			}
			if (srcLength > 0L)
			{
				// Example: 10 remaining characters are announced as 30 wire bytes.
				long encodedLength = srcLength * 3L;
				this.meg.marshalUB1((short)encodedLength);
				for (int i = 0; i < srcLength; i++)
				{
					this.meg.marshalUB1(2);
					this.meg.marshalB1Array(src, (int)(srcOffset + chunk * 168L + i * 2), 2);
				}
			}
			if (chunked == 1)
			{
				this.meg.marshalUB1(0);
			}
		}
	}
}
