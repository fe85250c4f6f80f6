/*
 * Runs the dagger-asterisk check on a DRGM record. The business delegate's manDa is given the
 * principal diagnosis and a secondary one. A non-empty answer becomes the new principal, and the
 * old principal moves into that secondary slot. process is the MasterModule entry and only
 * forwards to innerProcess.
 */
using System;
using System.Runtime.CompilerServices;
using com.drg5.model;
using com.drg5.model.util;
using com.drg51.@delegate;
using IKVM.Attributes;
using ikvm.@internal;
using java.lang;
using Object = java.lang.Object;

namespace com.drg51.module
{
	[global::IKVM.Attributes.Implements(new string[] { "com.drg51.module.MasterModule" })]
	public class ManDa : Object, MasterModule
	{
		[LineNumberTable(new byte[]
		{
			159,
			153,
			98,
			107,
			127,
			15,
			102,
			199,
			103,
			145,
			140,
			105,
			168,
			104,
			110,
			137,
			159,
			29,
			101,
			226,
			48,
			236,
			88,
			135,
			99,
			139
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private static DRGM innerProcess(DRGM drgM)
		{
			int pairsFound = 0;
			drgM.setDetails("2. DAGGER-ASTERISK CHECKING\n");
			if (drgM != null && !Condition.isEmpty(drgM.getPdx()) && drgM.getSdxArray() != null && drgM.getSdxArray().Length > 0)
			{
				global::com.drg51.@delegate.BusinessDelegate instance = BusinessDelegate.getInstance();
				string[] sdxArray = drgM.getSdxArray();
				// The bound of 1 means only sdxArray[0] is ever passed to manDa.
				for (int i = 0; i < 1; i++)
				{
					string asterisk = instance.manDa(drgM.getPdx(), sdxArray[i]);
					if (!Condition.isEmpty(asterisk))
					{
						// With PDX A, slot 0 holding B and manDa returning X, PDX becomes X and
						// slot 0 becomes A. The ManDxM objects of PDX and slot 0 are exchanged as
						// well.
						sdxArray[i] = drgM.getPdx();
						drgM.setPdx(asterisk);
						ManDxM manPdx = drgM.getManPdx();
						drgM.setManPdx(drgM.getManSdx()[i]);
						drgM.setManSdx(manPdx, i);
						drgM.setDetails(new StringBuilder().append("\tdagger-asterisk pair : ").append(sdxArray[i]).append("-").append(drgM.getPdx()).append("\n").toString());
						pairsFound++;
						break;
					}
				}
				drgM.setSdxArray(sdxArray);
			}
			if (pairsFound == 0)
			{
				drgM.setDetails("\tNo dagger-asterisk pair\n");
			}
			return drgM;
		}

		[LineNumberTable(51)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual DRGM process(DRGM drgM)
		{
			return ManDa.innerProcess(drgM);
		}

		[LineNumberTable(9)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public ManDa()
		{
		}
	}
}
