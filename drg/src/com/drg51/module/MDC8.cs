/*
 * Sets a record's dc code (a string starting with 08) from its procedures, secondary diagnoses,
 * principal diagnosis, length of stay and age. process hands the record to innerProcess.
 * innerProcess first fills a fresh MDC8D through initSdx and then initProc, so later rules can
 * read facts about the whole lists while looking at one procedure. It then applies a
 * length-of-stay rule and scans the procedures in list order under a rank that keeps a
 * higher-ranked group. It falls back to the principal diagnosis only when no rank was set. A
 * non-empty code on a record not marked as next record is then handed to PCCL with the same drgM.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg51.module
{
	[Implements(new string[]
	{
		"com.drg51.module.MasterModule"
	})]
	public class MDC8 : java.lang.Object, MasterModule
	{
		// Scans the secondary diagnoses. For each of the ax codes 99BX and 99CX, it records a flag
		// plus the real index of the first entry that chkAxAndPdc accepts; later matches are
		// skipped because the flag is already set. A null or empty array leaves mdc8D unchanged,
		// and the same object is returned so the caller can assign it back.
		[LineNumberTable(new byte[]
		{
			124,
			110,
			135,
			116,
			104,
			103,
			143,
			116,
			104,
			103,
			239,
			54,
			237,
			78
		})]
		internal static MDC8D initSdx(com.drg5.model.ManDxM[] manSdxDesc, MDC8D mdc8D)
		{
			if (manSdxDesc != null && manSdxDesc.Length > 0)
			{
				for (int i = 0; i < manSdxDesc.Length; i = (sbyte)(i + 1))
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(manSdxDesc[i].getAx(), "99BX") && !mdc8D.isSdxAx99BX())
					{
						mdc8D.setSdxAx99BX(true);
						// The index is narrowed to 8 bits through sbyte and then byte, so 0 to 255
						// keep their value and 256 becomes 0. innerProcess later passes this
						// stored index to setSdxUsed.
						mdc8D.setNumSdxAx99BX(unchecked((byte)(sbyte)manSdxDesc[i].getRealIndex()));
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(manSdxDesc[i].getAx(), "99CX") && !mdc8D.isSdxAx99CX())
					{
						mdc8D.setSdxAx99CX(true);
						mdc8D.setNumSdxAx99CX(unchecked((byte)(sbyte)manSdxDesc[i].getRealIndex()));
					}
				}
			}
			return mdc8D;
		}

		// Scans the procedures once. It sets flags for pdc codes 8PH and 8QA and for ax codes
		// 8PCX, 8PDX, 8PEX, 8PFX and 99PBX to 99PFX. Most flags are set on the first match only.
		// For 8PCX and 8PDX, every matching procedure is also counted, so innerProcess can tell
		// one such procedure from several. Like initSdx, it leaves mdc8D unchanged for a null or
		// empty array and returns the same object.
		[LineNumberTable(new byte[]
		{
			160,
			79,
			110,
			103,
			116,
			104,
			135,
			116,
			104,
			135,
			116,
			104,
			103,
			113,
			104,
			37,
			135,
			143,
			116,
			104,
			103,
			113,
			104,
			37,
			135,
			143,
			116,
			104,
			135,
			116,
			104,
			135,
			116,
			104,
			135,
			116,
			104,
			135,
			116,
			104,
			135,
			116,
			104,
			135,
			116,
			104,
			231,
			13,
			237,
			119
		})]
		internal static MDC8D initProc(com.drg5.model.ManProcM[] manProcs, MDC8D mdc8D)
		{
			if (manProcs != null && manProcs.Length > 0)
			{
				for (int i = 0; i < manProcs.Length; i = (sbyte)(i + 1))
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getPdc(), "8PH") && !mdc8D.isProcPdc8PH())
					{
						mdc8D.setProcPdc8PH(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getPdc(), "8QA") && !mdc8D.isProcPdc8QA())
					{
						mdc8D.setProcPdc8QA(true);
					}
					// The first 8PCX match sets the flag and counts 1, and each later match only
					// adds 1. With three 8PCX procedures the flag is true and the count is 3.
					bool isAx8PCX = com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "8PCX");
					if (isAx8PCX && !mdc8D.isProcAx8PCX())
					{
						mdc8D.setProcAx8PCX(true);
						mdc8D.setNumProcAx8PCX((sbyte)mdc8D.getNumProcAx8PCX() + 1);
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "8PCX"))
					{
						mdc8D.setNumProcAx8PCX((sbyte)mdc8D.getNumProcAx8PCX() + 1);
					}
					// Same counting as for 8PCX, here for 8PDX.
					bool isAx8PDX = com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "8PDX");
					if (isAx8PDX && !mdc8D.isProcAx8PDX())
					{
						mdc8D.setProcAx8PDX(true);
						mdc8D.setNumProcAx8PDX((sbyte)mdc8D.getNumProcAx8PDX() + 1);
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "8PDX"))
					{
						mdc8D.setNumProcAx8PDX((sbyte)mdc8D.getNumProcAx8PDX() + 1);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "8PEX") && !mdc8D.isProcAx8PEX())
					{
						mdc8D.setProcAx8PEX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "8PFX") && !mdc8D.isProcAx8PFX())
					{
						mdc8D.setProcAx8PFX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "99PBX") && !mdc8D.isProcAx99PBX())
					{
						mdc8D.setProcAx99PBX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "99PCX") && !mdc8D.isProcAx99PCX())
					{
						mdc8D.setProcAx99PCX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "99PDX") && !mdc8D.isProcAx99PDX())
					{
						mdc8D.setProcAx99PDX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "99PEX") && !mdc8D.isProcAx99PEX())
					{
						mdc8D.setProcAx99PEX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(manProcs[i].getAx(), "99PFX") && !mdc8D.isProcAx99PFX())
					{
						mdc8D.setProcAx99PFX(true);
					}
				}
			}
			return mdc8D;
		}

		[LineNumberTable(new byte[]
		{
			160,
			139,
			102,
			98,
			109,
			141,
			104,
			106,
			104,
			103,
			107,
			164,
			103,
			107,
			226,
			69,
			107,
			103,
			109,
			37,
			135,
			106,
			107,
			98,
			133,
			109,
			37,
			135,
			106,
			107,
			98,
			133,
			109,
			37,
			135,
			112,
			112,
			112,
			106,
			106,
			106,
			107,
			98,
			133,
			109,
			37,
			135,
			104,
			106,
			107,
			98,
			165,
			106,
			107,
			98,
			165,
			109,
			37,
			135,
			106,
			107,
			98,
			133,
			109,
			37,
			135,
			106,
			107,
			98,
			133,
			109,
			37,
			135,
			106,
			107,
			98,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			131,
			101,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			131,
			101,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			109,
			107,
			107,
			99,
			165,
			107,
			107,
			99,
			165,
			109,
			37,
			135,
			104,
			107,
			107,
			99,
			165,
			107,
			107,
			99,
			165,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			165,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			109,
			107,
			107,
			99,
			165,
			107,
			107,
			99,
			165,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			107,
			107,
			99,
			133,
			109,
			37,
			135,
			104,
			107,
			99,
			162,
			102,
			105,
			40,
			134,
			108,
			232,
			159,
			2,
			242,
			161,
			2,
			102,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			138,
			112,
			112,
			107,
			103,
			46,
			143,
			112,
			107,
			103,
			39,
			143,
			112,
			107,
			103,
			39,
			143,
			104,
			112,
			104,
			144,
			144,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			112,
			107,
			37,
			135,
			109,
			144,
			144,
			107,
			37,
			135,
			109,
			141,
			141,
			107,
			37,
			135,
			109,
			107,
			37,
			135,
			141,
			203,
			117,
			103,
			137
		})]
		private static com.drg5.model.DRGM innerProcess(com.drg5.model.DRGM drgM)
		{
			// chosenRank holds the rank of the group chosen so far. 0 means no group is chosen yet, and a
			// smaller rank wins. Each branch assigns its group only while chosenRank is 0 or at least its
			// own rank, so a procedure later in the list cannot replace a higher-ranked group.
			MDC8D mdc8D = new MDC8D();
			int chosenRank = 0;
			// Both scans must finish before any rule below, because the rules test flags and
			// counts gathered from the complete secondary-diagnosis and procedure lists.
			mdc8D = initSdx(drgM.getManSdxDesc(), mdc8D);
			mdc8D = initProc(drgM.getManProc(), mdc8D);
			// Runs while chosenRank is still 0, so its rank test always passes. A stay of 21 or
			// more with 99PDX gives 0833 at rank 1 when 99PCX is also present, otherwise 0834 at
			// rank 2. The procedure loop can then only replace it with a group of equal or smaller
			// rank: 0834 is replaced by 8QF's 0836 (rank 2) but not by 8PD's 0805 (rank 6).
			if (mdc8D.isProcAx99PDX() && drgM.getLos() >= 21)
			{
				if (mdc8D.isProcAx99PCX())
				{
					if (chosenRank >= 1 || chosenRank == 0)
					{
						drgM.setDc("0833");
						chosenRank = 1;
					}
				}
				else if (chosenRank >= 2 || chosenRank == 0)
				{
					drgM.setDc("0834");
					chosenRank = 2;
				}
			}
			// Procedures are taken in list order. A later procedure replaces the code only when
			// its rank is not larger than chosenRank, so between equal ranks the last one wins.
			if (drgM.getManProc() != null)
			{
				for (int iProc = 0; iProc < drgM.getManProc().Length; iProc = (short)(iProc + 1))
				{
					// 8QE is tested on its own, ahead of the else-if chain. When it applies, it
					// sets 0835 at rank 1 and break ends the scan, so procedures after it are
					// never looked at. The continue path is taken only when chosenRank is below 0.
					if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8QE"))
					{
						if (chosenRank < 1 && chosenRank != 0)
						{
							continue;
						}
						drgM.setDc("0835");
						chosenRank = 1;
						break;
					}
					// From here the checks form one else-if chain, so each procedure falls into
					// exactly one branch. The ranks run from 2 to 34 in the order the codes are
					// tested, and anything unmatched goes to calProc26.
					if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8QF"))
					{
						if (chosenRank >= 2 || chosenRank == 0)
						{
							drgM.setDc("0836");
							chosenRank = 2;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8QD") || (mdc8D.isProcAx8PCX() && mdc8D.isProcAx8PDX()) || (mdc8D.isProcAx8PCX() && mdc8D.isProcAx8PEX()) || (mdc8D.isProcAx8PDX() && mdc8D.isProcAx8PEX()) || (sbyte)mdc8D.getNumProcAx8PCX() > 1 || (sbyte)mdc8D.getNumProcAx8PDX() > 1)
					{
						// The test above mixes this procedure's pdc 8QD with flags from the whole
						// list: any two of 8PCX, 8PDX and 8PEX, or more than one 8PCX or 8PDX
						// procedure. When those list flags hold, every procedure that is neither
						// 8QE nor 8QF lands here. For example, two 8PCX procedures give a count of
						// 2, so a procedure with pdc 8PD yields 0801 at rank 3 instead of 0805.
						if (chosenRank >= 3 || chosenRank == 0)
						{
							drgM.setDc("0801");
							chosenRank = 3;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8QB"))
					{
						// 0828 at rank 4 needs an 8PH procedure somewhere in the list, read from
						// the flag initProc set. Without it, 8QB gives 0830 at rank 5.
						if (mdc8D.isProcPdc8PH())
						{
							if (chosenRank >= 4 || chosenRank == 0)
							{
								drgM.setDc("0828");
								chosenRank = 4;
							}
						}
						else if (chosenRank >= 5 || chosenRank == 0)
						{
							drgM.setDc("0830");
							chosenRank = 5;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PD"))
					{
						if (chosenRank >= 6 || chosenRank == 0)
						{
							drgM.setDc("0805");
							chosenRank = 6;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PW"))
					{
						if (chosenRank >= 7 || chosenRank == 0)
						{
							drgM.setDc("0824");
							chosenRank = 7;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PF"))
					{
						if (chosenRank >= 8 || chosenRank == 0)
						{
							drgM.setDc("0807");
							chosenRank = 8;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PZ"))
					{
						if (chosenRank >= 9 || chosenRank == 0)
						{
							drgM.setDc("0827");
							chosenRank = 9;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PX"))
					{
						if (chosenRank >= 10 || chosenRank == 0)
						{
							drgM.setDc("0825");
							chosenRank = 10;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PY"))
					{
						if (chosenRank >= 11 || chosenRank == 0)
						{
							drgM.setDc("0826");
							chosenRank = 11;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PA"))
					{
						if (chosenRank >= 12 || chosenRank == 0)
						{
							drgM.setDc("0802");
							chosenRank = 12;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PV"))
					{
						if (chosenRank >= 13 || chosenRank == 0)
						{
							drgM.setDc("0823");
							chosenRank = 13;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PE"))
					{
						if (chosenRank >= 14 || chosenRank == 0)
						{
							drgM.setDc("0806");
							chosenRank = 14;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PB"))
					{
						if (chosenRank >= 15 || chosenRank == 0)
						{
							drgM.setDc("0803");
							chosenRank = 15;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PC"))
					{
						if (chosenRank >= 16 || chosenRank == 0)
						{
							drgM.setDc("0804");
							chosenRank = 16;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PG"))
					{
						if (chosenRank >= 17 || chosenRank == 0)
						{
							drgM.setDc("0808");
							chosenRank = 17;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PJ"))
					{
						// An age above 17 picks 0810 at rank 18, while an age of exactly 17 or
						// less picks 0811 at rank 19. The 8PM rule below uses the same split.
						if (drgM.getAge() > 17f)
						{
							if (chosenRank >= 18 || chosenRank == 0)
							{
								drgM.setDc("0810");
								chosenRank = 18;
							}
						}
						else if (chosenRank >= 19 || chosenRank == 0)
						{
							drgM.setDc("0811");
							chosenRank = 19;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PH"))
					{
						// 8PH gives 0829 at rank 20 only when some procedure in the list has pdc
						// 8QA, otherwise 0809 at rank 21.
						if (mdc8D.isProcPdc8QA())
						{
							if (chosenRank >= 20 || chosenRank == 0)
							{
								drgM.setDc("0829");
								chosenRank = 20;
							}
						}
						else if (chosenRank >= 21 || chosenRank == 0)
						{
							drgM.setDc("0809");
							chosenRank = 21;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PK"))
					{
						if (chosenRank >= 22 || chosenRank == 0)
						{
							drgM.setDc("0812");
							chosenRank = 22;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PU"))
					{
						if (chosenRank >= 23 || chosenRank == 0)
						{
							drgM.setDc("0822");
							chosenRank = 23;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8QA"))
					{
						if (chosenRank >= 24 || chosenRank == 0)
						{
							drgM.setDc("0831");
							chosenRank = 24;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PT"))
					{
						if (chosenRank >= 25 || chosenRank == 0)
						{
							drgM.setDc("0821");
							chosenRank = 25;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PL"))
					{
						if (chosenRank >= 26 || chosenRank == 0)
						{
							drgM.setDc("0813");
							chosenRank = 26;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PM"))
					{
						if (drgM.getAge() > 17f)
						{
							if (chosenRank >= 27 || chosenRank == 0)
							{
								drgM.setDc("0814");
								chosenRank = 27;
							}
						}
						else if (chosenRank >= 28 || chosenRank == 0)
						{
							drgM.setDc("0815");
							chosenRank = 28;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8QC"))
					{
						if (chosenRank >= 29 || chosenRank == 0)
						{
							drgM.setDc("0832");
							chosenRank = 29;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PS"))
					{
						if (chosenRank >= 30 || chosenRank == 0)
						{
							drgM.setDc("0820");
							chosenRank = 30;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PQ"))
					{
						if (chosenRank >= 31 || chosenRank == 0)
						{
							drgM.setDc("0818");
							chosenRank = 31;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PP"))
					{
						if (chosenRank >= 32 || chosenRank == 0)
						{
							drgM.setDc("0817");
							chosenRank = 32;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PR"))
					{
						if (chosenRank >= 33 || chosenRank == 0)
						{
							drgM.setDc("0819");
							chosenRank = 33;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "8PN"))
					{
						if (chosenRank >= 34 || chosenRank == 0)
						{
							drgM.setDc("0816");
							chosenRank = 34;
						}
					}
					else
					{
						// A procedure matching no code above goes to calProc26 with the current
						// rank, the highest rank 34 and the current code. The returned code and
						// rank, narrowed through sbyte, replace both values, so the next procedure
						// is compared against what calProc26 decided.
						com.drg5.model.Result26 result = com.drg5.model.util.Condition.calProc26(drgM.getManProc()[iProc], unchecked((byte)chosenRank), 34, drgM.getDc());
						drgM.setDc(result.getCurDC());
						chosenRank = unchecked((sbyte)result.getCurHierar());
					}
				}
			}
			// Still 0 only when no step above left a rank, including when the procedure list is
			// null. The principal diagnosis pdc then selects the code directly, without ranking.
			if (chosenRank == 0)
			{
				if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8A"))
				{
					drgM.setDc("0850");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8B"))
				{
					drgM.setDc("0851");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8C"))
				{
					drgM.setDc("0852");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8D"))
				{
					drgM.setDc("0853");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8E"))
				{
					// Under 8E the flags refine the code. 0868 needs 99BX and 99CX diagnoses plus
					// 99PEX and 99PFX procedures, and marks both recorded diagnoses as used. 0869
					// and 0870 each need one diagnosis and procedure pair and mark that one
					// diagnosis. An index is read only when its flag is set, so the byte.MaxValue
					// default never reaches setSdxUsed.
					if (mdc8D.isSdxAx99BX() && mdc8D.isSdxAx99CX() && mdc8D.isProcAx99PEX() && mdc8D.isProcAx99PFX())
					{
						drgM.setDc("0868");
						drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), mdc8D.getNumSdxAx99BX(), mdc8D.getNumSdxAx99CX()));
					}
					else if (mdc8D.isSdxAx99CX() && mdc8D.isProcAx99PFX())
					{
						drgM.setDc("0869");
						drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), mdc8D.getNumSdxAx99CX()));
					}
					else if (mdc8D.isSdxAx99BX() && mdc8D.isProcAx99PEX())
					{
						drgM.setDc("0870");
						drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), mdc8D.getNumSdxAx99BX()));
					}
					else if (mdc8D.isProcAx8PFX())
					{
						// These two cases need only a procedure flag and mark no diagnosis as
						// used. With none of the tested flags, 8E gives 0854.
						drgM.setDc("0871");
					}
					else if (mdc8D.isProcAx99PBX())
					{
						drgM.setDc("0872");
					}
					else
					{
						drgM.setDc("0854");
					}
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8F"))
				{
					drgM.setDc("0855");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8G"))
				{
					drgM.setDc("0856");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8H"))
				{
					drgM.setDc("0857");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8J"))
				{
					drgM.setDc("0858");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8K"))
				{
					drgM.setDc("0859");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8L"))
				{
					drgM.setDc("0860");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8M"))
				{
					drgM.setDc("0861");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8N"))
				{
					drgM.setDc("0862");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8P"))
				{
					// Same age split as above: over 17 gives 0863, otherwise 0864.
					if (drgM.getAge() > 17f)
					{
						drgM.setDc("0863");
					}
					else
					{
						drgM.setDc("0864");
					}
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8Q"))
				{
					if (drgM.getAge() > 17f)
					{
						drgM.setDc("0865");
					}
					else
					{
						drgM.setDc("0866");
					}
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8R"))
				{
					drgM.setDc("0867");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "8S"))
				{
					drgM.setDc("0873");
				}
				else
				{
					// With no matching pdc, the drg field is set instead of dc. dc keeps the value
					// it already held, and the check below decides on that value.
					drgM.setDrg("26509");
				}
			}
			// PCCL runs only when some dc was set and the record is not marked as next record. It
			// works on the same drgM, which is then returned.
			if (!com.drg5.model.util.Condition.isEmpty(drgM.getDc()) && !drgM.isNextRecord())
			{
				PCCL pccl = new PCCL();
				pccl.process(drgM);
			}
			return drgM;
		}

		// Entry point for the MasterModule interface; all the work happens in innerProcess.
		[LineNumberTable(624)]
		public virtual com.drg5.model.DRGM process(com.drg5.model.DRGM drgM)
		{
			return innerProcess(drgM);
		}

		[LineNumberTable(171)]
		public MDC8() : base()
		{
		}
	}
}
