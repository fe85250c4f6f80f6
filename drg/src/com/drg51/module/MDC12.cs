/*
 * Assigns a DC, or in one fallback a DRG, to a DRGM record using the same stages as MDC11 with
 * codes carrying the 12 prefix. initSdx and initProc fill a fresh MDC12D, and a long-stay rule
 * runs first. Next comes a ranked scan of procedure PDC codes in which a smaller nonzero rank
 * wins, and, if no rank was taken, a choice by principal diagnosis PDC. The ranks in the scan run
 * from 3 to 10. A chosen DC on a record not marked as next sends the same object on to PCCL.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
	[Implements(new string[]{"com.drg51.module.MasterModule"})]
	public class MDC12 : java.lang.Object, MasterModule
	{
		// Keeps the flag and the first getRealIndex for secondary diagnoses with AX 99BX or 99CX;
		// later matches do not overwrite them.
		[LineNumberTable(new byte[]{
			60, 110, 135, 116, 104, 103, 143, 116, 104, 
			103, 239, 54, 237, 78
		})]
		internal static MDC12D initSdx(ManDxM[] sdxList, MDC12D flags)
		{
			if (sdxList != null && sdxList.Length > 0)
			{
				for (int i = 0;i < sdxList.Length;i = (sbyte) (i + 1))
				{
					if (Condition.chkAxAndPdc(sdxList[i].getAx(), "99BX") && !flags.isSdxAx99BX())
					{
						flags.setSdxAx99BX(true);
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

		// Sets six procedure presence flags. 12PBX takes the place of MDC11's 11PBX and 11PCX
		// checks.
		[LineNumberTable(new byte[]{
			79, 110, 103, 116, 104, 135, 116, 104, 135, 
			116, 104, 135, 116, 104, 135, 116, 104, 135, 
			116, 104, 231, 41, 237, 91
		})]
		internal static MDC12D initProc(ManProcM[] procList, MDC12D flags)
		{
			if (procList != null && procList.Length > 0)
			{
				for (int i = 0;i < procList.Length;i = (sbyte) (i + 1))
				{
					if (Condition.chkAxAndPdc(procList[i].getAx(), "12PBX") && !flags.isProcAx12PBX())
					{
						flags.setProcAx12PBX(true);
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
			111, 102, 98, 109, 141, 104, 106, 104, 103, 107, 
			164, 103, 107, 226, 69, 113, 103, 109, 37, 135, 
			106, 107, 98, 133, 109, 37, 135, 106, 107, 130, 
			101, 109, 37, 135, 106, 107, 130, 101, 109, 37, 
			135, 107, 37, 135, 106, 107, 167, 106, 107, 162, 
			101, 109, 37, 135, 106, 107, 130, 101, 109, 37, 
			135, 107, 107, 131, 101, 109, 37, 135, 104, 107, 
			131, 130, 102, 105, 40, 134, 108, 232, 1, 242, 
			160, 67, 102, 122, 112, 112, 107, 103, 46, 143, 
			112, 107, 103, 39, 143, 112, 107, 103, 39, 143, 
			104, 112, 104, 144, 144, 107, 37, 135, 112, 107, 
			37, 135, 109, 107, 37, 135, 109, 107, 37, 135, 
			141, 203, 117, 103, 137
		})]
		private static DRGM innerProcess(DRGM drgM)
		{
			MDC12D flags = new MDC12D();
			sbyte hierarchy = 0;
			flags = MDC12.initSdx(drgM.getManSdxDesc(), flags);
			flags = MDC12.initProc(drgM.getManProc(), flags);
			// With LOS of at least 21, the result is 1209 with a 99PCX procedure and 1210 without;
			// hierarchy is still 0, so both guards pass.
			if (flags.isProcAx99PDX() && drgM.getLos() >= (short) 21)
			{
				if (flags.isProcAx99PCX())
				{
					if (hierarchy >= (short) 1 || hierarchy == (short) 0)
					{
						drgM.setDc("1209");
						hierarchy = (sbyte) 1;
					}
				}
				else if (hierarchy >= (short) 2 || hierarchy == (short) 0)
				{
					drgM.setDc("1210");
					hierarchy = (sbyte) 2;
				}
			}
			if (drgM.getManProc() != null && hierarchy == (short) 0)
			{
				for (int i = 0;i < drgM.getManProc().Length;i = (int) (short) (i + 1))
				{
					// 12PA takes rank 3 and ends the scan. Only a rank of 1 or 2 returned by
					// calProc26 can cause it to be skipped.
					if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "12PA"))
					{
						if (hierarchy < (short) 3 && hierarchy != (short) 0)
						{
							continue;
						}
						drgM.setDc("1201");
						hierarchy = (sbyte) 3;
						break;
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "12PB"))
					{
						// 12PB ranks above 12PD. With 12PD first and then 12PB, the DC goes from
						// 1204 to 1202, because 5 >= 4.
						if (hierarchy >= (short) 4 || hierarchy == (short) 0)
						{
							drgM.setDc("1202");
							hierarchy = (sbyte) 4;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "12PD"))
					{
						if (hierarchy >= (short) 5 || hierarchy == (short) 0)
						{
							drgM.setDc("1204");
							hierarchy = (sbyte) 5;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "12PF"))
					{
						// 12PF splits on the principal diagnosis: 12A gives 1206 at rank 6, and
						// any other gives 1207 at rank 7.
						if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "12A"))
						{
							if (hierarchy >= (short) 6 || hierarchy == (short) 0)
							{
								drgM.setDc("1206");
								hierarchy = (sbyte) 6;
							}
						}
						else if (hierarchy >= (short) 7 || hierarchy == (short) 0)
						{
							drgM.setDc("1207");
							hierarchy = (sbyte) 7;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "12PC"))
					{
						if (hierarchy >= (short) 8 || hierarchy == (short) 0)
						{
							drgM.setDc("1203");
							hierarchy = (sbyte) 8;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "12PG"))
					{
						if (hierarchy >= (short) 9 || hierarchy == (short) 0)
						{
							drgM.setDc("1208");
							hierarchy = (sbyte) 9;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "12PE"))
					{
						if (hierarchy >= (short) 10 || hierarchy == (short) 0)
						{
							drgM.setDc("1205");
							hierarchy = (sbyte) 10;
						}
					}
					else
					{
						// 10 is the largest rank named in this loop. The DC and rank that
						// calProc26 returns replace both local values.
						Result26 result = Condition.calProc26(drgM.getManProc()[i], (byte) hierarchy, 10, drgM.getDc());
						drgM.setDc(result.getCurDC());
						hierarchy = (sbyte) result.getCurHierar();
					}
				}
			}
			if (hierarchy == (short) 0)
			{
				if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "12A"))
				{
					// Same order as MDC11's 11C rule: both diagnoses with 99PEX and 99PFX give
					// 1255; single pairs give 1256 or 1257; then 12PBX gives 1258, 99PBX gives
					// 1259, and otherwise 1250.
					if (flags.isSdxAx99BX() && flags.isSdxAx99CX() && flags.isProcAx99PEX() && flags.isProcAx99PFX())
					{
						drgM.setDc("1255");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte) flags.getNumSdxAx99BX(), (byte) flags.getNumSdxAx99CX()));
					}
					else if (flags.isSdxAx99CX() && flags.isProcAx99PFX())
					{
						drgM.setDc("1256");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte) flags.getNumSdxAx99CX()));
					}
					else if (flags.isSdxAx99BX() && flags.isProcAx99PEX())
					{
						drgM.setDc("1257");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte) flags.getNumSdxAx99BX()));
					}
					else if (flags.isProcAx12PBX())
					{
						drgM.setDc("1258");
					}
					else if (flags.isProcAx99PBX())
					{
						drgM.setDc("1259");
					}
					else
					{
						drgM.setDc("1250");
					}
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "12B"))
				{
					drgM.setDc("1251");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "12C"))
				{
					drgM.setDc("1252");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "12D"))
				{
					drgM.setDc("1253");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "12E"))
				{
					drgM.setDc("1254");
				}
				else
				{
					// An unmatched principal diagnosis sets the DRG, not the DC.
					drgM.setDrg("26509");
				}
			}
			// Runs only when a DC was chosen and the record is not marked as a next record; PCCL
			// changes the same object.
			if (!Condition.isEmpty(drgM.getDc()) && drgM.isNextRecord() == false)
			{
				PCCL pccl = new PCCL();
				((MasterModule) pccl).process(drgM);
			}
			return drgM;
		}

		[LineNumberTable(107)]
		public MDC12()
		{
		}

		// Returns true when at least one procedure has a non-negative procedure group and is
		// flagged for DRG use; the count is only compared with zero.
		[LineNumberTable(new byte[]
		{
			160, 183, 98, 132, 117, 229, 61, 233, 70, 
			100, 130
		})]
		private static bool IsORProc(ManProcM[] procList)
		{
			int count = 0;
			for (int i = 0; i < procList.Length; i++)
			{
				if (procList[i].getProcGr() >= 0 && procList[i].getDrgUse())
				{
					count = (sbyte) (count + 1);
				}
			}
			return count > 0;
		}

		[LineNumberTable((ushort) 312)]
		public virtual DRGM process(DRGM drgM)
		{
			// Delegates, so the module keeps no state between calls.
			return MDC12.innerProcess(drgM);
		}
	}
}
