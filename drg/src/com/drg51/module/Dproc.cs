/*
 * Plain holder for a code string, a count and a used flag, each read and written through its own
 * getter and setter with no checks; a new instance starts as null, 0 and false.
 */
#pragma warning disable 1591

using IKVM.Attributes;
using System.Runtime.CompilerServices;

namespace com.drg51.module
{
	[SourceFile("ManProc.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class Dproc : object
	{
		private string code;

		private int num;

		private bool used;

		public string getCode()
		{
			return this.code;
		}

		public void setCode(string code)
		{
			this.code = code;
		}

		public int getNum()
		{
			return this.num;
		}

		public void setNum(int num)
		{
			this.num = num;
		}

		public bool isUsed()
		{
			return this.used;
		}

		public void setUsed(bool used)
		{
			this.used = used;
		}

		[LineNumberTable(17)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal Dproc()
		{
		}
	}
}
