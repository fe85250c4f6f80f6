/*
 * Holds the flags MDC7 derives for one record: one boolean per Ax code it checks, plus the
 * position of the first diagnosis matching 99BX and 99CX. MDC7 creates one per call, fills it
 * through initSdx and initProc, and only then reads it.
 */
using System;
using IKVM.Runtime;
using IKVM.Attributes;
using java.lang;
namespace com.drg51.module
{
	[Modifiers(Modifiers.Super), SourceFile("MDC7.java")]
	internal sealed class MDC7D : java.lang.Object
	{
		/// <summary>
		/// These seven procedure flags are set once any procedure's Ax matches the code in their
		/// name, and MDC7 only ever sets them to true.
		/// </summary>
		private bool procAx7PBX;
		private bool procAx7PDX;
		private bool procAx99PBX;
		private bool procAx99PCX;
		private bool procAx99PDX;
		private bool procAx99PEX;
		private bool procAx99PFX;
		private bool sdxAx99BX;
		private bool sdxAx99CX;
		/// <summary>
		/// MDC7 reads these only after the matching sdx flag is true, so the initial 255 is never
		/// passed on.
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
			// Widening to int and narrowing back leaves the byte value unchanged.
			int number = value;
			numSdxAx99BX = (byte)number;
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
			int number = value;
			numSdxAx99CX = (byte)number;
		}
		public bool isProcAx7PBX()
		{
			return procAx7PBX;
		}
		public void setProcAx7PBX(bool value)
		{
			procAx7PBX = value;
		}
		public bool isProcAx7PDX()
		{
			return procAx7PDX;
		}
		public void setProcAx7PDX(bool value)
		{
			procAx7PDX = value;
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
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159,
			155,
			104,
			103,
			103,
			103,
			103,
			103,
			103,
			135,
			103,
			103,
			103,
			231,
			52
		})]
		internal MDC7D()
		{
			procAx7PBX = false;
			procAx7PDX = false;
			procAx99PBX = false;
			procAx99PCX = false;
			procAx99PDX = false;
			procAx99PEX = false;
			procAx99PFX = false;
			sdxAx99BX = false;
			sdxAx99CX = false;
			// unchecked((byte)(-1)) stores 255, the value held until initSdx records a position.
			numSdxAx99BX = unchecked((byte)(-1));
			numSdxAx99CX = unchecked((byte)(-1));
		}
		public byte getNumSdxAx99BX()
		{
			return (byte)numSdxAx99BX;
		}
		public byte getNumSdxAx99CX()
		{
			return (byte)numSdxAx99CX;
		}
	}
}
