/*
 * Holds three independent boolean flags and one byte count with get and set accessors; nothing
 * here links the flags to each other or to the count.
 */
using System;
using System.Runtime.CompilerServices;
using ikvm.@internal;
using IKVM.Attributes;
namespace com.drg51.module
{
	[Modifiers(Modifiers.Super)]
	[SourceFile("MDC28.java")]
	internal sealed class MDC28D : java.lang.Object
	{
		private bool procAx28PBX;

		private bool procAx99PFX;

		private bool sdxAx99CX;

		private byte numSdxAx99CX;

		public bool isSdxAx99CX()
		{
			return this.sdxAx99CX;
		}

		public void setSdxAx99CX(bool value)
		{
			this.sdxAx99CX = value;
		}

		public void setNumSdxAx99CX(byte value)
		{
			// In unchecked arithmetic the sbyte cast keeps the bit pattern, so 200 becomes -56 and
			// is stored back as 200.
			int num = (int)((sbyte)value);
			this.numSdxAx99CX = (byte)num;
		}

		public bool isProcAx28PBX()
		{
			return this.procAx28PBX;
		}

		public void setProcAx28PBX(bool value)
		{
			this.procAx28PBX = value;
		}

		public bool isProcAx99PFX()
		{
			return this.procAx99PFX;
		}

		public void setProcAx99PFX(bool value)
		{
			this.procAx99PFX = value;
		}

		[LineNumberTable(new byte[] { 159, 151, 104, 103, 135, 103, 231, 59 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal MDC28D()
		{
			this.procAx28PBX = false;
			this.procAx99PFX = false;
			this.sdxAx99CX = false;
			// The count starts at 255 rather than 0, so a count that was never set reads as 255.
			this.numSdxAx99CX = byte.MaxValue;
		}

		public byte getNumSdxAx99CX()
		{
			return (byte)((sbyte)this.numSdxAx99CX);
		}
	}
}
