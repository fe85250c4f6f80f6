/*
 * Holds the procedure flags, secondary-diagnosis flags and secondary-diagnosis row indexes that
 * MDC1.initSdx and initProc fill and innerProcess reads. One instance is created for each
 * processed record, and its state is reached only through the accessors below.
 */
namespace com.drg51.module
{
	using System.Runtime.CompilerServices;
	using IKVM.Attributes;
	
	using Modifiers = IKVM.Attributes.Modifiers;

	[Modifiers(Modifiers.Super)]
	[SourceFile("MDC1.java")]
	internal sealed class MDC1D : java.lang.Object
	{
		/// <summary>
		/// Procedure flags, each set true by initProc when any procedure row matches its pattern;
		/// 1PJ is matched on the pdc, the others on the AX.
		/// </summary>
		private bool proPdc1PJ;
		private bool procAx1PBX;
		private bool procAx99PBX;
		private bool procAx99PCX;
		private bool procAx99PDX;
		private bool procAx99PEX;
		private bool procAx99PFX;
		/// <summary>
		/// Set by initSdx on the first secondary-diagnosis row whose AX matches; the shown code
		/// only ever sets these to true.
		/// </summary>
		private bool sdxAx99BX;
		private bool sdxAx99CX;
		/// <summary>
		/// Real index of that first matching row, which innerProcess later passes to
		/// Condition.setSdxUsed.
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

		public bool isProcAx1PBX()
		{
			return procAx1PBX;
		}

		public void setProcAx1PBX(bool value)
		{
			procAx1PBX = value;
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

		public bool isProPdc1PJ()
		{
			return proPdc1PJ;
		}

		public void setProPdc1PJ(bool value)
		{
			proPdc1PJ = value;
		}

		[LineNumberTable(new byte[]{159, 155, 104, 103, 103, 103, 103, 103, 103, 135, 103, 103, 103, 231, 52})]
		internal MDC1D()
		{
			proPdc1PJ = false;
			procAx1PBX = false;
			procAx99PBX = false;
			procAx99PCX = false;
			procAx99PDX = false;
			procAx99PEX = false;
			procAx99PFX = false;
			sdxAx99BX = false;
			sdxAx99CX = false;
			// unchecked((byte)(-1)) stores 255 as the starting value, and the getter returns it
			// unchanged if no row matched.
			numSdxAx99BX = unchecked((byte)(-1));
			numSdxAx99CX = unchecked((byte)(-1));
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
