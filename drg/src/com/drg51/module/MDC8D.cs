/*
 * Holds the flags, counts and indices that MDC8.initSdx and initProc gather from a record's
 * secondary diagnoses and procedures. MDC8.innerProcess uses them to test conditions on whole
 * lists while it looks at one procedure at a time. innerProcess creates a fresh instance per
 * record, fills it through the two scans, and afterwards only reads it. The members are plain
 * getters and setters with no checks.
 */
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg51.module
{
	[SourceFile("MDC8.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class MDC8D : java.lang.Object
	{
		private bool procPdc8PH;

		private bool procPdc8QA;

		private bool procAx8PCX;

		private bool procAx8PDX;

		private bool procAx8PEX;

		private bool procAx8PFX;

		/// <summary>
		/// Counts of matching 8PCX and 8PDX procedures. initProc adds 1 per match, and innerProcess
		/// treats a value above 1 as several such procedures.
		/// </summary>
		private byte numProcAx8PCX;

		private byte numProcAx8PDX;

		private bool procAx99PBX;

		private bool procAx99PCX;

		private bool procAx99PDX;

		private bool procAx99PEX;

		private bool procAx99PFX;

		private bool sdxAx99BX;

		private bool sdxAx99CX;

		/// <summary>
		/// Real indices of the first 99BX and 99CX secondary diagnoses. They hold meaning only
		/// while the matching flag is true.
		/// </summary>
		private byte numSdxAx99BX;

		private byte numSdxAx99CX;

		public bool isSdxAx99BX()
		{
			return sdxAx99BX;
		}

		public void setSdxAx99BX(bool flag)
		{
			sdxAx99BX = flag;
		}

		/// <summary>
		/// Stored as given; initSdx passes the diagnosis index already narrowed to a byte.
		/// </summary>
		public void setNumSdxAx99BX(byte b)
		{
			numSdxAx99BX = b;
		}

		public bool isSdxAx99CX()
		{
			return sdxAx99CX;
		}

		public void setSdxAx99CX(bool flag)
		{
			sdxAx99CX = flag;
		}

		public void setNumSdxAx99CX(byte b)
		{
			numSdxAx99CX = b;
		}

		public bool isProcPdc8PH()
		{
			return procPdc8PH;
		}

		public void setProcPdc8PH(bool flag)
		{
			procPdc8PH = flag;
		}

		public bool isProcPdc8QA()
		{
			return procPdc8QA;
		}

		public void setProcPdc8QA(bool flag)
		{
			procPdc8QA = flag;
		}

		public bool isProcAx8PCX()
		{
			return procAx8PCX;
		}

		public void setProcAx8PCX(bool flag)
		{
			procAx8PCX = flag;
		}

		public byte getNumProcAx8PCX()
		{
			return numProcAx8PCX;
		}

		/// <summary>
		/// Takes an int and keeps its low 8 bits through sbyte, so 3 stays 3 and 256 becomes 0.
		/// </summary>
		public void setNumProcAx8PCX(int i)
		{
			numProcAx8PCX = unchecked((byte)(sbyte)i);
		}

		public bool isProcAx8PDX()
		{
			return procAx8PDX;
		}

		public void setProcAx8PDX(bool flag)
		{
			procAx8PDX = flag;
		}

		public byte getNumProcAx8PDX()
		{
			return numProcAx8PDX;
		}

		public void setNumProcAx8PDX(int i)
		{
			numProcAx8PDX = unchecked((byte)(sbyte)i);
		}

		public bool isProcAx8PEX()
		{
			return procAx8PEX;
		}

		public void setProcAx8PEX(bool flag)
		{
			procAx8PEX = flag;
		}

		public bool isProcAx8PFX()
		{
			return procAx8PFX;
		}

		public void setProcAx8PFX(bool flag)
		{
			procAx8PFX = flag;
		}

		public bool isProcAx99PBX()
		{
			return procAx99PBX;
		}

		public void setProcAx99PBX(bool flag)
		{
			procAx99PBX = flag;
		}

		public bool isProcAx99PCX()
		{
			return procAx99PCX;
		}

		public void setProcAx99PCX(bool flag)
		{
			procAx99PCX = flag;
		}

		public bool isProcAx99PDX()
		{
			return procAx99PDX;
		}

		public void setProcAx99PDX(bool flag)
		{
			procAx99PDX = flag;
		}

		public bool isProcAx99PEX()
		{
			return procAx99PEX;
		}

		public void setProcAx99PEX(bool flag)
		{
			procAx99PEX = flag;
		}

		public bool isProcAx99PFX()
		{
			return procAx99PFX;
		}

		public void setProcAx99PFX(bool flag)
		{
			procAx99PFX = flag;
		}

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
			46
		})]
		internal MDC8D() : base()
		{
			MDC8D obj = this;
			procPdc8PH = false;
			procPdc8QA = false;
			procAx8PCX = false;
			procAx8PDX = false;
			procAx8PEX = false;
			procAx8PFX = false;
			numProcAx8PCX = 0;
			numProcAx8PDX = 0;
			procAx99PBX = false;
			procAx99PCX = false;
			procAx99PDX = false;
			procAx99PEX = false;
			procAx99PFX = false;
			sdxAx99BX = false;
			sdxAx99CX = false;
			// byte.MaxValue marks an index that has not been recorded, while the counts start at 0
			// and every flag at false.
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
