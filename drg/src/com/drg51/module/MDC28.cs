/*
 * Sets the dc and drg values on one record from its discharge type, age, primary diagnosis
 * attributes, secondary diagnoses and procedures. process hands the record to innerProcess, which
 * first lets initSdx and initProc scan the secondary diagnoses and procedures into a new MDC28D
 * flag holder, then walks a chain of discharge-type branches that read those flags. Discharge type
 * "1" ranks every procedure and keeps the group with the lowest rank. Types "2", "3" and "5", type
 * "4", and types "8" and "9" split by newborn status and age bands, and some bands are refined by
 * primary attributes or procedure flags. Every result is written onto the incoming DRGM, which is
 * also the object returned.
 */
using System;
using System.Runtime.CompilerServices;
using com.drg5.model;
using com.drg5.model.util;
using ikvm.@internal;
using IKVM.Attributes;
namespace com.drg51.module
{
	/// <summary>
	/// Assigns the group for one major diagnostic category; process delegates straight to
	/// innerProcess, which builds fresh per-case flags on every call.
	/// </summary>
	[Implements(new string[] { "com.drg51.module.MasterModule" })]
	public class MDC28 : java.lang.Object, MasterModule
	{
		// Scans secondary diagnoses once and records whether any carries the 99CX flag. Null or
		// empty input leaves md unchanged.
		[LineNumberTable(new byte[] { 3, 104, 100, 116, 104, 103, 239, 60, 234, 72 })]
		internal static MDC28D initSdx(ManDxM[] manSdxDesc, MDC28D md)
		{
			if (manSdxDesc != null && manSdxDesc.Length > 0)
			{
				for (int i = 0; i < manSdxDesc.Length; i++)
				{
					// The isSdxAx99CX test keeps the first matching diagnosis: its index is stored
					// and later matches do not overwrite it.
					if (Condition.chkAxAndPdc(manSdxDesc[i].getAx(), "99CX") && !md.isSdxAx99CX())
					{
						md.setSdxAx99CX(true);
						// The real index is narrowed to a byte, so it must fit in 0..255 to be
						// kept unchanged.
						md.setNumSdxAx99CX((byte)manSdxDesc[i].getRealIndex());
					}
				}
			}
			// The md passed in is the one returned, so the caller's reassignment keeps a single
			// holder per record.
			return md;
		}

		// Sets two independent flags if any procedure carries 28PBX or 99PFX. Null or empty input
		// leaves both false.
		[LineNumberTable(new byte[]
		{
			16, 107, 100, 116, 104, 135, 116, 104, 231, 57,
			234, 75
		})]
		internal static MDC28D initProc(ManProcM[] manProcDesc, MDC28D md)
		{
			// Unlike initSdx, no index is stored here, so which procedure set a flag is not kept.
			if (manProcDesc != null && manProcDesc.Length > 0)
			{
				for (int i = 0; i < manProcDesc.Length; i++)
				{
					// A single procedure may set both flags, since the two checks are not
					// exclusive.
					if (Condition.chkAxAndPdc(manProcDesc[i].getAx(), "28PBX") && !md.isProcAx28PBX())
					{
						md.setProcAx28PBX(true);
					}
					if (Condition.chkAxAndPdc(manProcDesc[i].getAx(), "99PFX") && !md.isProcAx99PFX())
					{
						md.setProcAx99PFX(true);
					}
				}
			}
			return md;
		}

		// Picks the group from discharge type first, then age, then flagged diagnoses and
		// procedures. Every branch writes dc and drg together as a pair.
		[LineNumberTable(new byte[]
		{
			32, 102, 98, 109, 109, 109, 107, 107, 103, 108,
			117, 119, 107, 144, 107, 37, 135, 112, 107, 112,
			107, 109, 120, 103, 37, 135, 106, 107, 107, 98,
			133, 103, 37, 135, 106, 107, 107, 135, 103, 37,
			135, 106, 107, 107, 135, 103, 37, 135, 106, 107,
			107, 135, 103, 37, 135, 106, 107, 107, 135, 103,
			37, 135, 106, 107, 107, 135, 103, 37, 135, 106,
			107, 107, 135, 103, 37, 135, 107, 107, 107, 136,
			103, 37, 135, 107, 107, 107, 136, 103, 37, 135,
			107, 107, 107, 136, 103, 37, 135, 107, 107, 107,
			136, 103, 37, 135, 107, 107, 107, 136, 103, 37,
			135, 107, 107, 107, 136, 103, 37, 135, 107, 107,
			107, 136, 103, 37, 135, 107, 107, 107, 136, 103,
			37, 135, 107, 107, 107, 136, 103, 37, 135, 107,
			107, 107, 136, 103, 37, 135, 107, 107, 107, 136,
			103, 37, 135, 107, 107, 107, 136, 103, 37, 135,
			107, 107, 107, 136, 103, 37, 135, 107, 107, 107,
			136, 103, 37, 135, 107, 107, 107, 136, 103, 37,
			135, 107, 107, 107, 136, 103, 37, 135, 107, 107,
			107, 136, 103, 37, 135, 107, 107, 107, 136, 103,
			37, 135, 107, 107, 107, 136, 103, 37, 135, 107,
			107, 107, 136, 103, 37, 135, 107, 107, 107, 136,
			103, 37, 135, 107, 107, 107, 136, 103, 37, 135,
			107, 107, 107, 136, 103, 37, 135, 107, 107, 107,
			136, 103, 37, 135, 107, 107, 107, 133, 105, 104,
			107, 107, 165, 104, 107, 107, 227, 159, 13, 243,
			160, 248, 107, 107, 107, 200, 114, 114, 117, 119,
			107, 112, 109, 107, 112, 109, 107, 144, 107, 144,
			117, 119, 107, 112, 109, 107, 112, 112, 107, 37,
			135, 107, 112, 107, 37, 135, 107, 144, 107, 176,
			107, 144, 114, 117, 119, 107, 112, 109, 104, 107,
			144, 107, 144, 109, 104, 107, 144, 107, 176, 107,
			37, 135, 107, 112, 107, 37, 135, 107, 109, 107,
			37, 135, 107, 141, 104, 107, 141, 107, 235, 70
		})]
		private static DRGM innerProcess(DRGM drgM)
		{
			MDC28D md = new MDC28D();
			// chosenRank is local to this call and is read only in the discharge type 1 branch;
			// every other branch ignores it.
			int chosenRank = 0;
			// Flags must be filled before the branches below, which read them.
			md = MDC28.initSdx(drgM.getManSdxDesc(), md);
			// The discharge type 1 branch later ranks procedures by getPdc, while these flags come
			// from getAx, so both views of the same procedure array are used.
			md = MDC28.initProc(drgM.getManProc(), md);
			// An invalid discharge type gets the error group and error 8, and is marked so the
			// caller moves on to the next record. No other branch runs.
			if (!Condition.isValidDischT(drgM.getDischT()))
			{
				// The record is still returned normally; the failure shows only through the error
				// code and the next-record mark set below.
				drgM.setDc("2650");
				drgM.setDrg("26509");
				drgM.setErr(com.drg51.constant.Constant.E_UNGROUP_DISCHT);
				drgM.setNextRecord(true);
			}
			else if (Condition.isEquals(drgM.getDischT(), "1"))
			{
				// The newborn test (age 0 and under 28 days) comes before every other test in each
				// discharge branch, so a newborn never reaches the age bands or procedure checks.
				if (drgM.getAge() == 0f && drgM.getAgeDay() < 28)
				{
					// For example, age 0 with ageDay 27 lands here, while age 0 with ageDay 28
					// fails this test and goes on to the next one.
					drgM.setDc("2850");
					drgM.setDrg("28509");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "28EX") && md.isSdxAx99CX() && md.isProcAx99PFX())
				{
					// All three must hold together: primary attribute 28EX, a secondary diagnosis
					// flagged 99CX and a procedure flagged 99PFX. Otherwise the record falls
					// through to procedure ranking or the default group.
					drgM.setDc("2868");
					drgM.setDrg("28689");
				}
				else if (drgM.getManProc() != null && drgM.getManProc().Length > 0)
				{
					// chosenRank holds the rank of the group chosen so far; 0 means none yet. A procedure
					// replaces the group only when none is set or its rank is equal to or lower
					// than the current one, so the lowest rank in the list wins regardless of
					// order. For example, procedures ranked 5 then 3 end at rank 3, and ranked 3
					// then 5 also stay at rank 3.
					foreach (ManProcM manProcM in drgM.getManProc())
					{
						// Rank 1 always wins, so the loop stops at once without recording chosenRank.
						if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PB"))
						{
							// A rank 1 match is always taken, whatever was chosen earlier.
							if (chosenRank >= 1 || chosenRank == 0)
							{
								drgM.setDc("2804");
								drgM.setDrg("28049");
								break;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PC"))
						{
							if (chosenRank >= 2 || chosenRank == 0)
							{
								drgM.setDc("2805");
								drgM.setDrg("28059");
								// Storing the rank after each assignment is what lets later tiers
								// with a higher rank be rejected. With 28PC stored as 2, a later
								// 28PD fails 2 >= 3, so 2805 stays.
								chosenRank = 2;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PD"))
						{
							if (chosenRank >= 3 || chosenRank == 0)
							{
								drgM.setDc("2806");
								drgM.setDrg("28069");
								// Each tier tests its own rank number against chosenRank, so a
								// procedure ranked 3 replaces a stored 5 (5 >= 3) but not a stored
								// 2 (2 >= 3 is false).
								chosenRank = 3;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PE"))
						{
							if (chosenRank >= 4 || chosenRank == 0)
							{
								drgM.setDc("2807");
								drgM.setDrg("28079");
								chosenRank = 4;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PF"))
						{
							if (chosenRank >= 5 || chosenRank == 0)
							{
								drgM.setDc("2808");
								drgM.setDrg("28089");
								chosenRank = 5;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PG"))
						{
							if (chosenRank >= 6 || chosenRank == 0)
							{
								drgM.setDc("2809");
								drgM.setDrg("28099");
								chosenRank = 6;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PH"))
						{
							if (chosenRank >= 7 || chosenRank == 0)
							{
								drgM.setDc("2810");
								drgM.setDrg("28109");
								chosenRank = 7;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PJ"))
						{
							if (chosenRank >= 8 || chosenRank == 0)
							{
								drgM.setDc("2811");
								drgM.setDrg("28119");
								chosenRank = 8;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PK"))
						{
							if (chosenRank >= 9 || chosenRank == 0)
							{
								drgM.setDc("2812");
								drgM.setDrg("28129");
								chosenRank = 9;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PL"))
						{
							if (chosenRank >= 10 || chosenRank == 0)
							{
								drgM.setDc("2813");
								drgM.setDrg("28139");
								chosenRank = 10;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PM"))
						{
							if (chosenRank >= 11 || chosenRank == 0)
							{
								drgM.setDc("2814");
								drgM.setDrg("28149");
								chosenRank = 11;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PN"))
						{
							if (chosenRank >= 12 || chosenRank == 0)
							{
								drgM.setDc("2815");
								drgM.setDrg("28159");
								chosenRank = 12;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PP"))
						{
							if (chosenRank >= 13 || chosenRank == 0)
							{
								drgM.setDc("2816");
								drgM.setDrg("28169");
								chosenRank = 13;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PQ"))
						{
							if (chosenRank >= 14 || chosenRank == 0)
							{
								drgM.setDc("2817");
								drgM.setDrg("28179");
								chosenRank = 14;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PR"))
						{
							if (chosenRank >= 15 || chosenRank == 0)
							{
								drgM.setDc("2818");
								drgM.setDrg("28189");
								chosenRank = 15;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PS"))
						{
							if (chosenRank >= 16 || chosenRank == 0)
							{
								drgM.setDc("2819");
								drgM.setDrg("28199");
								chosenRank = 16;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PT"))
						{
							if (chosenRank >= 17 || chosenRank == 0)
							{
								drgM.setDc("2820");
								drgM.setDrg("28209");
								chosenRank = 17;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PU"))
						{
							if (chosenRank >= 18 || chosenRank == 0)
							{
								drgM.setDc("2821");
								drgM.setDrg("28219");
								chosenRank = 18;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PV"))
						{
							if (chosenRank >= 19 || chosenRank == 0)
							{
								drgM.setDc("2822");
								drgM.setDrg("28229");
								chosenRank = 19;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PW"))
						{
							if (chosenRank >= 21 || chosenRank == 0)
							{
								drgM.setDc("2823");
								drgM.setDrg("28239");
								chosenRank = 21;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PX"))
						{
							if (chosenRank >= 22 || chosenRank == 0)
							{
								drgM.setDc("2824");
								drgM.setDrg("28249");
								chosenRank = 22;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PY"))
						{
							if (chosenRank >= 23 || chosenRank == 0)
							{
								drgM.setDc("2825");
								drgM.setDrg("28259");
								chosenRank = 23;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28PZ"))
						{
							if (chosenRank >= 24 || chosenRank == 0)
							{
								drgM.setDc("2826");
								drgM.setDrg("28269");
								chosenRank = 24;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QA"))
						{
							if (chosenRank >= 25 || chosenRank == 0)
							{
								drgM.setDc("2827");
								drgM.setDrg("28279");
								chosenRank = 25;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QB"))
						{
							if (chosenRank >= 26 || chosenRank == 0)
							{
								drgM.setDc("2828");
								drgM.setDrg("28289");
								chosenRank = 26;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QC"))
						{
							if (chosenRank >= 27 || chosenRank == 0)
							{
								drgM.setDc("2829");
								drgM.setDrg("28299");
								chosenRank = 27;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QD"))
						{
							if (chosenRank >= 28 || chosenRank == 0)
							{
								drgM.setDc("2830");
								drgM.setDrg("28309");
								chosenRank = 28;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QE"))
						{
							if (chosenRank >= 29 || chosenRank == 0)
							{
								drgM.setDc("2831");
								drgM.setDrg("28319");
								chosenRank = 29;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QF"))
						{
							if (chosenRank >= 30 || chosenRank == 0)
							{
								drgM.setDc("2832");
								drgM.setDrg("28329");
								chosenRank = 30;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QG"))
						{
							if (chosenRank >= 31 || chosenRank == 0)
							{
								drgM.setDc("2833");
								drgM.setDrg("28339");
								chosenRank = 31;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QH"))
						{
							if (chosenRank >= 32 || chosenRank == 0)
							{
								drgM.setDc("2834");
								drgM.setDrg("28349");
								chosenRank = 32;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QJ"))
						{
							if (chosenRank >= 33 || chosenRank == 0)
							{
								drgM.setDc("2835");
								drgM.setDrg("28359");
								chosenRank = 33;
							}
						}
						else if (Condition.chkAxAndPdc(manProcM.getPdc(), "28QK"))
						{
							if (chosenRank >= 34 || chosenRank == 0)
							{
								drgM.setDc("2836");
								drgM.setDrg("28369");
								chosenRank = 34;
							}
						}
						else if (Condition.IsORProc(manProcM))
						{
							if (chosenRank >= 35 || chosenRank == 0)
							{
								// IsORProc is tried only after the procedure has matched none of
								// the listed codes, so a coded procedure never falls back to rank
								// 35.
								drgM.setDc("2837");
								drgM.setDrg("28379");
								chosenRank = 35;
							}
						}
						else if (chosenRank >= 36 || chosenRank == 0)
						{
							// A procedure that matches no code and fails IsORProc gets the default
							// rank 36, and any rank already chosen below 36 fails this test. For
							// example, an unmatched first procedure sets 2869 at rank 36, then a
							// later 28PF passes 36 >= 5 and replaces it with 2808.
							drgM.setDc("2869");
							drgM.setDrg("28699");
							chosenRank = 36;
						}
					}
				}
				else if (chosenRank >= 36 || chosenRank == 0)
				{
					// chosenRank is still 0 on this path because the procedure loop never ran, so
					// the test always passes. A discharge type 1 record without procedures
					// therefore gets 2869.
					drgM.setDc("2869");
					drgM.setDrg("28699");
				}
			}
			else if (Condition.isEquals(drgM.getDischT(), "2") || Condition.isEquals(drgM.getDischT(), "3") || Condition.isEquals(drgM.getDischT(), "5"))
			{
				// Discharge types 2, 3 and 5 share one set of groups, decided only by newborn
				// status and age. Age 0 with ageDay 30 is not a newborn and falls to the age 11
				// band.
				if (drgM.getAge() == 0f && drgM.getAgeDay() < 28)
				{
					drgM.setDc("2851");
					drgM.setDrg("28519");
				}
				else if (drgM.getAge() <= 11f)
				{
					drgM.setDc("2852");
					drgM.setDrg("28529");
				}
				else if (drgM.getAge() <= 65f)
				{
					// Age is compared as a float, so 11 falls in the previous band, anything above
					// 11 up to and including 65 lands here, and above 65 goes to 2854.
					drgM.setDc("2853");
					drgM.setDrg("28539");
				}
				else
				{
					drgM.setDc("2854");
					drgM.setDrg("28549");
				}
			}
			else if (Condition.isEquals(drgM.getDischT(), "4"))
			{
				if (drgM.getAge() == 0f && drgM.getAgeDay() < 28)
				{
					drgM.setDc("2855");
					drgM.setDrg("28559");
				}
				else if (drgM.getAge() <= 11f)
				{
					drgM.setDc("2856");
					drgM.setDrg("28569");
				}
				else if (drgM.getAge() <= 65f)
				{
					// Within ages above 11 up to 65, 28BX is checked before 28CX, so a primary
					// diagnosis carrying both attributes gets 2857.
					if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "28BX"))
					{
						drgM.setDc("2857");
						drgM.setDrg("28579");
					}
					else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "28CX"))
					{
						drgM.setDc("2858");
						drgM.setDrg("28589");
					}
					else
					{
						// Ages above 11 up to 65 whose primary diagnosis has neither 28BX nor 28CX
						// get this group.
						drgM.setDc("2859");
						drgM.setDrg("28599");
					}
				}
				else
				{
					// Above 65, discharge type 4 does not look at the primary diagnosis and always
					// gets 2860.
					drgM.setDc("2860");
					drgM.setDrg("28609");
				}
			}
			else if (Condition.isEquals(drgM.getDischT(), "8") || Condition.isEquals(drgM.getDischT(), "9"))
			{
				if (drgM.getAge() == 0f && drgM.getAgeDay() < 28)
				{
					drgM.setDc("2861");
					drgM.setDrg("28619");
				}
				else if (drgM.getAge() <= 11f)
				{
					// The 28PBX procedure flag is read only in this discharge branch. Discharge
					// types 1 through 5 never consult it.
					if (md.isProcAx28PBX())
					{
						drgM.setDc("2801");
						drgM.setDrg("28019");
					}
					else
					{
						drgM.setDc("2862");
						drgM.setDrg("28629");
					}
				}
				else if (drgM.getAge() <= 65f)
				{
					if (md.isProcAx28PBX())
					{
						drgM.setDc("2802");
						drgM.setDrg("28029");
					}
					else
					{
						drgM.setDc("2863");
						drgM.setDrg("28639");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "28BX"))
				{
					// Over 65, the primary attributes 28BX, 28CX and 28DX are tested before the
					// 28PBX procedure flag, which reverses the younger bands. For example, a
					// record with primary attribute 28BX and a 28PBX procedure gets 2864, not
					// 2803.
					drgM.setDc("2864");
					drgM.setDrg("28649");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "28CX"))
				{
					drgM.setDc("2865");
					drgM.setDrg("28659");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "28DX"))
				{
					drgM.setDc("2866");
					drgM.setDrg("28669");
				}
				else if (md.isProcAx28PBX())
				{
					// Reached only when the age is above 65, no listed primary attribute matches
					// and some procedure carries 28PBX.
					drgM.setDc("2803");
					drgM.setDrg("28039");
				}
				else
				{
					drgM.setDc("2867");
					// Reached only when the age is above 65, no listed primary attribute matches
					// and no procedure carries 28PBX.
					drgM.setDrg("28679");
				}
			}
			// Any discharge type that passes validation but matches none of the branches returns
			// with dc and drg unchanged.
			return drgM;
		}
		// The class holds no fields, and all per-record state lives in locals and in the MDC28D
		// built inside innerProcess, so one instance can handle record after record.
		[LineNumberTable((ushort)50)]
		public MDC28()
		{
		}
		// process is the MasterModule entry point for this module, and it adds no checks of its
		// own before grouping.
		[LineNumberTable((ushort)448)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual DRGM process(DRGM drgM)
		{
			// innerProcess only calls setters on the given drgM and returns that same object, so
			// the caller sees the changes with or without the return value.
			return MDC28.innerProcess(drgM);
		}
	}
}
