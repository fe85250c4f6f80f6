/*
 * Holds the per-record flags that MDC6 gathers from secondary diagnoses and procedures, plus the
 * real indexes of the first 99BX and 99CX secondary diagnoses. innerProcess creates a fresh
 * instance for each record. initSdx and initProc fill it, and the ranking stages then read it.
 */
using System;
namespace com.drg51.module
{
	[global::IKVM.Attributes.SourceFile("MDC6.java")]
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	internal sealed class MDC6D : global::java.lang.Object
	{
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[]
		{
			159,
			155,
			104,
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
			53
		})]
		internal MDC6D()
		{
			this.procAx6PBX = false;
			this.procAx99PBX = false;
			this.procAx99PCX = false;
			this.procAx99PDX = false;
			this.procAx99PEX = false;
			this.procAx99PFX = false;
			this.sdxAx99BX = false;
			this.sdxAx99CX = false;
			// -1 marks an index that was never set; through the byte getters it reads back as 255.
			this.numSdxAx99BX = unchecked((sbyte)-1);
			this.numSdxAx99CX = unchecked((sbyte)-1);
		}
		public bool isSdxAx99BX()
		{
			return this.sdxAx99BX;
		}
		public void setSdxAx99BX(bool flag)
		{
			this.sdxAx99BX = flag;
		}
		/// <summary>
		/// The byte is stored as a signed byte and converted back by the getter, so values
		/// round-trip. For example, 200 is stored as -56 and returned as 200.
		/// </summary>
		public void setNumSdxAx99BX(byte i)
		{
			int num = (int)((sbyte)i);
			this.numSdxAx99BX = (sbyte)num;
		}
		public byte getNumSdxAx99BX()
		{
			return (byte)this.numSdxAx99BX;
		}
		public bool isSdxAx99CX()
		{
			return this.sdxAx99CX;
		}
		public void setSdxAx99CX(bool flag)
		{
			this.sdxAx99CX = flag;
		}
		public void setNumSdxAx99CX(byte i)
		{
			int num = (int)((sbyte)i);
			this.numSdxAx99CX = (sbyte)num;
		}
		public byte getNumSdxAx99CX()
		{
			return (byte)this.numSdxAx99CX;
		}
		public bool isProcAx6PBX()
		{
			return this.procAx6PBX;
		}
		public void setProcAx6PBX(bool flag)
		{
			this.procAx6PBX = flag;
		}
		public bool isProcAx99PBX()
		{
			return this.procAx99PBX;
		}
		public void setProcAx99PBX(bool flag)
		{
			this.procAx99PBX = flag;
		}
		public bool isProcAx99PCX()
		{
			return this.procAx99PCX;
		}
		public void setProcAx99PCX(bool flag)
		{
			this.procAx99PCX = flag;
		}
		public bool isProcAx99PDX()
		{
			return this.procAx99PDX;
		}
		public void setProcAx99PDX(bool flag)
		{
			this.procAx99PDX = flag;
		}
		public bool isProcAx99PEX()
		{
			return this.procAx99PEX;
		}
		public void setProcAx99PEX(bool flag)
		{
			this.procAx99PEX = flag;
		}
		public bool isProcAx99PFX()
		{
			return this.procAx99PFX;
		}
		public void setProcAx99PFX(bool flag)
		{
			this.procAx99PFX = flag;
		}
		/// <summary>
		/// The six procedure flags are written only by initProc, while the secondary flags and the
		/// two indexes are written only by initSdx.
		/// </summary>
		private bool procAx6PBX;
		private bool procAx99PBX;
		private bool procAx99PCX;
		private bool procAx99PDX;
		private bool procAx99PEX;
		private bool procAx99PFX;
		private bool sdxAx99BX;
		private bool sdxAx99CX;
		private sbyte numSdxAx99BX;
		private sbyte numSdxAx99CX;
	}
}
