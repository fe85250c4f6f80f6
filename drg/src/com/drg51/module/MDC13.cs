/*
 * Assigns a DC code to a DRGM record, or in one fallback a DRG code, by a ranked search.
 * innerProcess first fills an MDC13D with flags from the record's sdx descriptors and procedures
 * through initSdx and initProc. It then tries a getLos() rule, a per-procedure scan and a
 * getManPdx() rule, in that order; each later stage runs only while the local rank is still 0.
 * When several procedures match, a lower nonzero rank replaces a higher one. A non-empty DC then
 * goes to PCCL().process, and process returns the record it was given.
 */
using System;
using System.Runtime.CompilerServices;

using IKVM.Attributes;
using IKVM.Runtime;

using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
	[Implements(new string[]
	{
		"com.drg51.module.MasterModule"
	})]
	public class MDC13 : java.lang.Object, MasterModule
	{
		// Scans descriptors by getAx() for 99BX and 99CX. The !isSdx checks make the first
		// matching descriptor win, so that descriptor's getRealIndex(), narrowed to byte, is the
		// index kept. Example: descriptors with real indexes 4 and 7 both match 99BX, which leaves
		// numSdxAx99BX at 4. A null or empty array returns result unchanged; otherwise the same
		// object is changed and returned.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			61, 110, 135, 116, 104, 103, 143, 116, 104, 103,
			239, 54, 237, 78
		})]
		internal static MDC13D initSdx(ManDxM[] manSdxDesc, MDC13D result)
		{
			if (manSdxDesc != null && manSdxDesc.Length > 0)
			{
				for (int i = 0; i < manSdxDesc.Length; i = (sbyte)(i + 1))
				{
					if (Condition.chkAxAndPdc(manSdxDesc[i].getAx(), "99BX") && !result.isSdxAx99BX())
					{
						result.setSdxAx99BX(true);
						result.setNumSdxAx99BX((byte)manSdxDesc[i].getRealIndex());
					}
					if (Condition.chkAxAndPdc(manSdxDesc[i].getAx(), "99CX") && !result.isSdxAx99CX())
					{
						result.setSdxAx99CX(true);
						result.setNumSdxAx99CX((byte)manSdxDesc[i].getRealIndex());
					}
				}
			}
			return result;
		}

		// Sets each of the six procedure flags once any procedure's getAx() matches its code.
		// Unlike initSdx, no index is recorded, so only presence matters and procedure order has
		// no effect. Null or empty input returns result as passed.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			80, 110, 103, 116, 104, 135, 116, 104, 135, 116,
			104, 135, 116, 104, 135, 116, 104, 135, 116, 104,
			231, 41, 237, 91
		})]
		internal static MDC13D initProc(ManProcM[] manProcs, MDC13D result)
		{
			if (manProcs != null && manProcs.Length > 0)
			{
				for (int i = 0; i < manProcs.Length; i = (sbyte)(i + 1))
				{
					if (Condition.chkAxAndPdc(manProcs[i].getAx(), "13PBX") && !result.isProcAx13PBX())
					{
						result.setProcAx13PBX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PBX") && !result.isProcAx99PBX())
					{
						result.setProcAx99PBX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PCX") && !result.isProcAx99PCX())
					{
						result.setProcAx99PCX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PDX") && !result.isProcAx99PDX())
					{
						result.setProcAx99PDX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PEX") && !result.isProcAx99PEX())
					{
						result.setProcAx99PEX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PFX") && !result.isProcAx99PFX())
					{
						result.setProcAx99PFX(true);
					}
				}
			}
			return result;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			112, 102, 98, 109, 141, 104, 106, 104, 103, 107,
			164, 103, 107, 226, 69, 113, 103, 109, 37, 135,
			106, 107, 98, 133, 109, 37, 135, 106, 107, 98,
			133, 109, 37, 138, 107, 37, 135, 106, 107, 98,
			133, 107, 37, 135, 106, 107, 98, 133, 107, 37,
			135, 106, 107, 98, 165, 106, 107, 98, 165, 109,
			37, 138, 107, 37, 135, 107, 107, 99, 133, 107,
			37, 135, 107, 107, 99, 133, 107, 37, 135, 107,
			107, 99, 165, 107, 107, 99, 165, 109, 37, 135,
			107, 107, 99, 133, 109, 37, 135, 107, 107, 99,
			133, 109, 37, 135, 107, 107, 99, 133, 109, 37,
			135, 107, 107, 99, 133, 109, 37, 135, 107, 107,
			99, 133, 109, 37, 135, 107, 107, 99, 133, 109,
			37, 135, 104, 107, 99, 226, 73, 102, 105, 40,
			134, 108, 232, 159, 128, 242, 160, 132, 102, 122,
			112, 112, 107, 103, 46, 143, 112, 107, 103, 39,
			143, 112, 107, 103, 39, 143, 104, 112, 104, 144,
			144, 107, 37, 135, 112, 107, 37, 138, 112, 112,
			107, 103, 46, 143, 112, 107, 103, 39, 143, 112,
			107, 103, 39, 143, 104, 112, 104, 144, 144, 107,
			37, 135, 109, 107, 37, 135, 109, 107, 37, 135,
			141, 203, 109, 103, 137
		})]
		private static DRGM innerProcess(DRGM drgM)
		{
			MDC13D flags = new MDC13D();
			// hierarchy is the rank of the code assigned so far; 0 means none yet, and each later
			// stage checks it.
			int hierarchy = 0;
			// initSdx and initProc set disjoint flags, so the order of these two calls does not
			// change the outcome.
			flags = initSdx(drgM.getManSdxDesc(), flags);
			flags = initProc(drgM.getManProc(), flags);
			// With a 99PDX procedure and getLos() of at least 21, the 99PCX flag chooses 1318
			// (rank 1) over 1319 (rank 2). Because hierarchy is still 0 here, the rank guards
			// pass, and either outcome skips both later stages. A getLos() of 20 skips this block.
			if (flags.isProcAx99PDX() && drgM.getLos() >= 21)
			{
				if (flags.isProcAx99PCX())
				{
					if (hierarchy >= 1 || hierarchy == 0)
					{
						drgM.setDc("1318");
						hierarchy = 1;
					}
				}
				else if (hierarchy >= 2 || hierarchy == 0)
				{
					drgM.setDc("1319");
					hierarchy = 2;
				}
			}
			// Matches each procedure's getPdc(); a match replaces the DC only if hierarchy is 0 or
			// at least the new rank. Example: 13PB with a getManPdx() pdc of 13A gives 1302 at
			// rank 9, and a later 13PA lowers it to 1301 at rank 4. In the reverse order, 13PA
			// sets rank 4 and 13PB fails its hierarchy >= 9 guard, so 1301 stays.
			if (drgM.getManProc() != null && hierarchy == 0)
			{
				for (int i = 0; i < drgM.getManProc().Length; i = (short)(i + 1))
				{
					// When 13PJ is accepted at rank 3, break ends the scan, so no later procedure,
					// including the calProc26 path, can alter 1312. If its guard fails, continue
					// skips the other tests for this procedure.
					if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PJ"))
					{
						if (hierarchy >= 3 || hierarchy == 0)
						{
							drgM.setDc("1312");
							hierarchy = 3;
							break;
						}
						continue;
					}
					if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PA"))
					{
						if (hierarchy >= 4 || hierarchy == 0)
						{
							drgM.setDc("1301");
							hierarchy = 4;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PK"))
					{
						// The getManPdx() pdc is compared case-insensitively: 13A, 13B and 13C
						// give 1313 to 1315 at ranks 5 to 7, and anything else gives 1316 at rank
						// 8. getManPdx() must be non-null on this path.
						if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13A"))
						{
							if (hierarchy >= 5 || hierarchy == 0)
							{
								drgM.setDc("1313");
								hierarchy = 5;
							}
						}
						else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13B"))
						{
							if (hierarchy >= 6 || hierarchy == 0)
							{
								drgM.setDc("1314");
								hierarchy = 6;
							}
						}
						else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13C"))
						{
							if (hierarchy >= 7 || hierarchy == 0)
							{
								drgM.setDc("1315");
								hierarchy = 7;
							}
						}
						else if (hierarchy >= 8 || hierarchy == 0)
						{
							drgM.setDc("1316");
							hierarchy = 8;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PB"))
					{
						// 13PB splits the same way, giving 1302 to 1305 at ranks 9 to 12.
						if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13A"))
						{
							if (hierarchy >= 9 || hierarchy == 0)
							{
								drgM.setDc("1302");
								hierarchy = 9;
							}
						}
						else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13B"))
						{
							if (hierarchy >= 10 || hierarchy == 0)
							{
								drgM.setDc("1303");
								hierarchy = 10;
							}
						}
						else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13C"))
						{
							if (hierarchy >= 11 || hierarchy == 0)
							{
								drgM.setDc("1304");
								hierarchy = 11;
							}
						}
						else if (hierarchy >= 12 || hierarchy == 0)
						{
							drgM.setDc("1305");
							hierarchy = 12;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PH"))
					{
						if (hierarchy >= 13 || hierarchy == 0)
						{
							drgM.setDc("1311");
							hierarchy = 13;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PC"))
					{
						if (hierarchy >= 14 || hierarchy == 0)
						{
							drgM.setDc("1308");
							hierarchy = 14;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PF"))
					{
						if (hierarchy >= 15 || hierarchy == 0)
						{
							drgM.setDc("1310");
							hierarchy = 15;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PD"))
					{
						if (hierarchy >= 16 || hierarchy == 0)
						{
							drgM.setDc("1307");
							hierarchy = 16;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PE"))
					{
						if (hierarchy >= 17 || hierarchy == 0)
						{
							drgM.setDc("1306");
							hierarchy = 17;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "13PG"))
					{
						if (hierarchy >= 18 || hierarchy == 0)
						{
							drgM.setDc("1309");
							hierarchy = 18;
						}
					}
					else
					{
						// A procedure matching none of the codes above goes to Condition.calProc26
						// with the current rank, 18 and the current DC. Both the DC and hierarchy
						// are then replaced by what its Result26 returns.
						Result26 result = Condition.calProc26(drgM.getManProc()[i], (byte)hierarchy, 18, drgM.getDc());
						drgM.setDc(result.getCurDC());
						hierarchy = (int)((sbyte)result.getCurHierar());
					}
				}
			}
			// This fallback runs when no rank was assigned and is chosen by the getManPdx() pdc;
			// it never updates hierarchy.
			if (hierarchy == 0)
			{
				if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13A"))
				{
					// The first true test wins. Both sdx flags with both 99PEX and 99PFX give 1356
					// and pass both recorded indexes to setSdxUsed. A single matching pair gives
					// 1357 or 1358 with its one index; then come 13PBX and 99PBX, and otherwise
					// 1350. Example: 99CX and 99PFX present without 99BX gives 1357.
					if (flags.isSdxAx99BX() && flags.isSdxAx99CX() && flags.isProcAx99PEX() && flags.isProcAx99PFX())
					{
						drgM.setDc("1356");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte)flags.getNumSdxAx99BX(), (byte)flags.getNumSdxAx99CX()));
					}
					else if (flags.isSdxAx99CX() && flags.isProcAx99PFX())
					{
						drgM.setDc("1357");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte)flags.getNumSdxAx99CX()));
					}
					else if (flags.isSdxAx99BX() && flags.isProcAx99PEX())
					{
						drgM.setDc("1358");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte)flags.getNumSdxAx99BX()));
					}
					else if (flags.isProcAx13PBX())
					{
						drgM.setDc("1359");
					}
					else if (flags.isProcAx99PBX())
					{
						drgM.setDc("1360");
					}
					else
					{
						drgM.setDc("1350");
					}
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13B"))
				{
					drgM.setDc("1351");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13C"))
				{
					// Same ladder as for 13A, mapped to 1361, 1362, 1363, 1364, 1365 and 1352.
					if (flags.isSdxAx99BX() && flags.isSdxAx99CX() && flags.isProcAx99PEX() && flags.isProcAx99PFX())
					{
						drgM.setDc("1361");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte)flags.getNumSdxAx99BX(), (byte)flags.getNumSdxAx99CX()));
					}
					else if (flags.isSdxAx99CX() && flags.isProcAx99PFX())
					{
						drgM.setDc("1362");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte)flags.getNumSdxAx99CX()));
					}
					else if (flags.isSdxAx99BX() && flags.isProcAx99PEX())
					{
						drgM.setDc("1363");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte)flags.getNumSdxAx99BX()));
					}
					else if (flags.isProcAx13PBX())
					{
						drgM.setDc("1364");
					}
					else if (flags.isProcAx99PBX())
					{
						drgM.setDc("1365");
					}
					else
					{
						drgM.setDc("1352");
					}
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13D"))
				{
					drgM.setDc("1353");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13E"))
				{
					drgM.setDc("1354");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "13F"))
				{
					drgM.setDc("1355");
				}
				else
				{
					// This path sets the DRG, not the DC, so whether PCCL runs below depends on
					// the DC the record already held.
					drgM.setDrg("26509");
				}
			}
			// PCCL runs only when the record has a DC, and it is given the record itself.
			if (!Condition.isEmpty(drgM.getDc()))
			{
				new PCCL().process(drgM);
			}
			return drgM;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(108)]
		public MDC13()
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(384)]
		public virtual DRGM process(DRGM drgM)
		{
			// Returns the same instance passed in, changed in place.
			return innerProcess(drgM);
		}
	}
}
