/*
 * Assigns a dc code, or failing that a DRG, to a DRGM record. innerProcess first fills a fresh
 * MDC9D with flags from the record's secondary diagnoses, their descriptive list and its
 * procedures. It then picks a code in three stages: a length-of-stay check, a walk over the
 * procedures that keeps the highest-priority match, and a fallback on the principal diagnosis pdc.
 * Priority is tracked in chosenRank, where a smaller nonzero number wins and 0 means nothing has
 * been chosen yet. When a dc results and the record is not flagged as a next record, PCCL
 * processing runs on the same object.
 */
using System;
using System.Runtime.CompilerServices;
using com.drg5.model;
using com.drg5.model.util;
using IKVM.Attributes;
using ikvm.@internal;
using java.lang;
using java.text;
using java.util;
using Math = System.Math;
using ArithmeticException = System.ArithmeticException;
using StringBuilder = System.Text.StringBuilder;
namespace com.drg51.module
{
	/// <summary>
	/// Implements MasterModule through process, which hands the record to the static innerProcess;
	/// the class has no fields, so one instance can handle any number of records.
	/// </summary>
	[ImplementsAttribute(new string[] { "com.drg51.module.MasterModule" })]
	public class MDC9 : java.lang.Object, com.drg51.module.MasterModule
	{

		// Scans the secondary diagnoses for the first whose pdc matches "9E", recording the flag
		// and that entry's position in the array. The isSdxPdc9E guard keeps only the first match:
		// matches at positions 1 and 3 store 1. A null or empty array leaves mdc9D unchanged, and
		// the same object is returned for chaining.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTableAttribute(new byte[] { 160, 66, 104, 132, 116, 104, 103, 231, 59, 234, 73 })]
		internal static com.drg51.module.MDC9D initSdxPdc(com.drg5.model.ManDxM[] listSdxs, com.drg51.module.MDC9D mdc9D)
		{
			if (listSdxs != null && listSdxs.Length > 0)
			{
				int iSdx = 0;
				while (iSdx < listSdxs.Length)
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(listSdxs[iSdx].getPdc(), "9E") && !mdc9D.isSdxPdc9E())
					{
						mdc9D.setSdxPdc9E(true);
						// Stores the loop position rather than getRealIndex as initSdx does;
						// innerProcess later passes this value to setSdxUsed.
						mdc9D.setNumSdxPdc9E((byte)iSdx);
					}
					iSdx++;
				}
			}
			return mdc9D;
		}

		// Checks each descriptive secondary's ax for "99BX" and "99CX" independently, so one entry
		// can set both flags. Each flag keeps its first match and records that entry's
		// getRealIndex for the setSdxUsed calls in the 9E fallback.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTableAttribute(new byte[] { 160, 80, 110, 135, 116, 104, 103, 143, 116, 104, 103, 239, 54, 237, 78 })]
		internal static com.drg51.module.MDC9D initSdx(com.drg5.model.ManDxM[] listSdxsDesc, com.drg51.module.MDC9D mdc9D)
		{
			if (listSdxsDesc != null && listSdxsDesc.Length > 0)
			{
				int iSdx = 0;
				while (iSdx < listSdxsDesc.Length)
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(listSdxsDesc[iSdx].getAx(), "99BX") && !mdc9D.isSdxAx99BX())
					{
						mdc9D.setSdxAx99BX(true);
						mdc9D.setNumSdxAx99BX((byte)listSdxsDesc[iSdx].getRealIndex());
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listSdxsDesc[iSdx].getAx(), "99CX") && !mdc9D.isSdxAx99CX())
					{
						mdc9D.setSdxAx99CX(true);
						mdc9D.setNumSdxAx99CX((byte)listSdxsDesc[iSdx].getRealIndex());
					}
					iSdx++;
				}
			}
			return mdc9D;
		}

		// Records as booleans which pdc and ax codes appear anywhere in the procedure list. Each
		// check is independent, so one procedure may set several flags, and once set a flag is not
		// cleared here. Unlike the diagnosis scans, no positions are kept.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTableAttribute(new byte[] { 160, 99, 110, 103, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 231, 17, 237, 115 })]
		internal static com.drg51.module.MDC9D initProc(com.drg5.model.ManProcM[] listProcs, com.drg51.module.MDC9D mdc9D)
		{
			if (listProcs != null && listProcs.Length > 0)
			{
				int iProc = 0;
				while (iProc < listProcs.Length)
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getPdc(), "9PB") && !mdc9D.isProcPdc9PB())
					{
						mdc9D.setProcPdc9PB(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getPdc(), "9PC") && !mdc9D.isProcPdc9PC())
					{
						mdc9D.setProcPdc9PC(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "9PCX") && !mdc9D.isProcAx9PCX())
					{
						mdc9D.setProcAx9PCX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "9PBX") && !mdc9D.isProcAx9PBX())
					{
						mdc9D.setProcAx9PBX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "9PDX") && !mdc9D.isProcAx9PDX())
					{
						mdc9D.setProcAx9PDX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "9PEX") && !mdc9D.isProcAx9PEX())
					{
						mdc9D.setProcAx9PEX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "9PFX") && !mdc9D.isProcAx9PFX())
					{
						mdc9D.setProcAx9PFX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "99PBX") && !mdc9D.isProcAx99PBX())
					{
						mdc9D.setProcAx99PBX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "99PCX") && !mdc9D.isProcAx99PCX())
					{
						mdc9D.setProcAx99PCX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "99PDX") && !mdc9D.isProcAx99PDX())
					{
						mdc9D.setProcAx99PDX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "99PEX") && !mdc9D.isProcAx99PEX())
					{
						mdc9D.setProcAx99PEX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(listProcs[iProc].getAx(), "99PFX") && !mdc9D.isProcAx99PFX())
					{
						mdc9D.setProcAx99PFX(true);
					}
					iProc++;
				}
			}
			return mdc9D;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTableAttribute(new byte[] { 160, 155, 102, 98, 109, 109, 141, 104, 106, 104, 103, 107, 164, 103, 107, 226, 70, 113, 103, 109, 37, 135, 106, 107, 98, 133, 109, 37, 138, 107, 37, 135, 104, 106, 107, 98, 165, 106, 107, 98, 197, 104, 106, 107, 98, 165, 106, 107, 98, 229, 69, 109, 37, 138, 104, 106, 107, 98, 165, 107, 37, 135, 104, 107, 107, 99, 102, 42, 138, 97, 103, 6, 202, 165, 107, 107, 99, 197, 109, 37, 135, 107, 107, 99, 133, 109, 37, 135, 109, 37, 138, 107, 37, 135, 104, 107, 107, 99, 102, 42, 138, 98, 44, 202, 165, 109, 37, 135, 107, 107, 99, 133, 104, 42, 138, 107, 107, 99, 197, 109, 37, 135, 109, 37, 135, 107, 107, 99, 165, 109, 37, 135, 104, 107, 99, 162, 102, 105, 40, 134, 108, 232, 159, 120, 242, 160, 140, 102, 119, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 138, 112, 112, 107, 103, 46, 143, 112, 107, 103, 39, 143, 112, 107, 103, 39, 140, 104, 109, 104, 141, 139, 103, 107, 37, 135, 112, 107, 37, 135, 109, 141, 141, 107, 37, 135, 109, 141, 173, 203, 117, 103, 137 })]
		private static com.drg5.model.DRGM innerProcess(com.drg5.model.DRGM drgMObj)
		{
			// A new MDC9D is made for every call, so flags from one record do not carry into the
			// next.
			com.drg51.module.MDC9D mdc9D = new com.drg51.module.MDC9D();
			int chosenRank = 0;
			mdc9D = com.drg51.module.MDC9.initSdxPdc(drgMObj.getManSdx(), mdc9D);
			mdc9D = com.drg51.module.MDC9.initSdx(drgMObj.getManSdxDesc(), mdc9D);
			// All three scans must finish before any rule below, because the rules read only the
			// resulting flags and indexes.
			mdc9D = com.drg51.module.MDC9.initProc(drgMObj.getManProc(), mdc9D);
			// A stay of 21 days or more with 99PDX takes precedence over every procedure rule.
			// Once chosenRank is 1 or 2, the procedure loop is skipped.
			if (mdc9D.isProcAx99PDX() && drgMObj.getLos() >= 21)
			{
				if (mdc9D.isProcAx99PCX())
				{
					// chosenRank is always 0 here, so the guard always passes.
					if (chosenRank >= 1 || chosenRank == 0)
					{
						drgMObj.setDc("0912");
						chosenRank = 1;
					}
				}
				else if (chosenRank >= 2 || chosenRank == 0)
				{
					drgMObj.setDc("0913");
					chosenRank = 2;
				}
			}
			if (drgMObj.getManProc() != null && chosenRank == 0)
			{
				int iProc = 0;
				// Procedures are taken in array order, and for each one only the first matching
				// pdc branch of the else-if chain applies. A guarded branch overwrites the dc only
				// when nothing is chosen yet or the current rank is equal or larger, meaning lower
				// priority. Example: a 9PA procedure with 9PDX sets rank 8 (0914). A later 9PD
				// procedure with principal ax 9BX and 9PBX gives rank 4, and since 8 >= 4, dc
				// becomes 0910. In the reverse order, 0910 is kept.
				while (iProc < drgMObj.getManProc().Length)
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PJ"))
					{
						if (chosenRank >= 3 || chosenRank == 0)
						{
							drgMObj.setDc("0911");
							chosenRank = 3;
							// The first 9PJ procedure ends the walk, so later procedures,
							// including any that would reach calProc26, are not examined.
							break;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PD"))
					{
						// This branch reads the principal diagnosis ax and the list-wide 9PBX
						// flag, not fields of the current procedure, and yields one of four
						// outcomes ranked 4 to 7.
						if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManPdx().getAx(), "9BX"))
						{
							if (mdc9D.isProcAx9PBX())
							{
								if (chosenRank >= 4 || chosenRank == 0)
								{
									drgMObj.setDc("0910");
									chosenRank = 4;
								}
							}
							else if (chosenRank >= 5 || chosenRank == 0)
							{
								drgMObj.setDc("0905");
								chosenRank = 5;
							}
						}
						else if (mdc9D.isProcAx9PBX())
						{
							if (chosenRank >= 6 || chosenRank == 0)
							{
								drgMObj.setDc("0915");
								chosenRank = 6;
							}
						}
						else if (chosenRank >= 7 || chosenRank == 0)
						{
							drgMObj.setDc("0906");
							chosenRank = 7;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PA"))
					{
						if (mdc9D.isProcAx9PDX())
						{
							if (chosenRank >= 8 || chosenRank == 0)
							{
								drgMObj.setDc("0914");
								chosenRank = 8;
							}
						}
						else if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManPdx().getPdc(), "9E") || mdc9D.isSdxPdc9E())
						{
							if (chosenRank >= 9 || chosenRank == 0)
							{
								drgMObj.setDc("0901");
								chosenRank = 9;
								// When the 9E match came from a secondary diagnosis rather than
								// the principal pdc, that secondary's stored position is marked as
								// used.
								if (!com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManPdx().getPdc(), "9E"))
								{
									drgMObj.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgMObj.getManSdx(), (byte)mdc9D.getNumSdxPdc9E()));
								}
							}
						}
						else if (chosenRank >= 10 || chosenRank == 0)
						{
							// 0903 is also set at rank 13, so the dc alone does not show which
							// rule chose it.
							drgMObj.setDc("0903");
							chosenRank = 10;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PF"))
					{
						if (chosenRank >= 11 || chosenRank == 0)
						{
							drgMObj.setDc("0908");
							chosenRank = 11;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PB") || com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PC"))
					{
						// Applies the same 9E test as the 9PA branch. When it fails, 9PB and 9PC
						// split into ranks 13 and 14, and the rank guard for 9PC is folded into
						// the same condition.
						if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManPdx().getPdc(), "9E") || mdc9D.isSdxPdc9E())
						{
							if (chosenRank >= 12 || chosenRank == 0)
							{
								drgMObj.setDc("0902");
								chosenRank = 12;
								if (!com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManPdx().getPdc(), "9E"))
								{
									drgMObj.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgMObj.getManSdx(), (byte)mdc9D.getNumSdxPdc9E()));
								}
							}
						}
						else if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PB"))
						{
							if (chosenRank >= 13 || chosenRank == 0)
							{
								drgMObj.setDc("0903");
								chosenRank = 13;
							}
						}
						else if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PC") && (chosenRank >= 14 || chosenRank == 0))
						{
							drgMObj.setDc("0904");
							chosenRank = 14;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PG") || com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PH"))
					{
						if (chosenRank >= 15 || chosenRank == 0)
						{
							drgMObj.setDc("0909");
							chosenRank = 15;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgMObj.getManProc()[iProc].getPdc(), "9PE"))
					{
						if (chosenRank >= 16 || chosenRank == 0)
						{
							drgMObj.setDc("0907");
							chosenRank = 16;
						}
					}
					else
					{
						// Procedures that match none of the named branches go to
						// Condition.calProc26 with the current rank, the value 16 and the current
						// dc. Its returned dc and rank replace both unconditionally, unlike the
						// guarded branches above.
						com.drg5.model.Result26 result = com.drg5.model.util.Condition.calProc26(drgMObj.getManProc()[iProc], (byte)chosenRank, 16, drgMObj.getDc());
						drgMObj.setDc(result.getCurDC());
						chosenRank = result.getCurHierar();
					}
					iProc++;
				}
			}
			// Reached when neither the stay rule nor any procedure chose a code. The principal pdc
			// is then compared case-insensitively against each literal in turn.
			if (chosenRank == 0)
			{
				if (java.lang.String.instancehelper_equalsIgnoreCase(drgMObj.getManPdx().getPdc(), "9A"))
				{
					drgMObj.setDc("0950");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgMObj.getManPdx().getPdc(), "9B"))
				{
					drgMObj.setDc("0951");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgMObj.getManPdx().getPdc(), "9C"))
				{
					drgMObj.setDc("0952");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgMObj.getManPdx().getPdc(), "9D"))
				{
					drgMObj.setDc("0953");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgMObj.getManPdx().getPdc(), "9E"))
				{
					// Checked from most to least specific. 0960 needs both secondary ax flags plus
					// 99PEX and 99PFX, and marks both stored secondaries as used. 0961 and 0962
					// each need one diagnosis/procedure pair and mark one secondary. 0963 and 0964
					// depend only on procedure flags, and 0954 is the default.
					if (mdc9D.isSdxAx99BX() && mdc9D.isSdxAx99CX() && mdc9D.isProcAx99PEX() && mdc9D.isProcAx99PFX())
					{
						drgMObj.setDc("0960");
						drgMObj.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgMObj.getManSdx(), (byte)mdc9D.getNumSdxAx99BX(), (byte)mdc9D.getNumSdxAx99CX()));
					}
					else if (mdc9D.isSdxAx99CX() && mdc9D.isProcAx99PFX())
					{
						drgMObj.setDc("0961");
						drgMObj.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgMObj.getManSdx(), (byte)mdc9D.getNumSdxAx99CX()));
					}
					else if (mdc9D.isSdxAx99BX() && mdc9D.isProcAx99PEX())
					{
						drgMObj.setDc("0962");
						drgMObj.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgMObj.getManSdx(), (byte)mdc9D.getNumSdxAx99BX()));
					}
					else if (mdc9D.isProcAx9PCX())
					{
						drgMObj.setDc("0963");
					}
					else if (mdc9D.isProcAx99PBX())
					{
						drgMObj.setDc("0964");
					}
					else
					{
						drgMObj.setDc("0954");
					}
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgMObj.getManPdx().getPdc(), "9F"))
				{
					drgMObj.setDc("0955");
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgMObj.getManPdx().getPdc(), "9G"))
				{
					// Age 17 or younger gives 0957; 18 and above gives 0956.
					if (drgMObj.getAge() > 17)
					{
						drgMObj.setDc("0956");
					}
					else
					{
						drgMObj.setDc("0957");
					}
				}
				else if (java.lang.String.instancehelper_equalsIgnoreCase(drgMObj.getManPdx().getPdc(), "9H"))
				{
					// Same age split as 9G: age 17 gives 0959 and age 18 gives 0958.
					if (drgMObj.getAge() > 17)
					{
						drgMObj.setDc("0958");
					}
					else
					{
						drgMObj.setDc("0959");
					}
				}
				else
				{
					// An unmatched principal pdc sets the DRG directly and leaves the dc untouched
					// by this method.
					drgMObj.setDrg("26509");
				}
			}
			// On the 26509 path, PCCL still runs only if a dc was already present on the record.
			if (!com.drg5.model.util.Condition.isEmpty(drgMObj.getDc()) && !drgMObj.isNextRecord())
			{
				new com.drg51.module.PCCL().process(drgMObj);
			}
			return drgMObj;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTableAttribute(177)]
		public MDC9()
		{
		}

		// MasterModule entry point; returns the same DRGM object it receives, changed in place.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTableAttribute(497)]
		public virtual com.drg5.model.DRGM process(com.drg5.model.DRGM drgM)
		{
			return com.drg51.module.MDC9.innerProcess(drgM);
		}
	}
}
