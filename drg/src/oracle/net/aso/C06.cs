/*
 * Implements the RC4 stream cipher. b runs the key schedule over a 256-byte permutation. a XORs
 * input with the keystream and stores both indices back in fields, so consecutive calls continue
 * one stream. Call b before a. Calling b again restarts the stream.
 */
using global::System;
using global::System.Runtime.CompilerServices;
using global::IKVM.Attributes;
using global::IKVM.Runtime;

namespace oracle.net.aso
{
	[ModifiersAttribute(Modifiers.Super)]
	[SourceFileAttribute("C06")]
	internal sealed class C06 : global::java.lang.Object
	{
		private int indexI;
		[ModifiersAttribute(Modifiers.Private | Modifiers.Final)]
		private C11 owner;
		private int indexJ;
		private byte[] state;
		[ModifiersAttribute(Modifiers.Private | Modifiers.Final)]
		private char stateSize;
		public byte[] a(byte[] input, int length)
		{
			byte[] output = new byte[length];
			int x = indexI;
			int y = indexJ;
			for (int n = 0; n < length; n++)
			{
				// Indices wrap with & 255, so negative sbyte reads still land in range: sx = -1,
				// sy = 2 picks state[1].
				x = x + 1 & 255;
				int sx = (sbyte)state[x];
				y = y + sx & 255;
				int sy = (sbyte)state[y];
				state[x] = (byte)sy;
				state[y] = (byte)sx;
				output[n] = (byte)(input[n] ^ state[sx + sy & 255]);
			}
			indexI = x;
			indexJ = y;
			return output;
		}
		public void b(byte[] key, int keyLength)
		{
			for (int n = 0; n < 256; n++)
			{
				state[n] = (byte)n;
			}
			indexI = indexJ = 0;
			int j = 0;
			int keyPos = 0;
			for (int n = 0; n < 256; n++)
			{
				int s = (sbyte)state[n];
				// Key bytes repeat cyclically: a 5-byte key is read at positions 0 to 4, then 0 to
				// 4 again.
				if (keyPos == keyLength)
				{
					keyPos = 0;
				}
				j = j + s + (sbyte)key[keyPos] & 255;
				state[n] = state[j];
				state[j] = (byte)s;
				keyPos++;
			}
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		public C06(C11 x)
		{
			owner = x;
			stateSize = '\u0100';
			state = new byte[256];
		}
	}
}
