/*
 * Holds the per-record findings that MDC11.initSdx and initProc gather and MDC11.innerProcess
 * reads. These are seven procedure AX flags, two secondary diagnosis AX flags and, for each of
 * those two, the byte index of the first diagnosis that matched. One instance is created, filled
 * and read within a single innerProcess call.
 */
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg51.module
{
	[Modifiers(Modifiers.Super)]
	[SourceFile("MDC11.java")]
	internal sealed class MDC11D : java.lang.Object
	{
		private bool procAx11PBX;

		private bool procAx11PCX;

		private bool procAx99PBX;

		private bool procAx99PCX;

		private bool procAx99PDX;

		private bool procAx99PEX;

		private bool procAx99PFX;

		/// <summary>
		/// Set by initSdx at the first secondary diagnosis with this AX code; once it is true, the
		/// index beside it no longer changes.
		/// </summary>
		private bool sdxAx99BX;

		private bool sdxAx99CX;

		/// <summary>
		/// getRealIndex of the first matching diagnosis. It holds 255 until set, and innerProcess
		/// reads it only when the matching flag is true.
		/// </summary>
		private byte numSdxAx99BX;

		private byte numSdxAx99CX;

		public bool isSdxAx99BX()
		{
			return this.sdxAx99BX;
		}

		public void setSdxAx99BX(bool value)
		{
			this.sdxAx99BX = value;
		}

		public void setNumSdxAx99BX(byte value)
		{
			this.numSdxAx99BX = value;
		}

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
			this.numSdxAx99CX = value;
		}

		public bool isProcAx11PBX()
		{
			return this.procAx11PBX;
		}

		public void setProcAx11PBX(bool value)
		{
			this.procAx11PBX = value;
		}

		public bool isProcAx11PCX()
		{
			return this.procAx11PCX;
		}

		public void setProcAx11PCX(bool value)
		{
			this.procAx11PCX = value;
		}

		public bool isProcAx99PBX()
		{
			return this.procAx99PBX;
		}

		public void setProcAx99PBX(bool value)
		{
			this.procAx99PBX = value;
		}

		public bool isProcAx99PCX()
		{
			return this.procAx99PCX;
		}

		public void setProcAx99PCX(bool value)
		{
			this.procAx99PCX = value;
		}

		public bool isProcAx99PDX()
		{
			return this.procAx99PDX;
		}

		public void setProcAx99PDX(bool value)
		{
			this.procAx99PDX = value;
		}

		public bool isProcAx99PEX()
		{
			return this.procAx99PEX;
		}

		public void setProcAx99PEX(bool value)
		{
			this.procAx99PEX = value;
		}

		public bool isProcAx99PFX()
		{
			return this.procAx99PFX;
		}

		public void setProcAx99PFX(bool value)
		{
			this.procAx99PFX = value;
		}

		[LineNumberTable(new byte[]
		{
			159, 155, 104, 103, 103, 103, 103, 103, 103, 
			135, 103, 103, 103, 231, 52
		})]
		internal MDC11D()
		{
			// All flags start false, so a record with null or empty lists fails every flag check
			// in innerProcess.
			this.procAx11PBX = (this.procAx11PCX = (this.procAx99PBX = (this.procAx99PCX = (this.procAx99PDX = (this.procAx99PEX = (this.procAx99PFX = (this.sdxAx99BX = (this.sdxAx99CX = false))))))));
			// 255, the byte maximum, stays until initSdx records a real index.
			this.numSdxAx99BX = (this.numSdxAx99CX = 255);
		}

		public byte getNumSdxAx99BX()
		{
			return this.numSdxAx99BX;
		}

		public byte getNumSdxAx99CX()
		{
			return this.numSdxAx99CX;
		}
	}
}
