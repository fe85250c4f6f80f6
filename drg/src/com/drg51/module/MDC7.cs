/*
 * Assigns a Dc code to a DRGM record through the MasterModule process entry. innerProcess first
 * scans the record's ManSdxDesc diagnoses and ManProc procedures into a fresh MDC7D flag set. It
 * then picks a code in three tiers: a 99PDX procedure with getLos() of at least 21; otherwise each
 * procedure's Pdc, ranked by a local hierarchy number where a lower rank wins; otherwise the
 * principal diagnosis Pdc together with the flags, or a fallback Drg. When a Dc is set and
 * isNextRecord() is false, the record is passed on to a PCCL module.
 */
using System;
using IKVM.Runtime;
using IKVM.Attributes;
using java.lang;
namespace com.drg51.module
{
	/// <summary>
	/// Holds no fields, because every call builds its own MDC7D.
	/// </summary>
	[ImplementsAttribute(new string[]
	{
		"com.drg51.module.MasterModule"
	})]
	public class MDC7 : java.lang.Object, com.drg51.module.MasterModule
	{
		// For 99BX and for 99CX, records whether any diagnosis's Ax passes Condition.chkAxAndPdc,
		// and the getRealIndex of the first diagnosis that does; later matches are ignored because
		// the flag is already set. A null or empty array returns flags unchanged, and the object
		// passed in is modified and returned.
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			69,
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
		internal static MDC7D initSdx(com.drg5.model.ManDxM[] diagnoses, MDC7D flags)
		{
			if (diagnoses != null && diagnoses.Length > 0)
			{
				for (int index = 0; index < diagnoses.Length; index += 1)
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(diagnoses[index].getAx(), "99BX") && !flags.isSdxAx99BX())
					{
						flags.setSdxAx99BX(true);
						// The index is narrowed to a byte, so a real index above 255 wraps; it is
						// later handed to Condition.setSdxUsed.
						flags.setNumSdxAx99BX((byte)diagnoses[index].getRealIndex());
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(diagnoses[index].getAx(), "99CX") && !flags.isSdxAx99CX())
					{
						flags.setSdxAx99CX(true);
						flags.setNumSdxAx99CX((byte)diagnoses[index].getRealIndex());
					}
				}
			}
			return flags;
		}
		// Sets one flag per code when any procedure's Ax matches it. Unlike initSdx, no position
		// is kept, and one procedure can set several flags because each test is independent.
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			87,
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
			135,
			116,
			104,
			231,
			37,
			237,
			95
		})]
		internal static MDC7D initProc(com.drg5.model.ManProcM[] procedures, MDC7D flags)
		{
			if (procedures != null && procedures.Length > 0)
			{
				for (int index = 0; index < procedures.Length; index += 1)
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[index].getAx(), "7PBX") && !flags.isProcAx7PBX())
					{
						flags.setProcAx7PBX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[index].getAx(), "7PDX") && !flags.isProcAx7PDX())
					{
						flags.setProcAx7PDX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[index].getAx(), "99PBX") && !flags.isProcAx99PBX())
					{
						flags.setProcAx99PBX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[index].getAx(), "99PCX") && !flags.isProcAx99PCX())
					{
						flags.setProcAx99PCX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[index].getAx(), "99PDX") && !flags.isProcAx99PDX())
					{
						flags.setProcAx99PDX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[index].getAx(), "99PEX") && !flags.isProcAx99PEX())
					{
						flags.setProcAx99PEX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procedures[index].getAx(), "99PFX") && !flags.isProcAx99PFX())
					{
						flags.setProcAx99PFX(true);
					}
				}
			}
			return flags;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			123,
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
			104,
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
			104,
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
			171,
			242,
			160,
			89,
			102,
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
			MDC7D flags = new MDC7D();
			// 0 means no code has been chosen yet; a nonzero value ranks the chosen code, and in
			// the procedure loop a lower rank overrides a higher one.
			int hierarchy = 0;
			flags = initSdx(drgM.getManSdxDesc(), flags);
			flags = initProc(drgM.getManProc(), flags);
			// With 99PDX and getLos() of 21 or more (20 does not qualify), the code is 0712 if
			// 99PCX is also present, else 0713. The nonzero hierarchy then skips both the
			// procedure loop and the diagnosis fallback.
			if (flags.isProcAx99PDX() && drgM.getLos() >= 21)
			{
				if (flags.isProcAx99PCX())
				{
					if (hierarchy >= 1 || hierarchy == 0)
					{
						drgM.setDc("0712");
						hierarchy = 1;
					}
				}
				else
				{
					if (hierarchy >= 2 || hierarchy == 0)
					{
						drgM.setDc("0713");
						hierarchy = 2;
					}
				}
			}
			// Each match writes its code only if the hierarchy is 0 or at least the match's rank,
			// so the lowest rank wins whatever the order. Example: 7PC without 7PBX gives 0705 at
			// rank 10, and a later 7PD (rank 11) leaves it alone. With 7PD first, it gives 0706 at
			// 11, which the later 7PC replaces with 0705 at 10.
			if (drgM.getManProc() != null && hierarchy == 0)
			{
				for (short procIndex = 0; procIndex < drgM.getManProc().Length; procIndex += 1)
				{
					// A 7PA match sets 0701 and ends the loop unless a rank below 3 is already
					// held, in which case that procedure is skipped. The 7PB test below runs only
					// for procedures that did not match 7PA.
					if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[procIndex].getPdc(), "7PA"))
					{
                        if (hierarchy < 3 && hierarchy != 0)
						{
							continue;
						}
						drgM.setDc("0701");
						hierarchy = 3;
						break;
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[procIndex].getPdc(), "7PB"))
					{
						// 7PB splits on the principal diagnosis Pdc: 7B gives 0702 (rank 4),
						// anything else gives 0703 (rank 5).
						if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "7B"))
						{
							if (hierarchy >= 4 || hierarchy == 0)
							{
								drgM.setDc("0702");
								hierarchy = 4;
							}
						}
						else
						{
							if (hierarchy >= 5 || hierarchy == 0)
							{
								drgM.setDc("0703");
								hierarchy = 5;
							}
						}
					}
					else
					{
						if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[procIndex].getPdc(), "7PG"))
						{
							if (hierarchy >= 6 || hierarchy == 0)
							{
								drgM.setDc("0711");
								hierarchy = 6;
							}
						}
						else
						{
							if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[procIndex].getPdc(), "7PF"))
							{
								// Both 7PF and 7PC split on whether any procedure carried the 7PBX
								// Ax flag, not only the current one.
								if (flags.isProcAx7PBX())
								{
									if (hierarchy >= 7 || hierarchy == 0)
									{
										drgM.setDc("0709");
										hierarchy = 7;
									}
								}
								else
								{
									if (hierarchy >= 8 || hierarchy == 0)
									{
										drgM.setDc("0710");
										hierarchy = 8;
									}
								}
							}
							else
							{
								if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[procIndex].getPdc(), "7PC"))
								{
									if (flags.isProcAx7PBX())
									{
										if (hierarchy >= 9 || hierarchy == 0)
										{
											drgM.setDc("0704");
											hierarchy = 9;
										}
									}
									else
									{
										if (hierarchy >= 10 || hierarchy == 0)
										{
											drgM.setDc("0705");
											hierarchy = 10;
										}
									}
								}
								else
								{
									if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[procIndex].getPdc(), "7PD"))
									{
										if (hierarchy >= 11 || hierarchy == 0)
										{
											drgM.setDc("0706");
											hierarchy = 11;
										}
									}
									else
									{
										if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[procIndex].getPdc(), "7PE"))
										{
											if (hierarchy >= 12 || hierarchy == 0)
											{
												drgM.setDc("0707");
												hierarchy = 12;
											}
										}
										else
										{
											if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[procIndex].getPdc(), "7PH"))
											{
												if (hierarchy >= 13 || hierarchy == 0)
												{
													drgM.setDc("0708");
													hierarchy = 13;
												}
											}
											else
											{
												// A Pdc outside the listed groups goes to
												// Condition.calProc26 with the current rank, 13 and
												// the current Dc. The returned Result26 supplies
												// both the Dc and the hierarchy, and a nonzero
												// result skips the fallback below.
												com.drg5.model.Result26 result = com.drg5.model.util.Condition.calProc26(drgM.getManProc()[procIndex], (byte)hierarchy, 13, drgM.getDc());
												drgM.setDc(result.getCurDC());
												hierarchy = (sbyte)result.getCurHierar();
											}
										}
									}
								}
							}
						}
					}
				}
			}
			// Reached when ManProc is null or no procedure rule left a nonzero hierarchy; the
			// principal diagnosis Pdc then selects the code.
			if (hierarchy == 0)
			{
				if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "7A"))
				{
					drgM.setDc("0750");
				}
				else
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "7B"))
					{
						// The tests run from most conditions to fewest. 0756 needs all four flags
						// and marks both recorded diagnosis indexes as used, while 0757 and 0758
						// each mark the one index they rely on.
						if (flags.isSdxAx99BX() && flags.isSdxAx99CX() && flags.isProcAx99PEX() && flags.isProcAx99PFX())
						{
							drgM.setDc("0756");
							drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), (byte)flags.getNumSdxAx99BX(), (byte)flags.getNumSdxAx99CX()));
						}
						else
						{
							if (flags.isSdxAx99CX() && flags.isProcAx99PFX())
							{
								drgM.setDc("0757");
								drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), (byte)flags.getNumSdxAx99CX()));
							}
							else
							{
								if (flags.isSdxAx99BX() && flags.isProcAx99PEX())
								{
									drgM.setDc("0758");
									drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), (byte)flags.getNumSdxAx99BX()));
								}
								else
								{
									if (flags.isProcAx7PDX())
									{
										drgM.setDc("0759");
									}
									else
									{
										if (flags.isProcAx99PBX())
										{
											drgM.setDc("0760");
										}
										else
										{
											// Discharge type "4" gives 0761. Otherwise 0751 is set
											// only if Condition.isValidDischT accepts the value,
											// so a rejected one sets no Dc here.
											if (com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "4"))
											{
												drgM.setDc("0761");
											}
											else
											{
												if (com.drg5.model.util.Condition.isValidDischT(drgM.getDischT()))
												{
													drgM.setDc("0751");
												}
											}
										}
									}
								}
							}
						}
					}
					else
					{
						if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "7C"))
						{
							drgM.setDc("0753");
						}
						else
						{
							if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "7D"))
							{
								drgM.setDc("0754");
							}
							else
							{
								if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "7E"))
								{
									drgM.setDc("0755");
								}
								else
								{
									// No listed Pdc group matched, so a Drg value is set directly
									// instead of a Dc.
									drgM.setDrg("26509");
								}
							}
						}
					}
				}
			}
			// PCCL receives the same record object, which is then returned.
			if (!com.drg5.model.util.Condition.isEmpty(drgM.getDc()) && !drgM.isNextRecord())
			{
				PCCL pcclModule = new PCCL();
				((MasterModule)pcclModule).process(drgM);
			}
			return drgM;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[LineNumberTable(116)]
		public MDC7()
		{
		}
		// Delegates to innerProcess and returns the same DRGM instance it was given.
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[LineNumberTable(335)]
		public virtual com.drg5.model.DRGM process(com.drg5.model.DRGM drgM)
		{
			return innerProcess(drgM);
		}
	}
}
