/*
 * Sets a DRG record's adjusted relative weight from its length of stay, with process handing the
 * record straight to innerProcess. Stays shorter than a third of wtlos scale the weight by a
 * factor fetched from BusinessDelegate. Stays beyond ot add a per-day increment that grows in
 * steps. Other cases keep the weight as it is.
 */
#pragma warning disable 1591

using IKVM.Attributes;
using System.Runtime.CompilerServices;

namespace com.drg51.module
{
	using BusinessDelegate = com.drg51.@delegate.BusinessDelegate;
	using DRGM = com.drg5.model.DRGM;
	using Condition = com.drg5.model.util.Condition;

	[Implements(new string[] { "com.drg51.module.MasterModule" })]
	public class RWWriter : object, MasterModule
	{
		[LineNumberTable(new byte[] {159, 154, 118, 139, 136, 134, 207, 113, 104, 232, 73, 127, 1, 108, 162, 113, 246, 70, 108, 177, 37, 130, 97, 102, 98, 101, 6, 133, 9, 33, 235, 70, 120, 249, 69, 104, 177, 37, 130, 97, 102, 98, 101, 6, 133, 9, 33, 235, 71, 103, 153, 114, 98, 114, 34, 34, 170, 124, 97, 97, 124, 48, 33, 171, 113, 98, 110, 36, 34, 202, 120, 121, 114, 98, 114, 34, 34, 170, 124, 97, 97, 124, 48, 33, 168, 110, 98, 110, 36, 34, 231, 69, 110, 172, 109, 140})]
		private static DRGM innerProcess(DRGM drgM)
		{
			// Records without a DRG code or a discharge date skip adjustment and go straight to
			// the zero fallback at the end.
			if (drgM != null && !Condition.isEmpty(drgM.getDrg()) && drgM.getDateDsc() != null)
			{
				double rw = (double)drgM.getRw();
				double los = (double)drgM.getLos() + 0f;
				// A zero length of stay counts as one day.
				los = ((los != 0f) ? los : 1f);
				double ot = (double)drgM.getOt();
				double wtlos = (double)drgM.getWtlos();
				// A zero rw or wtlos keeps the weight unchanged, which also keeps wtlos out of the
				// divisions below.
				if ((wtlos < 3.0 && los < ot) || rw == 0f || wtlos == 0f)
				{
					drgM.setAdjRw(drgM.getRw());
					return drgM;
				}
				if (los < wtlos / 3.0)
				{
					// Characters three and four of the DRG code pick the rate set: above 49, or 1
					// to 49. A shorter code or non-digits there make Substring or Parse throw. A
					// value of 0 matches neither branch and leaves adjRw untouched.
					if (short.Parse(drgM.getDrg().Substring(2, 2)) > 49)
					{
						if (los > 7.0)
						{
							drgM.setAdjRw(drgM.getRw());
						}
						else
						{
							BusinessDelegate instance = BusinessDelegate.getInstance();
							// The factor from adjRw is divided by 10000 before it multiplies the
							// weight.
							drgM.setAdjRw(drgM.getRw() * (instance.adjRw("S", "NP", los) / 10000.0));
						}
					}
					else if (short.Parse(drgM.getDrg().Substring(2, 2)) > 0 && short.Parse(drgM.getDrg().Substring(2, 2)) < 50)
					{
						if (los > 1f)
						{
							drgM.setAdjRw(drgM.getRw());
						}
						else
						{
							BusinessDelegate instance2 = BusinessDelegate.getInstance();
							drgM.setAdjRw(drgM.getRw() * (instance2.adjRw("S", "P", los) / 10000.0));
						}
					}
				}
				else if (los > ot)
				{
					if (short.Parse(drgM.getDrg().Substring(2, 2)) > 49)
					{
						if (ot < los && los <= 2.0 * ot)
						{
							// Example: rw 2, ot 10, wtlos 5 and los 15 give 2 × (1 + 0.0481 × 5 /
							// 5) = 2.0962.
							drgM.setAdjRw(rw * (1f + 0.0481 * (los - ot) / wtlos));
						}
						else if (2.0 * ot < los && los <= 3.0 * ot)
						{
							drgM.setAdjRw(rw * (1f + 0.0481 * ot / wtlos + 0.0117 * (los - 2.0 * ot) / wtlos));
						}
						else if (3.0 * ot < los)
						{
							// Beyond three times ot the increment no longer depends on los and
							// becomes a fixed amount.
							drgM.setAdjRw(rw * (1f + 0.0598 * ot / wtlos));
						}
					}
					else if (short.Parse(drgM.getDrg().Substring(2, 2)) > 0 && short.Parse(drgM.getDrg().Substring(2, 2)) < 50)
					{
						if (ot < los && los <= 2.0 * ot)
						{
							drgM.setAdjRw(rw * (1f + 0.0096 * (los - ot) / wtlos));
						}
						else if (2.0 * ot < los && los <= 3.0 * ot)
						{
							drgM.setAdjRw(rw * (1f + 0.0096 * ot / wtlos + 0.0024 * (los - 2.0 * ot) / wtlos));
						}
						else if (3.0 * ot < los)
						{
							drgM.setAdjRw(rw * (1f + 0.011999999999999999 * ot / wtlos));
						}
					}
				}
				else if (los > wtlos / 3.0)
				{
					drgM.setAdjRw(drgM.getRw());
				}
			}
			// Catches paths that set nothing, such as los equal to wtlos/3 and not above ot, or a
			// middle code of 0; an adjRw that is already nonzero stays.
			if (drgM != null && drgM.getAdjRw() == 0f)
			{
				drgM.setAdjRw(drgM.getRw());
			}
			return drgM;
		}

		[LineNumberTable(122)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual DRGM process(DRGM drgM)
		{
			return RWWriter.innerProcess(drgM);
		}

		[LineNumberTable(9)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public RWWriter()
		{
		}
	}
}
