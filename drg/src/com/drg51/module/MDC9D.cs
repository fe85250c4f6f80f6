/*
 * Holds the per-record flags that MDC9's three scans set and innerProcess reads, along with the
 * positions of the secondary diagnoses behind three of those flags. The constructor clears every
 * flag and sets each position to 255 (unchecked -1 as a byte), so a position means something only
 * when its flag is true. The scans set each flag at most once, on its first match, and
 * innerProcess creates a new instance per call, so one instance describes exactly one record.
 */
using com.drg5.model.util;
namespace com.drg51.module
{
	using ImplementsAttribute = IKVM.Attributes.ImplementsAttribute;
	using LineNumberTableAttribute = IKVM.Attributes.LineNumberTableAttribute;
	using Modifiers = IKVM.Attributes.Modifiers;
	using ModifiersAttribute = IKVM.Attributes.ModifiersAttribute;
	using MethodImpl = System.Runtime.CompilerServices.MethodImplAttribute;
	using MethodImplOptions = System.Runtime.CompilerServices.MethodImplOptions;
	using SourceFileAttribute = IKVM.Attributes.SourceFileAttribute;

	[SourceFileAttribute("MDC9.java"), ModifiersAttribute(Modifiers.Super)]
	internal sealed class MDC9D : java.lang.Object
	{
		private bool procPdc9Pb;
		private bool procPdc9Pc;
		private bool procAx9Pcx;
		private bool procAx9Pbx;
		private bool procAx9Pdx;
		private bool procAx9Pex;
		private bool procAx9Pfx;
		private bool procAx99Pbx;
		private bool procAx99Pcx;
		private bool procAx99Pdx;
		private bool procAx99Pex;
		private bool procAx99Pfx;
		/// <summary>
		/// Backs isSdxPdc9E and setSdxPdc9E.
		/// </summary>
		private bool mdc9E;
		private bool sdxAx99Bx;
		private bool sdxAx99Cx;
		/// <summary>
		/// Holds the position in the getManSdx array of the first 9E secondary, taken from the loop
		/// counter; the other two index fields hold getRealIndex values instead.
		/// </summary>
		private byte numSdxPdc9E;
		private byte numSdxAx99BX;
		private byte numSdxAx99CX;

		public bool isSdxPdc9E()
		{
			return this.mdc9E;
		}
		public void setSdxPdc9E(bool value)
		{
			this.mdc9E = value;
		}
		public void setNumSdxPdc9E(byte value)
		{
			this.numSdxPdc9E = (byte)value;
		}
		public bool isSdxAx99BX()
		{
			return this.sdxAx99Bx;
		}
		public void setSdxAx99BX(bool value)
		{
			this.sdxAx99Bx = value;
		}
		public void setNumSdxAx99BX(byte value)
		{
			this.numSdxAx99BX = (byte)value;
		}
		public bool isSdxAx99CX()
		{
			return this.sdxAx99Cx;
		}
		public void setSdxAx99CX(bool value)
		{
			this.sdxAx99Cx = value;
		}
		public void setNumSdxAx99CX(byte value)
		{
			this.numSdxAx99CX = (byte)value;
		}
		public bool isProcPdc9PB()
		{
			return this.procPdc9Pb;
		}
		public void setProcPdc9PB(bool value)
		{
			this.procPdc9Pb = value;
		}
		public bool isProcPdc9PC()
		{
			return this.procPdc9Pc;
		}
		public void setProcPdc9PC(bool value)
		{
			this.procPdc9Pc = value;
		}
		public bool isProcAx9PCX()
		{
			return this.procAx9Pcx;
		}
		public void setProcAx9PCX(bool value)
		{
			this.procAx9Pcx = value;
		}
		public bool isProcAx9PBX()
		{
			return this.procAx9Pbx;
		}
		public void setProcAx9PBX(bool value)
		{
			this.procAx9Pbx = value;
		}
		public bool isProcAx9PDX()
		{
			return this.procAx9Pdx;
		}
		public void setProcAx9PDX(bool value)
		{
			this.procAx9Pdx = value;
		}
		public bool isProcAx9PEX()
		{
			return this.procAx9Pex;
		}
		public void setProcAx9PEX(bool value)
		{
			this.procAx9Pex = value;
		}
		public bool isProcAx9PFX()
		{
			return this.procAx9Pfx;
		}
		public void setProcAx9PFX(bool value)
		{
			this.procAx9Pfx = value;
		}
		public bool isProcAx99PBX()
		{
			return this.procAx99Pbx;
		}
		public void setProcAx99PBX(bool value)
		{
			this.procAx99Pbx = value;
		}
		public bool isProcAx99PCX()
		{
			return this.procAx99Pcx;
		}
		public void setProcAx99PCX(bool value)
		{
			this.procAx99Pcx = value;
		}
		public bool isProcAx99PDX()
		{
			return this.procAx99Pdx;
		}
		public void setProcAx99PDX(bool value)
		{
			this.procAx99Pdx = value;
		}
		public bool isProcAx99PEX()
		{
			return this.procAx99Pex;
		}
		public void setProcAx99PEX(bool value)
		{
			this.procAx99Pex = value;
		}
		public bool isProcAx99PFX()
		{
			return this.procAx99Pfx;
		}
		public void setProcAx99PFX(bool value)
		{
			this.procAx99Pfx = value;
		}

		/// <summary>
		/// The index bytes are set explicitly to 255 because their default would be 0, which is a
		/// valid array position.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[] {
		159, 152, 104, 103, 103, 103, 103, 103, 103, 103, 103, 103, 103, 103, 135, 103, 103, 103, 103, 103, 231, 45
	})]
		internal MDC9D()
		{
			this.procPdc9Pb = (this.procPdc9Pc = (this.procAx9Pcx = (this.procAx9Pbx = (this.procAx9Pdx = (this.procAx9Pex = (this.procAx9Pfx = (this.procAx99Pbx = (this.procAx99Pcx = (this.procAx99Pdx = (this.procAx99Pex = (this.procAx99Pfx = (this.mdc9E = (this.sdxAx99Bx = (this.sdxAx99Cx = false))))))))))))));
			this.numSdxPdc9E = (this.numSdxAx99BX = (this.numSdxAx99CX = unchecked((byte)(-1))));
		}

		/// <summary>
		/// Returns 255 when no 9E secondary was found; innerProcess reads it only on paths where
		/// isSdxPdc9E is true.
		/// </summary>
		public byte getNumSdxPdc9E()
		{
			return (byte)this.numSdxPdc9E;
		}

		/// <summary>
		/// Read only together with a true isSdxAx99BX, in the 9E fallback.
		/// </summary>
		public byte getNumSdxAx99BX()
		{
			return (byte)this.numSdxAx99BX;
		}

		public byte getNumSdxAx99CX()
		{
			return (byte)this.numSdxAx99CX;
		}
	}
}
