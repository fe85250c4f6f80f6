/*
 * Carries the result of one scan of a record's secondary diagnoses and procedures from
 * MDC4.initSdx and MDC4.initProc to MDC4.innerProcess. It holds one boolean per Ax group, plus the
 * real index of the first matching entry for each of the three secondary diagnosis groups.
 */
using System;
using java.lang;

namespace com.drg51.module
{
	internal sealed class MDC4D : java.lang.Object
	{
		private bool procAx4PBX;
		private bool procAx4PCX;
		private bool procAx4PDX;
		private bool procAx4PEX;
		private bool procAx99PBX;
		private bool procAx99PCX;
		private bool procAx99PDX;
		private bool procAx99PEX;
		private bool procAx99PFX;
		private bool sdxAx99BX;
		private bool sdxAx99CX;
		private bool sdxAx4BX;
		/// <summary>
		/// An index is meaningful only while its flag is true, and initSdx sets each pair together.
		/// </summary>
		private byte numSdxAx4BX;
		private byte numSdxAx99BX;
		private byte numSdxAx99CX;

		public bool isSdxAx4BX()
		{
			return sdxAx4BX;
		}

		public void setSdxAx4BX(bool value)
		{
			sdxAx4BX = value;
		}

		public void setNumSdxAx4BX(byte value)
		{
			// The round trip through sbyte keeps the bit pattern, so the stored byte equals value.
			// For example, 200 becomes -56 as an sbyte and 200 again as a byte. The getters do the
			// same.
			int num = (sbyte)value;
			numSdxAx4BX = (byte)num;
		}

		public byte getNumSdxAx4BX()
		{
			return (byte)(sbyte)numSdxAx4BX;
		}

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
			int num = (sbyte)value;
			numSdxAx99BX = (byte)num;
		}

		public byte getNumSdxAx99BX()
		{
			return (byte)(sbyte)numSdxAx99BX;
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
			int num = (sbyte)value;
			numSdxAx99CX = (byte)num;
		}

		public byte getNumSdxAx99CX()
		{
			return (byte)(sbyte)numSdxAx99CX;
		}

		public bool isProcAx4PBX()
		{
			return procAx4PBX;
		}

		public void setProcAx4PBX(bool value)
		{
			procAx4PBX = value;
		}

		public bool isProcAx4PCX()
		{
			return procAx4PCX;
		}

		public void setProcAx4PCX(bool value)
		{
			procAx4PCX = value;
		}

		public bool isProcAx4PDX()
		{
			return procAx4PDX;
		}

		public void setProcAx4PDX(bool value)
		{
			procAx4PDX = value;
		}

		public bool isProcAx4PEX()
		{
			return procAx4PEX;
		}

		public void setProcAx4PEX(bool value)
		{
			procAx4PEX = value;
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

		/// <summary>
		/// All flags start false, so a group counts as present only after a scan raises it.
		/// </summary>
		internal MDC4D()
		{
			procAx4PBX = false;
			procAx4PCX = false;
			procAx4PDX = false;
			procAx4PEX = false;
			procAx99PBX = false;
			procAx99PCX = false;
			procAx99PDX = false;
			procAx99PEX = false;
			procAx99PFX = false;
			sdxAx99BX = false;
			sdxAx99CX = false;
			sdxAx4BX = false;
			// Each index starts at (byte)-1, which is 255, and keeps that value for any group that
			// no entry matched.
			numSdxAx4BX = unchecked((byte)-1);
			numSdxAx99BX = unchecked((byte)-1);
			numSdxAx99CX = unchecked((byte)-1);
		}
	}
}
