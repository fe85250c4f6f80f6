/*
 * Implements MasterModule as a pass-through: process returns the same DRGM object it was given,
 * unchanged, null included.
 */
#pragma warning disable 1591

using IKVM.Attributes;
using System.Runtime.CompilerServices;

namespace com.drg51.module
{
	using DRGM = com.drg5.model.DRGM;

	[Implements(new string[] { "com.drg51.module.MasterModule" })]
	public class FindAllPdcAx : object, MasterModule
	{
		[LineNumberTable(6)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public FindAllPdcAx()
		{
		}

		public virtual DRGM process(DRGM drgM)
		{
			return drgM;
		}
	}
}
