/*
 * Assigns a DC code, and in a few branches a DRG code as well, to a DRGM record from its procedure
 * codes, principal and secondary diagnosis codes, age, length values and discharge type. process
 * hands the record to innerProcess. innerProcess first fills a new MDC6D with flags found by
 * initSdx and initProc. It then tries a rule on 99PDX and length of stay, then a ranked scan of
 * the procedures, and finally, only if nothing was assigned, a choice by principal diagnosis
 * group. Once a DC is set and the record is not flagged as a next record, PCCL.process runs on the
 * same record, which is changed in place and returned.
 */
using System;
using com.drg5.model;
using com.drg5.model.util;
namespace com.drg51.module
{
	/// <summary>
	/// Module reached through the MasterModule process method; it keeps no fields, so each call
	/// depends only on the record passed in.
	/// </summary>
	[global::IKVM.Attributes.ImplementsAttribute(new string[]
	{
		"com.drg51.module.MasterModule"
	})]
	public class MDC6 : global::java.lang.Object, global::com.drg51.module.MasterModule
	{
		// Records in mdc6D whether any secondary diagnosis matches 99BX or 99CX, together with the
		// real index of the first match of each. It returns the same mdc6D object it was given, so
		// callers may ignore the return value or chain it.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[]
		{
			60,
			110,
			103,
			116,
			104,
			103,
			143,
			116,
			104,
			103,
			239,
			55,
			237,
			77
		})]
		internal static global::com.drg51.module.MDC6D initSdx(global::com.drg5.model.ManDxM[] mandx, global::com.drg51.module.MDC6D mdc6D)
		{
			// A null or empty array leaves every flag false and both indexes at their -1 default.
			if (mandx != null && mandx.Length > 0)
			{
				for (int i = 0; i < mandx.Length; i = (sbyte)(i + 1))
				{
					// The flag check keeps the first match only. If entries at positions 0 and 2
					// both match 99BX with real indexes 4 and 7, the stored index is 4.
					if (Condition.chkAxAndPdc(mandx[i].getAx(), "99BX") && !mdc6D.isSdxAx99BX())
					{
						mdc6D.setSdxAx99BX(true);
						// The real index is narrowed to a byte here, and later passed in that form
						// to Condition.setSdxUsed in innerProcess.
						mdc6D.setNumSdxAx99BX((byte)mandx[i].getRealIndex());
					}
					if (Condition.chkAxAndPdc(mandx[i].getAx(), "99CX") && !mdc6D.isSdxAx99CX())
					{
						mdc6D.setSdxAx99CX(true);
						mdc6D.setNumSdxAx99CX((byte)mandx[i].getRealIndex());
					}
				}
			}
			return mdc6D;
		}
		// Sets one MDC6D flag for each of six procedure axis codes found among the procedures and
		// returns the same mdc6D. Flags are only ever switched on, so the order of the procedures
		// does not change the result.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[]
		{
			78,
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
			41,
			237,
			91
		})]
		internal static global::com.drg51.module.MDC6D initProc(global::com.drg5.model.ManProcM[] manProcM, global::com.drg51.module.MDC6D mdc6D)
		{
			// A null or empty array leaves all six procedure flags false.
			if (manProcM != null && manProcM.Length > 0)
			{
				for (int i = 0; i < manProcM.Length; i = (sbyte)(i + 1))
				{
					if (Condition.chkAxAndPdc(manProcM[i].getAx(), "6PBX") && !mdc6D.isProcAx6PBX())
					{
						mdc6D.setProcAx6PBX(true);
					}
					if (Condition.chkAxAndPdc(manProcM[i].getAx(), "99PBX") && !mdc6D.isProcAx99PBX())
					{
						mdc6D.setProcAx99PBX(true);
					}
					if (Condition.chkAxAndPdc(manProcM[i].getAx(), "99PCX") && !mdc6D.isProcAx99PCX())
					{
						mdc6D.setProcAx99PCX(true);
					}
					if (Condition.chkAxAndPdc(manProcM[i].getAx(), "99PDX") && !mdc6D.isProcAx99PDX())
					{
						mdc6D.setProcAx99PDX(true);
					}
					if (Condition.chkAxAndPdc(manProcM[i].getAx(), "99PEX") && !mdc6D.isProcAx99PEX())
					{
						mdc6D.setProcAx99PEX(true);
					}
					if (Condition.chkAxAndPdc(manProcM[i].getAx(), "99PFX") && !mdc6D.isProcAx99PFX())
					{
						mdc6D.setProcAx99PFX(true);
					}
				}
			}
			return mdc6D;
		}
		// Runs the whole assignment for one record in three stages, each gated on the rank i
		// staying 0. Every stage writes straight into drgM, and the last stage may leave the DC
		// unset.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[]
		{
			110,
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
			70,
			113,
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
			107,
			37,
			135,
			106,
			107,
			167,
			106,
			107,
			162,
			101,
			109,
			37,
			135,
			107,
			37,
			135,
			106,
			107,
			167,
			106,
			107,
			162,
			101,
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
			37,
			135,
			107,
			107,
			168,
			107,
			107,
			163,
			101,
			109,
			37,
			135,
			107,
			37,
			135,
			107,
			107,
			168,
			107,
			107,
			163,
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
			99,
			133,
			109,
			37,
			135,
			107,
			37,
			135,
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
			109,
			37,
			138,
			141,
			109,
			37,
			135,
			107,
			107,
			168,
			107,
			107,
			200,
			107,
			107,
			163,
			101,
			109,
			37,
			138,
			107,
			37,
			135,
			105,
			107,
			107,
			168,
			107,
			107,
			139,
			200,
			105,
			107,
			107,
			168,
			107,
			107,
			139,
			195,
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
			105,
			107,
			107,
			168,
			107,
			107,
			139,
			163,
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
			104,
			107,
			139,
			99,
			162,
			102,
			105,
			40,
			134,
			108,
			232,
			159,
			21,
			242,
			160,
			239,
			102,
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
			112,
			102,
			37,
			135,
			112,
			112,
			144,
			107,
			37,
			135,
			109,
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
			114,
			112,
			112,
			144,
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
			144,
			144,
			107,
			37,
			135,
			114,
			112,
			112,
			144,
			107,
			37,
			135,
			112,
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
			141,
			173,
			203,
			117,
			103,
			137
		})]
		private static global::com.drg5.model.DRGM innerProcess(global::com.drg5.model.DRGM drgM)
		{
			// A new MDC6D for each record, so flags from one record never carry over into the
			// next.
			com.drg51.module.MDC6D mdc6D = new com.drg51.module.MDC6D();
			// i is the rank of the DC assigned so far, where 0 means none. A candidate replaces
			// the current DC only when i is 0 or i is at least its rank, so smaller ranks take
			// priority.
			int i = 0;
			mdc6D = com.drg51.module.MDC6.initSdx(drgM.getManSdxDesc(), mdc6D);
			mdc6D = com.drg51.module.MDC6.initProc(drgM.getManProc(), mdc6D);
			// First stage: 99PDX with a length of stay of at least 21 gives 0633 (rank 1) when
			// 99PCX is also present, and 0634 (rank 2) otherwise.
			if (mdc6D.isProcAx99PDX() && drgM.getLos() >= 21)
			{
				if (mdc6D.isProcAx99PCX())
				{
					if (i >= 1 || i == 0)
					{
						drgM.setDc("0633");
						i = 1;
					}
				}
				else if (i >= 2 || i == 0)
				{
					drgM.setDc("0634");
					i = 2;
				}
			}
			// Second stage runs only when the first stage assigned nothing and procedures exist.
			// Each procedure group is tested in the order written, and only the first matching
			// group is used for each entry.
			if (drgM.getManProc() != null && i == 0)
			{
				for (int j = 0; j < drgM.getManProc().Length; j = (short)(j + 1))
				{
					// A 6PS match with rank 3 takes the DC and stops the scan at once, so no later
					// entry can replace 0627.
					if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PS"))
					{
						if (i >= 3 || i == 0)
						{
							drgM.setDc("0627");
							i = 3;
							break;
						}
						// Reached when 6PS matched but a smaller rank is already held; the
						// remaining tests for this entry are skipped.
						continue;
					}
					if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PV"))
					{
						if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6A"))
						{
							if (i >= 4 || i == 0)
							{
								drgM.setDc("0630");
								i = 4;
							}
						}
						else if (i >= 5 || i == 0)
						{
							drgM.setDc("0631");
							i = 5;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PE"))
					{
						if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6A"))
						{
							if (i >= 6 || i == 0)
							{
								drgM.setDc("0601");
								i = 6;
							}
						}
						else if (i >= 7 || i == 0)
						{
							drgM.setDc("0602");
							i = 7;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PA"))
					{
						// Worked example: an earlier entry matched 6PD and set 0608 with rank 15.
						// A later 6PA entry passes 15 >= 8 and sets 0604 with rank 8. A 6PC entry
						// after that fails 8 >= 16, so 0604 stays.
						if (i >= 8 || i == 0)
						{
							drgM.setDc("0604");
							i = 8;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PB"))
					{
						if (i >= 9 || i == 0)
						{
							drgM.setDc("0603");
							i = 9;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PT"))
					{
						if (i >= 10 || i == 0)
						{
							drgM.setDc("0628");
							i = 10;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PK"))
					{
						// Here the principal diagnosis PDC must equal 6A exactly, ignoring case,
						// instead of going through Condition.chkAxAndPdc.
						if (string.Equals(drgM.getManPdx().getPdc(), "6A", StringComparison.OrdinalIgnoreCase))
						{
							if (i >= 11 || i == 0)
							{
								drgM.setDc("0613");
								i = 11;
							}
						}
						else if (i >= 12 || i == 0)
						{
							drgM.setDc("0614");
							i = 12;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PM"))
					{
						if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "6BX"))
						{
							if (i >= 13 || i == 0)
							{
								drgM.setDc("0616");
								i = 13;
							}
						}
						else if (i >= 14 || i == 0)
						{
							drgM.setDc("0617");
							i = 14;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PD"))
					{
						if (i >= 15 || i == 0)
						{
							drgM.setDc("0608");
							i = 15;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PC"))
					{
						if (i >= 16 || i == 0)
						{
							drgM.setDc("0605");
							i = 16;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PL"))
					{
						if (i >= 17 || i == 0)
						{
							drgM.setDc("0615");
							i = 17;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PU"))
					{
						if (i >= 18 || i == 0)
						{
							drgM.setDc("0629");
							i = 18;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PJ"))
					{
						if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "6CX"))
						{
							if (i >= 19 || i == 0)
							{
								drgM.setDc("0632");
								i = 19;
							}
						}
						else if (i >= 20 || i == 0)
						{
							drgM.setDc("0607");
							i = 20;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PG") || Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PH"))
					{
						// Ages above 14 split 6PH (0610) from 6PG (0611). At age 14 or below, both
						// give 0612 with rank 23.
						if (drgM.getAge() > 14f)
						{
							if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PH"))
							{
								if (i >= 21 || i == 0)
								{
									drgM.setDc("0610");
									i = 21;
								}
							}
							else if (i >= 22 || i == 0)
							{
								drgM.setDc("0611");
								i = 22;
							}
						}
						else if (i >= 23 || i == 0)
						{
							drgM.setDc("0612");
							i = 23;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PN"))
					{
						if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "6BX"))
						{
							// A positive getCallos picks the first DC of each pair. Otherwise the
							// second DC is set together with a fixed DRG.
							if (drgM.getCallos() > 0)
							{
								if (i >= 24 || i == 0)
								{
									drgM.setDc("0619");
									i = 24;
								}
							}
							else if (i >= 25 || i == 0)
							{
								drgM.setDc("0620");
								drgM.setDrg("06209");
								i = 25;
							}
						}
						else if (drgM.getCallos() > 0)
						{
							if (i >= 26 || i == 0)
							{
								drgM.setDc("0621");
								i = 26;
							}
						}
						else if (i >= 27 || i == 0)
						{
							drgM.setDc("0622");
							drgM.setDrg("06229");
							i = 27;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PP"))
					{
						if (i >= 28 || i == 0)
						{
							drgM.setDc("0623");
							i = 28;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PQ"))
					{
						if (drgM.getCallos() > 0)
						{
							if (i >= 29 || i == 0)
							{
								drgM.setDc("0624");
								i = 29;
							}
						}
						else if (i >= 30 || i == 0)
						{
							drgM.setDc("0625");
							drgM.setDrg("06259");
							i = 30;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PF"))
					{
						if (i >= 31 || i == 0)
						{
							drgM.setDc("0609");
							i = 31;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[j].getPdc(), "6PR"))
					{
						if (i >= 32 || i == 0)
						{
							drgM.setDc("0626");
							drgM.setDrg("06269");
							i = 32;
						}
					}
					else
					{
						// A procedure outside every listed group is handed to Condition.calProc26
						// with the current rank, the top rank 32 used above and the current DC.
						// The DC and rank it returns are adopted as they are.
						Result26 result = Condition.calProc26(drgM.getManProc()[j], (byte)i, 32, drgM.getDc());
						drgM.setDc(result.getCurDC());
						// The returned rank is read as a signed byte before being widened back to
						// int.
						i = (int)((sbyte)result.getCurHierar());
					}
				}
			}
			// Third stage runs only when neither procedure stage set a rank. The DC is then chosen
			// from the principal diagnosis PDC group, with age or discharge type deciding inside
			// some groups.
			if (i == 0)
			{
				if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6A"))
				{
					// The checks run from the most combined case to the least. When both secondary
					// flags and both 99PEX and 99PFX are set, 0668 wins even though 0669 and 0670
					// would also match.
					if (mdc6D.isSdxAx99BX() && mdc6D.isSdxAx99CX() && mdc6D.isProcAx99PEX() && mdc6D.isProcAx99PFX())
					{
						drgM.setDc("0668");
						// Both secondary diagnosis indexes saved by initSdx are passed on, marking
						// which entries of getManSdx were used.
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte)mdc6D.getNumSdxAx99BX(), (byte)mdc6D.getNumSdxAx99CX()));
					}
					else if (mdc6D.isSdxAx99CX() && mdc6D.isProcAx99PFX())
					{
						drgM.setDc("0669");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte)mdc6D.getNumSdxAx99CX()));
					}
					else if (mdc6D.isSdxAx99BX() && mdc6D.isProcAx99PEX())
					{
						drgM.setDc("0670");
						drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), (byte)mdc6D.getNumSdxAx99BX()));
					}
					else if (mdc6D.isProcAx6PBX())
					{
						drgM.setDc("0671");
					}
					else if (mdc6D.isProcAx99PBX())
					{
						drgM.setDc("0672");
					}
					else if (Condition.isEquals(drgM.getDischT(), "4"))
					{
						drgM.setDc("0673");
					}
					else if (Condition.isValidDischT(drgM.getDischT()))
					{
						drgM.setDc("0650");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6B"))
				{
					// Strictly older than 64: age 64 gives 0652 and age 65 gives 0651. The groups
					// further down split the same way at 9.
					if (drgM.getAge() > 64f)
					{
						drgM.setDc("0651");
					}
					else
					{
						drgM.setDc("0652");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6C"))
				{
					drgM.setDc("0653");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6D"))
				{
					drgM.setDc("0654");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6E"))
				{
					drgM.setDc("0655");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6F"))
				{
					if (Condition.isEquals(drgM.getDischT(), "4"))
					{
						drgM.setDc("0674");
					}
					else if (Condition.isValidDischT(drgM.getDischT()))
					{
						drgM.setDc("0656");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6G"))
				{
					if (drgM.getAge() > 9f)
					{
						drgM.setDc("0657");
					}
					else
					{
						drgM.setDc("0658");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6H"))
				{
					if (drgM.getAge() > 9f)
					{
						drgM.setDc("0666");
					}
					else
					{
						drgM.setDc("0667");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6J"))
				{
					if (Condition.isEquals(drgM.getDischT(), "4"))
					{
						drgM.setDc("0675");
					}
					else if (Condition.isValidDischT(drgM.getDischT()))
					{
						drgM.setDc("0660");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6K"))
				{
					drgM.setDc("0661");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6L"))
				{
					if (drgM.getAge() > 9f)
					{
						drgM.setDc("0662");
					}
					else
					{
						drgM.setDc("0663");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "6M"))
				{
					if (drgM.getAge() > 9f)
					{
						drgM.setDc("0664");
					}
					else
					{
						drgM.setDc("0665");
					}
				}
				else
				{
					// No group matched, so only the DRG is set here and the DC is not touched.
					drgM.setDrg("26509");
				}
			}
			// PCCL runs only when a DC is present and the record is not a next record; otherwise
			// the record is returned without it.
			if (!Condition.isEmpty(drgM.getDc()) && !drgM.isNextRecord())
			{
				com.drg51.module.PCCL pccl = new com.drg51.module.PCCL();
				pccl.process(drgM);
			}
			return drgM;
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(107)]
		public MDC6()
		{
		}
		// Entry point for the module; it only delegates to innerProcess and returns that same
		// record.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(521)]
		public virtual global::com.drg5.model.DRGM process(global::com.drg5.model.DRGM drgM)
		{
			return com.drg51.module.MDC6.innerProcess(drgM);
		}
	}
}
