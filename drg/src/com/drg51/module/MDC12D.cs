/*
 * Holds eight boolean flags and two byte index slots, read and written through plain getters and
 * setters; the only logic is the constructor's starting state. Every flag starts false, and each
 * index slot holds byte.MaxValue until its setter is called.
 */
using System;
using System.Runtime.CompilerServices;

using IKVM.Attributes;
using IKVM.Runtime;

using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
	[SourceFile("MDC12.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class MDC12D : java.lang.Object
	{
		/// <summary>
		/// This and the five fields after it are procedure flags, each false until its setter
		/// stores true.
		/// </summary>
		private bool procAx12PBX;

		private bool procAx99PBX;

		private bool procAx99PCX;

		private bool procAx99PDX;

		private bool procAx99PEX;

		private bool procAx99PFX;

		/// <summary>
		/// Two sdx flags; each pairs with the numSdx slot of the same suffix below, but the flag
		/// and the slot are set by separate calls.
		/// </summary>
		private bool sdxAx99BX;

		private bool sdxAx99CX;

		/// <summary>
		/// The setters take any byte with no range check, and reading a slot before its setter runs
		/// gives byte.MaxValue (255).
		/// </summary>
		private byte numSdxAx99BX;

		private byte numSdxAx99CX;

		public bool isSdxAx99BX()
		{
			return sdxAx99BX;
		}

		public void setSdxAx99BX(bool value)
		{
			sdxAx99BX = value;
		}

		public void setNumSdxAx99BX(byte value)
		{
			numSdxAx99BX = value;
		}

		public bool isSdxAx99CX()
		{
			return sdxAx99CX;
		}

		public void setSdxAx99CX(bool value)
		{
			sdxAx99CX = value;
		}

		public void setNumSdxAx99CX(byte value)
		{
			numSdxAx99CX = value;
		}

		public bool isProcAx12PBX()
		{
			return procAx12PBX;
		}

		public void setProcAx12PBX(bool value)
		{
			procAx12PBX = value;
		}

		public bool isProcAx99PBX()
		{
			return procAx99PBX;
		}

		public void setProcAx99PBX(bool value)
		{
			procAx99PBX = value;
		}

		public bool isProcAx99PCX()
		{
			return procAx99PCX;
		}

		public void setProcAx99PCX(bool value)
		{
			procAx99PCX = value;
		}

		public bool isProcAx99PDX()
		{
			return procAx99PDX;
		}

		public void setProcAx99PDX(bool value)
		{
			procAx99PDX = value;
		}

		public bool isProcAx99PEX()
		{
			return procAx99PEX;
		}

		public void setProcAx99PEX(bool value)
		{
			procAx99PEX = value;
		}

		public bool isProcAx99PFX()
		{
			return procAx99PFX;
		}

		public void setProcAx99PFX(bool value)
		{
			procAx99PFX = value;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159, 155, 104, 103, 103, 103, 103, 103, 135, 103,
			103, 103, 231, 53
		})]
		internal MDC12D()
		{
			procAx12PBX = false;
			procAx99PBX = false;
			procAx99PCX = false;
			procAx99PDX = false;
			procAx99PEX = false;
			procAx99PFX = false;
			sdxAx99BX = false;
			sdxAx99CX = false;
			// The slots start at byte.MaxValue rather than 0, so an unset slot can be told apart
			// from a stored index of 0.
			numSdxAx99BX = byte.MaxValue;
			numSdxAx99CX = byte.MaxValue;
		}

		public byte getNumSdxAx99BX()
		{
			return numSdxAx99BX;
		}

		public byte getNumSdxAx99CX()
		{
			return numSdxAx99CX;
		}
	}
}
