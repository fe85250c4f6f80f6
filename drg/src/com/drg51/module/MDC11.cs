/*
 * Assigns a DC code, or in one fallback a DRG, to a DRGM record whose codes carry the 11 prefix.
 * process hands the record to innerProcess, which first fills a fresh MDC11D through initSdx and
 * initProc. It then tries a long-stay rule, then a ranked scan of procedure PDC codes, and, only
 * when no rank was taken, a choice by principal diagnosis PDC, age and discharge type. The local
 * hierarchy value links these stages: 0 means nothing chosen yet, and a smaller nonzero rank wins.
 * When a DC results and the record is not marked as a next record, the same object goes on to
 * PCCL.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
	[Implements(new string[]{"com.drg51.module.MasterModule"})]
	public class MDC11 : java.lang.Object, MasterModule
	{
		// Records whether any secondary diagnosis carries AX 99BX or 99CX, and the getRealIndex of
		// the first one that does. The !flags check stops later matches from overwriting that
		// first index. The passed holder is changed in place and returned; a null or empty list
		// leaves it as it was.
		[LineNumberTable(new byte[]{
			69, 110, 135, 116, 104, 103, 143, 116, 104, 
			103, 239, 54, 237, 78
		})]
		internal static MDC11D initSdx(ManDxM[] sdxList, MDC11D flags)
		{
			if (sdxList != null && sdxList.Length > 0)
			{
				for (int i = 0;i < sdxList.Length;i = (sbyte) (i + 1))
				{
					// The two checks are separate ifs, so a single diagnosis can set both flags.
					if (Condition.chkAxAndPdc(sdxList[i].getAx(), "99BX") && !flags.isSdxAx99BX())
					{
						flags.setSdxAx99BX(true);
						// The index is narrowed to a byte and is later given to
						// Condition.setSdxUsed to mark this diagnosis as used.
						flags.setNumSdxAx99BX((byte) sdxList[i].getRealIndex());
					}
					if (Condition.chkAxAndPdc(sdxList[i].getAx(), "99CX") && !flags.isSdxAx99CX())
					{
						flags.setSdxAx99CX(true);
						flags.setNumSdxAx99CX((byte) sdxList[i].getRealIndex());
					}
				}
			}
			return flags;
		}

		// Sets one presence flag for each of seven procedure AX codes. Unlike initSdx it keeps no
		// index, so only whether any procedure carries the code matters. The checks are
		// independent, so one procedure can set several flags.
		[LineNumberTable(new byte[]{
			88, 110, 103, 116, 104, 135, 116, 104, 135, 
			116, 104, 135, 116, 104, 135, 116, 104, 135, 
			116, 104, 135, 116, 104, 231, 37, 237, 95
		})]
		internal static MDC11D initProc(ManProcM[] procList, MDC11D flags)
		{
			if (procList != null && procList.Length > 0)
			{
				for (int i = 0;i < procList.Length;i = (sbyte) (i + 1))
				{
					if (Condition.chkAxAndPdc(procList[i].getAx(), "11PBX") && !flags.isProcAx11PBX())
					{
						flags.setProcAx11PBX(true);
					}
					if (Condition.chkAxAndPdc(procList[i].getAx(), "11PCX") && !flags.isProcAx11PCX())
					{
						flags.setProcAx11PCX(true);
					}
					if (Condition.chkAxAndPdc(procList[i].getAx(), "99PBX") && !flags.isProcAx99PBX())
					{
						flags.setProcAx99PBX(true);
					}
					if (Condition.chkAxAndPdc(procList[i].getAx(), "99PCX") && !flags.isProcAx99PCX())
					{
						flags.setProcAx99PCX(true);
					}
					if (Condition.chkAxAndPdc(procList[i].getAx(), "99PDX") && !flags.isProcAx99PDX())
					{
						flags.setProcAx99PDX(true);
					}
					if (Condition.chkAxAndPdc(procList[i].getAx(), "99PEX") && !flags.isProcAx99PEX())
					{
						flags.setProcAx99PEX(true);
					}
					if (Condition.chkAxAndPdc(procList[i].getAx(), "99PFX") && !flags.isProcAx99PFX())
					{
						flags.setProcAx99PFX(true);
					}
				}
			}
			return flags;
		}

		[LineNumberTable(new byte[]{
			124, 102, 98, 109, 141, 104, 106, 104, 103, 107, 
			164, 103, 107, 226, 69, 113, 103, 109, 37, 135, 
			106, 107, 98, 133, 109, 37, 135, 106, 107, 130, 
			101, 109, 37, 135, 107, 37, 135, 106, 107, 167, 
			106, 107, 162, 101, 109, 37, 135, 106, 107, 130, 
			101, 109, 37, 135, 106, 107, 130, 101, 109, 37, 
			135, 107, 107, 131, 101, 109, 37, 135, 107, 107, 
			131, 101, 109, 37, 135, 104, 107, 107, 168, 107, 
			107, 163, 101, 109, 37, 135, 104, 107, 107, 168, 
			107, 107, 163, 101, 109, 37, 135, 107, 107, 131, 
			101, 109, 37, 135, 104, 107, 131, 130, 102, 105, 
			40, 134, 108, 232, 159, 151, 242, 160, 110, 102, 
			119, 109, 144, 144, 107, 37, 135, 109, 114, 112, 
			112, 176, 144, 107, 37, 135, 112, 107, 37, 138, 
			112, 112, 107, 103, 46, 143, 112, 107, 103, 39, 
			143, 112, 107, 103, 39, 143, 104, 112, 104, 144, 
			144, 107, 37, 135, 112, 107, 37, 135, 104, 144, 
			144, 107, 37, 135, 112, 107, 37, 135, 109, 107, 
			37, 135, 109, 107, 37, 135, 141, 203, 117, 103, 
			137
		})]
		private static DRGM innerProcess(DRGM drgM)
		{
			// A fresh holder for each call, so flags from one record never carry over to the next.
			MDC11D flags = new MDC11D();
			// Rank of the current DC choice: 0 means none. A new candidate replaces the current
			// one only if its rank is not above the current rank, so lower numbers take priority.
			sbyte hierarchy = 0;
			flags = MDC11.initSdx(drgM.getManSdxDesc(), flags);
			flags = MDC11.initProc(drgM.getManProc(), flags);
			// The long-stay rule decides before any PDC scan. hierarchy is still 0 here, so both
			// rank guards pass: the result is 1113 with a 99PCX procedure and 1114 without.
			if (flags.isProcAx99PDX() && drgM.getLos() >= (short) 21)
			{
				if (flags.isProcAx99PCX())
				{
					if (hierarchy >= (short) 1 || hierarchy == (short) 0)
					{
						drgM.setDc("1113");
						hierarchy = (sbyte) 1;
					}
				}
				else if (hierarchy >= (short) 2 || hierarchy == (short) 0)
				{
					drgM.setDc("1114");
					hierarchy = (sbyte) 2;
				}
			}
			// The scan runs only when the long-stay rule did not fire. Example: 11PE (rank 15)
			// then 11PB (rank 7) gives 1106 and then 1102, because 15 >= 7. In the reverse order
			// 1102 stays, because 7 >= 15 fails.
			if (drgM.getManProc() != null && hierarchy == (short) 0)
			{
				for (int i = 0;i < drgM.getManProc().Length;i = (int) (short) (i + 1))
				{
					if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PA"))
					{
						// 11PA takes rank 3 and ends the scan at once. It is skipped only when
						// rank 1 or 2 is held, which inside this loop can come only from a
						// calProc26 result.
						if (hierarchy < (short) 3 && hierarchy != (short) 0)
						{
							continue;
						}
						drgM.setDc("1101");
						hierarchy = (sbyte) 3;
						break;
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PL"))
					{
						if (hierarchy >= (short) 4 || hierarchy == (short) 0)
						{
							drgM.setDc("1115");
							hierarchy = (sbyte) 4;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PC"))
					{
						// The same procedure PDC splits on the principal diagnosis PDC, ignoring
						// case: 11C gives 1103 at rank 5, and any other gives 1104 at rank 6.
						if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11C"))
						{
							if (hierarchy >= (short) 5 || hierarchy == (short) 0)
							{
								drgM.setDc("1103");
								hierarchy = (sbyte) 5;
							}
						}
						else if (hierarchy >= (short) 6 || hierarchy == (short) 0)
						{
							drgM.setDc("1104");
							hierarchy = (sbyte) 6;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PB"))
					{
						if (hierarchy >= (short) 7 || hierarchy == (short) 0)
						{
							drgM.setDc("1102");
							hierarchy = (sbyte) 7;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PD"))
					{
						if (hierarchy >= (short) 8 || hierarchy == (short) 0)
						{
							drgM.setDc("1105");
							hierarchy = (sbyte) 8;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PH"))
					{
						if (hierarchy >= (short) 9 || hierarchy == (short) 0)
						{
							drgM.setDc("1109");
							hierarchy = (sbyte) 9;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PF"))
					{
						if (hierarchy >= (short) 10 || hierarchy == (short) 0)
						{
							drgM.setDc("1107");
							hierarchy = (sbyte) 10;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PJ"))
					{
						// With an 11PBX procedure AX, 11PJ and 11PK both give 1116 at rank 11;
						// without it they get 1110 at rank 12 and 1111 at rank 13.
						if (flags.isProcAx11PBX())
						{
							if (hierarchy >= (short) 11 || hierarchy == (short) 0)
							{
								drgM.setDc("1116");
								hierarchy = (sbyte) 11;
							}
						}
						else if (hierarchy >= (short) 12 || hierarchy == (short) 0)
						{
							drgM.setDc("1110");
							hierarchy = (sbyte) 12;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PK"))
					{
						if (flags.isProcAx11PBX())
						{
							if (hierarchy >= (short) 11 || hierarchy == (short) 0)
							{
								drgM.setDc("1116");
								hierarchy = (sbyte) 11;
							}
						}
						else if (hierarchy >= (short) 13 || hierarchy == (short) 0)
						{
							drgM.setDc("1111");
							hierarchy = (sbyte) 13;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PG"))
					{
						if (hierarchy >= (short) 14 || hierarchy == (short) 0)
						{
							drgM.setDc("1108");
							hierarchy = (sbyte) 14;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "11PE"))
					{
						if (hierarchy >= (short) 15 || hierarchy == (short) 0)
						{
							drgM.setDc("1106");
							hierarchy = (sbyte) 15;
						}
					}
					else
					{
						// A procedure with none of the named PDCs goes to calProc26 with the
						// current rank, 15 (the largest rank used above) and the current DC. The
						// DC and rank it returns replace both local values.
						Result26 result = Condition.calProc26(drgM.getManProc()[i], (byte) hierarchy, 15, drgM.getDc());
						drgM.setDc(result.getCurDC());
						hierarchy = (sbyte) result.getCurHierar();
					}
				}
			}
			// Medical path, reached only when no rank was taken; it chooses by principal diagnosis
			// PDC, ignoring case.
			if (hierarchy == (short) 0)
			{
				if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11A"))
				{
					// Only an age above 17 gives the first code; an age of exactly 17 takes the
					// else branch.
					if ((double) drgM.getAge() > 17.0)
					{
						drgM.setDc("1150");
					}
					else
					{
						drgM.setDc("1151");
					}
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11J"))
				{
					if ((double) drgM.getAge() > 17.0)
					{
						// Discharge type 4 gives 1167 and another valid type gives 1159. An
						// invalid type sets no DC here, so the PCCL step below may not run.
						if (Condition.isEquals(drgM.getDischT(), "4"))
						{
							drgM.setDc("1167");
						}
						else if (Condition.isValidDischT(drgM.getDischT()))
						{
							drgM.setDc("1159");
						}
					}
					else
					{
						drgM.setDc("1160");
					}
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11B"))
				{
					drgM.setDc("1152");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11C"))
				{
					// Checked from most to least specific. All four AX flags give 1161 and mark
					// both recorded diagnoses used. 1162 and 1163 each need one diagnosis with its
					// matching procedure and mark only that diagnosis. An index is read only when
					// its flag is set, so the 255 default never reaches setSdxUsed.
					if (flags.isSdxAx99BX() && flags.isSdxAx99CX() && flags.isProcAx99PEX() && flags.isProcAx99PFX())
					{
						drgM.setDc("1161");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), flags.getNumSdxAx99BX(), flags.getNumSdxAx99CX()));
					}
					else if (flags.isSdxAx99CX() && flags.isProcAx99PFX())
					{
						drgM.setDc("1162");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), flags.getNumSdxAx99CX()));
					}
					else if (flags.isSdxAx99BX() && flags.isProcAx99PEX())
					{
						drgM.setDc("1163");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), flags.getNumSdxAx99BX()));
					}
					else if (flags.isProcAx11PCX())
					{
						drgM.setDc("1164");
					}
					else if (flags.isProcAx99PBX())
					{
						drgM.setDc("1165");
					}
					else
					{
						drgM.setDc("1153");
					}
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11D"))
				{
					drgM.setDc("1154");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11E"))
				{
					if (flags.isProcAx11PBX())
					{
						drgM.setDc("1112");
					}
					else
					{
						drgM.setDc("1155");
					}
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11F"))
				{
					drgM.setDc("1156");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11G"))
				{
					drgM.setDc("1157");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11H"))
				{
					drgM.setDc("1158");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "11K"))
				{
					drgM.setDc("1166");
				}
				else
				{
					// An unmatched principal diagnosis sets the DRG directly instead of a DC.
					drgM.setDrg("26509");
				}
			}
			// PCCL works on the same record object, so its return value is not needed.
			if (!Condition.isEmpty(drgM.getDc()) && drgM.isNextRecord() == false)
			{
				PCCL pccl = new PCCL();
				((MasterModule) pccl).process(drgM);
			}
			return drgM;
		}

		[LineNumberTable(116)]
		public MDC11()
		{
		}

		[LineNumberTable((ushort) 383)]
		public virtual DRGM process(DRGM drgM)
		{
			// process only delegates, so nothing is kept between calls.
			return MDC11.innerProcess(drgM);
		}
	}
}
