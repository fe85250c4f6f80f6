/*
 * Sends a model that has a DRG to the business delegate's readRw lookup, then appends that model's
 * DRG to the details report; process only forwards to innerProcess.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using com.drg5.model;
using com.drg5.model.util;
using com.drg51.@delegate;

namespace com.drg51.module
{
	[Implements(new string[] { "com.drg51.module.MasterModule" })]
	public class RWReader : Object, MasterModule
	{
		[LineNumberTable(8)]
		public RWReader()
		{
		}

		[LineNumberTable(new byte[] { 159, (byte)153, (byte)112, 102, (byte)137, (byte)127, (byte)11 })]
		private static DRGM innerProcess(DRGM drgM)
		{
			// A null model or an empty DRG skips the lookup, but a non-null model still gets the
			// report line below.
			if (drgM != null && !Condition.isEmpty(drgM.getDrg()))
			{
				BusinessDelegate businessDelegate = BusinessDelegate.getInstance();
				drgM = businessDelegate.readRw(drgM);
			}
			if (drgM != null)
			{
				drgM.setDetails("\t==> Actual DRG " + String.valueOf(drgM.getDrg()) + "\n");
			}
			return drgM;
		}

		[LineNumberTable(20)]
		public virtual DRGM process(DRGM drgM)
		{
			return RWReader.innerProcess(drgM);
		}
	}
}
