/*
 * Groups one DRGM record and writes a readable trace of how it was grouped. It logs the patient
 * data and the coded diagnoses and procedures. Any principal diagnosis, secondary diagnosis or
 * procedure lookups that are still missing are resolved through BusinessDelegate. It then routes
 * the record in a fixed order: MDC28 for short stays, then the pre-MDC procedure pairs,
 * multi-trauma MDC24, MDC25, newborn MDC15, and finally the numeric MDC switch. PCCL may run
 * afterwards. The details buffer on drgM is shared state, so its contents are captured and cleared
 * twice and the trace is rebuilt in section order at the end.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using java.util;
using com.drg5.model;
using com.drg5.model.util;
using com.drg51.@delegate;

namespace com.drg51.module
{
	/// <summary>
	/// The class holds no state, and process hands each record straight to innerProcess.
	/// </summary>
	[Implements(new string[] { "com.drg51.module.MasterModule" })]
	public class PREMDC : Object, MasterModule
	{
		[LineNumberTable(43)]
		public PREMDC()
		{
		}

		// Mutates drgM and may replace it with whatever the chosen module returns; the final
		// instance is the one returned.
		private static DRGM innerProcess(DRGM drgM)
		{
			Object.instancehelper_toString(drgM.getDetails());
			// Earlier detail text is dropped so the trace begins with the grouping header; the
			// later capture and clear steps treat setDetails as adding to one shared buffer.
			drgM.clearDetails();
			drgM.setDetails("\nGROUPING INFORMATION (DRG 5.1)\n");
			drgM.setDetails("1. PATIENT'S DATA\n");
			drgM.setDetails("\tTran_id = " + drgM.getTranId() + "\n");
			drgM.setDetails("\tIPACC = " + drgM.getIpacc() + "\n");
			drgM.setDetails("\tDOB = " + drgM.getDob() + "\n");
			drgM.setDetails("\tDateAdm = " + drgM.getDateAdm() + "\n");
			drgM.setDetails("\tDateDsc = " + drgM.getDateDsc() + "\n");
			drgM.setDetails("\tAge = " + String.valueOf(drgM.getAge()) + " year(s).  AgeDay = " + drgM.getAgeDay() + " day(s)\n");
			drgM.setDetails("\tLOS (Length of stay) = " + drgM.getLos() + "\n");
			drgM.setDetails("\tLOS Hrs (Length of stay Hrs) = " + drgM.getLosHrs() + "\n");
			drgM.setDetails("\tSex = " + (int)(sbyte)drgM.getSexNC() + "\n");
			drgM.setDetails("\tDischarge type = " + drgM.getDischTNC() + "\n");
			drgM.setDetails("\tAdmission weight = " + String.valueOf(drgM.getAdmWt()) + "\n");
			BusinessDelegate businessDelegate = BusinessDelegate.getInstance();
			ManPdxM manPdxM;
			// A ManPdx that is already set is kept; the lookup runs only when none exists. All
			// later code reads getManPdx() for its code, MDC, PDC, axis and trauma.
			if (drgM.getManPdx() == null)
			{
				manPdxM = businessDelegate.getPdxMDC(drgM.getPdx(), drgM.getSex());
				drgM.setManPdx(manPdxM);
			}
			drgM.setDetails("\tPrincipal Diagnosis:-\n");
			// An empty code is logged as a bad code; String.valueOf prints a null code as the text
			// null.
			drgM.setDetails("\t" + (!Condition.isEmpty(drgM.getManPdx().getCode()) ? drgM.getManPdx().getCode() + "-> Good code" : String.valueOf(drgM.getManPdx().getCode()) + "-> Bad code") + "\n");
			// Secondaries that were already resolved are only listed. Otherwise they are looked up
			// from the raw sdxArray using the principal diagnosis's MDC and PDC.
			if (drgM.getManSdx() != null && drgM.getManSdx().Length > 0)
			{
				drgM.setDetails("\tSecondary Diagnosis:-\n");
				for (short i = 0; i < drgM.getManSdx().Length; i = (short)(i + 1))
				{
					drgM.setDetails("\t" + (!Condition.isEmpty(drgM.getManSdx()[(int)i].getCode()) ? drgM.getManSdx()[(int)i].getCode() + " -> Good code" : String.valueOf(drgM.getManSdx()[(int)i].getCode()) + " -> Bad code") + "\n");
				}
			}
			else if (drgM.getSdxArray() != null && drgM.getSdxArray().Length > 0)
			{
				ManSdxM[] sdxMDC = businessDelegate.getSdxMDC(drgM.getSdxArray(), drgM.getManPdx().getMdc(), drgM.getManPdx().getPdc());
				drgM.setManSdx(sdxMDC);
				if (sdxMDC != null && sdxMDC.Length > 0)
				{
					// The used flags are sized to the resolved secondaries and all start false.
					drgM.setManSdxUsed(new bool[sdxMDC.Length]);
					drgM.setDetails("\tSecondary Diagnosis:-\n");
					for (short index = 0; index < sdxMDC.Length; index = (short)(index + 1))
					{
						// A bad entry prints the raw input code at the same index, so this relies
						// on the lookup result lining up position by position with sdxArray.
						drgM.setDetails("\t" + (!Condition.isEmpty(sdxMDC[index].getCode()) ? sdxMDC[index].getCode() + " -> Good code" : String.valueOf(drgM.getSdxArray()[index]) + " -> Bad code") + "\n");
					}
				}
			}
			// Builds ManSdxDesc by walking the codes in the order PCCL.sortArray returns them.
			// Each matching ManSdx entry is appended with realIndex set to its position in
			// getManSdx(). Example: with sdxArray {B, A} resolved to codes {B, A}, a sort giving
			// {A, B} yields [entry 1 with realIndex 1, entry 0 with realIndex 0]. A code repeated
			// in sdxArray adds the same entry more than once.
			if (drgM.getManSdx() != null && drgM.getManSdx().Length > 0)
			{
				ArrayList descList = new ArrayList();
				string[] sortedSdx = PCCL.sortArray(drgM.getSdxArray());
				int length = sortedSdx.Length;
				for (int index1 = 0; index1 < length; ++index1)
				{
					string sdxCode = sortedSdx[index1];
					for (int index2 = 0; index2 < drgM.getManSdx().Length; ++index2)
					{
						if (Condition.isEquals(sdxCode, drgM.getManSdx()[index2].getCode()))
						{
							drgM.getManSdx()[index2].setRealIndex((byte)index2);
							descList.add(drgM.getManSdx()[index2]);
						}
					}
				}
				ManDxM[] sdxDesc = new ManDxM[descList.size()];
				descList.toArray((object[])sdxDesc);
				drgM.setManSdxDesc(sdxDesc);
			}
			// Procedures follow the same pattern as secondaries: existing entries are listed, and
			// otherwise they are resolved from procArray against the principal's MDC and PDC.
			if (drgM.getManProc() != null && drgM.getManProc().Length > 0)
			{
				drgM.setDetails("\tProcedure:-\n");
				for (short i = 0; i < drgM.getManProc().Length; i = (short)(i + 1))
				{
					drgM.setDetails("\t" + (!Condition.isEmpty(drgM.getManProc()[(int)i].getCode()) ? drgM.getManProc()[(int)i].getCode() + " -> Good code" : String.valueOf(drgM.getManProc()[(int)i].getCode()) + " -> Bad code") + "\n");
				}
			}
			else if (drgM.getProcArray() != null && drgM.getProcArray().Length > 0)
			{
				ManProcM[] procMDC = businessDelegate.getProcMDC(drgM.getProcArray(), drgM.getManPdx().getMdc(), drgM.getManPdx().getPdc());
				drgM.setManProc(procMDC);
				// The procedure heading is written even when the lookup returns nothing.
				drgM.setDetails("\tProcedure:-\n");
				if (procMDC != null && procMDC.Length > 0)
				{
					for (short index = 0; index < procMDC.Length; index = (short)(index + 1))
					{
						drgM.setDetails("\t" + (!Condition.isEmpty(procMDC[index].getCode()) ? procMDC[index].getCode() + " -> Good code" : String.valueOf(procMDC[index].getCode()) + " -> Bad code") + "\n");
					}
				}
			}
			// The patient section is saved and the buffer cleared, so anything the grouping
			// modules and PCCL write can be captured separately later as cclDetails.
			string patientDetails = Object.instancehelper_toString(drgM.getDetails());
			drgM.clearDetails();
			// A value of 0 means nothing has been assigned yet; 1, 2 and 4 record which pre-MDC
			// pair set the DC and DRG.
			short preMdcRank = 0;
			// Stays of 360 hours or less go to MDC28 and skip every other routing step, including
			// the trauma checks.
			if (drgM.getLosHrs() <= 360)
			{
				MDC28 mdc28 = new MDC28();
				drgM = ((MasterModule)mdc28).process(drgM);
				preMdcRank = 1;
			}
			else if (drgM.getManProc() != null)
			{
				// Each procedure with a PDC is paired with the principal diagnosis's axis. A
				// 0CX/0PA match assigns rank 1 and stops the scan. A 0DX/0PB match can replace an
				// earlier rank 4. A 0EX/0PD match is only taken when nothing is assigned yet or
				// rank 4 already holds, so it never overrides rank 2.
				short index = 0;
				while (index < drgM.getManProc().Length)
				{
					if (drgM.getManProc()[index].getPdc() != null)
					{
						if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "0CX") && Condition.chkAxAndPdc(drgM.getManProc()[index].getPdc(), "0PA"))
						{
							if (preMdcRank >= 1 || preMdcRank == 0)
							{
								drgM.setDc("0001");
								drgM.setDrg("00019");
								preMdcRank = 1;
								break;
							}
						}
						else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "0DX") && Condition.chkAxAndPdc(drgM.getManProc()[index].getPdc(), "0PB"))
						{
							if (preMdcRank >= 2 || preMdcRank == 0)
							{
								drgM.setDc("0002");
								drgM.setDrg("00029");
								preMdcRank = 2;
							}
						}
						else if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "0EX") && Condition.chkAxAndPdc(drgM.getManProc()[index].getPdc(), "0PD") && (preMdcRank >= 4 || preMdcRank == 0))
						{
							drgM.setDc("0004");
							drgM.setDrg("00049");
							preMdcRank = 4;
						}
					}
					index = (short)(index + 1);
				}
			}
			// The routes below run only when neither MDC28 nor a pre-MDC pair assigned the record.
			if (preMdcRank == 0)
			{
				short multiTrauma = 0;
				HashMap traumaCounts = new HashMap();
				// Trauma values of empty, 0 and N count as no trauma; any other principal trauma
				// value is counted once.
				if (!String.instancehelper_equals("", drgM.getManPdx().getTrauma()) && !String.instancehelper_equals(Character.toString('0'), drgM.getManPdx().getTrauma()) && !String.instancehelper_equals(Character.toString('N'), drgM.getManPdx().getTrauma()))
				{
					traumaCounts.put(drgM.getManPdx().getTrauma(), new int[1]
					{
						1
					});
				}
				if (drgM.getManSdx() != null && drgM.getManSdx().Length > 0)
				{
					for (short index = 0; index < drgM.getManSdx().Length; index = (short)(index + 1))
					{
						// A repeated trauma value only raises its count and does not mark the
						// secondary as used. A new value is counted and its secondary is marked
						// used, and the scan stops as soon as two distinct values are present.
						if (traumaCounts.containsKey(drgM.getManSdx()[index].getTrauma()))
						{
							int[] count = (int[])traumaCounts.get(drgM.getManSdx()[index].getTrauma());
							traumaCounts.remove(drgM.getManSdx()[index].getTrauma());
							traumaCounts.put(drgM.getManSdx()[index].getTrauma(), new int[1]
							{
								count[0] + 1
							});
						}
						else if (!String.instancehelper_equals("", drgM.getManSdx()[index].getTrauma()) && !String.instancehelper_equals(Character.toString('0'), drgM.getManSdx()[index].getTrauma()) && !String.instancehelper_equals(Character.toString('N'), drgM.getManSdx()[index].getTrauma()))
						{
							traumaCounts.put(drgM.getManSdx()[index].getTrauma(), new int[1]
							{
								1
							});
							drgM.setManSdxUsedTrue(index);
							if (traumaCounts.size() > 1)
							{
								break;
							}
						}
					}
				}
				// Two or more distinct trauma values mean multi-trauma. Otherwise the used flags
				// are reset, which discards the mark set above.
				if (traumaCounts.size() > 1)
				{
					multiTrauma = 1;
				}
				else if (drgM.getSdxArray() != null && drgM.getSdxArray().Length > 0)
				{
					drgM.setManSdxUsed(new bool[drgM.getSdxArray().Length]);
				}
				// This is a second route to multi-trauma. It needs two procedures with procGr
				// above 0 whose sites are both in the char range 65 to 90 and differ. Example:
				// sites A and C set it, sites A and A do not, and a site of 1 is ignored.
				if (drgM.getManProc() != null && drgM.getManProc().Length > 0 && multiTrauma == 0)
				{
					for (short index1 = 0; index1 < drgM.getManProc().Length; index1 = (short)(index1 + 1))
					{
						if (drgM.getManProc()[index1].getProcGr() > 0)
						{
							for (short index2 = (short)(index1 + 1); index2 < drgM.getManProc().Length; index2 = (short)(index2 + 1))
							{
								if (drgM.getManProc()[index2].getProcGr() > 0 && ((short)drgM.getManProc()[index1].getSite() >= 65 & (short)drgM.getManProc()[index1].getSite() <= 90 & (short)drgM.getManProc()[index2].getSite() >= 65 & (short)drgM.getManProc()[index2].getSite() <= 90 & !(drgM.getManProc()[index1].getSite() == drgM.getManProc()[index2].getSite())))
								{
									multiTrauma = 1;
								}
							}
						}
					}
				}
				// MDC24 requires a non-null principal trauma value other than N or n, plus a
				// multi-trauma finding from either route.
				if (drgM.getManPdx().getTrauma() != null && !String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getTrauma(), Character.toString('N')) & multiTrauma == 1)
				{
					MDC24 mdc24 = new MDC24();
					drgM = ((MasterModule)mdc24).process(drgM);
				}
				else if (drgM.getManPdx().getMdc() != null && String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getMdc(), "25"))
				{
					// The used flags are reset before each remaining module runs, so no marks from
					// the trauma scan carry over.
					if (drgM.getSdxArray() != null && drgM.getSdxArray().Length > 0)
					{
						drgM.setManSdxUsed(new bool[drgM.getSdxArray().Length]);
					}
					MDC25 mdc25 = new MDC25();
					drgM = ((MasterModule)mdc25).process(drgM);
				}
				else if (drgM.getAgeDay() < 28 && (double)drgM.getAge() == 0.0)
				{
					if (drgM.getSdxArray() != null && drgM.getSdxArray().Length > 0)
					{
						drgM.setManSdxUsed(new bool[drgM.getSdxArray().Length]);
					}
					// A newborn here is an age of 0 years and under 28 days. An invalid admission
					// weight gets DRG 26509, error 10 and the next-record flag, which also keeps
					// PCCL from running.
					if (!Condition.isValidAdmWt(drgM.getAdmWt()))
					{
						drgM.setDrg("26509");
						drgM.setErr((byte)10);
						drgM.setNextRecord(true);
					}
					else
					{
						MDC15 mdc15 = new MDC15();
						drgM = ((MasterModule)mdc15).process(drgM);
					}
				}
				else
				{
					if (drgM.getSdxArray() != null && drgM.getSdxArray().Length > 0)
					{
						drgM.setManSdxUsed(new bool[drgM.getSdxArray().Length]);
					}
					// A null MDC on the principal diagnosis gets DRG 26509 and the next-record
					// flag.
					if (drgM.getManPdx().getMdc() != null)
					{
						// For MDC U2, the MDC is replaced by the digits of the PDC in order.
						// Splitting on an empty pattern yields single characters, and non-digits
						// fail to parse and are dropped. Example: PDC 1A2 becomes MDC 12.
						if (String.instancehelper_equals("U2", drgM.getManPdx().getMdc()))
						{
							string[] pdcChars = String.instancehelper_split(drgM.getManPdx().getPdc(), "");
							StringBuffer digits = new StringBuffer();
							for (int index = 0; index < pdcChars.Length; ++index)
							{
								try
								{
									digits.append(Integer.parseInt(pdcChars[index]));
								}
								catch (NumberFormatException)
								{
									// characters that are not digits are skipped
								}
							}
							drgM.getManPdx().setMdc(Object.instancehelper_toString(digits));
						}
						// A non-numeric MDC makes Short.parseShort throw a NumberFormatException.
						// Numbers outside 1 to 23 fall to the default branch.
						switch (Short.parseShort(drgM.getManPdx().getMdc()))
						{
							case 1:
								MDC1 mdC1 = new MDC1();
								drgM = ((MasterModule)mdC1).process(drgM);
								break;
							case 2:
								MDC2 mdC2 = new MDC2();
								drgM = ((MasterModule)mdC2).process(drgM);
								break;
							case 3:
								MDC3 mdC3 = new MDC3();
								drgM = ((MasterModule)mdC3).process(drgM);
								break;
							case 4:
								MDC4 mdC4 = new MDC4();
								drgM = ((MasterModule)mdC4).process(drgM);
								break;
							case 5:
								MDC5 mdC5 = new MDC5();
								drgM = ((MasterModule)mdC5).process(drgM);
								break;
							case 6:
								MDC6 mdC6 = new MDC6();
								drgM = ((MasterModule)mdC6).process(drgM);
								break;
							case 7:
								MDC7 mdC7 = new MDC7();
								drgM = ((MasterModule)mdC7).process(drgM);
								break;
							case 8:
								MDC8 mdC8 = new MDC8();
								drgM = ((MasterModule)mdC8).process(drgM);
								break;
							case 9:
								MDC9 mdC9 = new MDC9();
								drgM = ((MasterModule)mdC9).process(drgM);
								break;
							case 10:
								MDC10 mdC10 = new MDC10();
								drgM = ((MasterModule)mdC10).process(drgM);
								break;
							case 11:
								MDC11 mdC11 = new MDC11();
								drgM = ((MasterModule)mdC11).process(drgM);
								break;
							case 12:
								MDC12 mdC12 = new MDC12();
								drgM = ((MasterModule)mdC12).process(drgM);
								break;
							case 13:
								MDC13 mdC13 = new MDC13();
								drgM = ((MasterModule)mdC13).process(drgM);
								break;
							case 14:
								MDC14 mdC14 = new MDC14();
								drgM = ((MasterModule)mdC14).process(drgM);
								break;
							case 15:
								MDC15 mdC15 = new MDC15();
								drgM = ((MasterModule)mdC15).process(drgM);
								break;
							case 16:
								MDC16 mdC16 = new MDC16();
								drgM = ((MasterModule)mdC16).process(drgM);
								break;
							case 17:
								MDC17 mdC17 = new MDC17();
								drgM = ((MasterModule)mdC17).process(drgM);
								break;
							case 18:
								MDC18 mdC18 = new MDC18();
								drgM = ((MasterModule)mdC18).process(drgM);
								break;
							case 19:
								MDC19 mdC19 = new MDC19();
								drgM = ((MasterModule)mdC19).process(drgM);
								break;
							case 20:
								MDC20 mdC20 = new MDC20();
								drgM = ((MasterModule)mdC20).process(drgM);
								break;
							case 21:
								MDC21 mdC21 = new MDC21();
								drgM = ((MasterModule)mdC21).process(drgM);
								break;
							case 22:
								MDC22 mdC22 = new MDC22();
								drgM = ((MasterModule)mdC22).process(drgM);
								break;
							case 23:
								MDC23 mdC23 = new MDC23();
								drgM = ((MasterModule)mdC23).process(drgM);
								break;
							// Any other number is handled like a missing MDC.
							default:
								drgM.setDrg("26509");
								drgM.setNextRecord(true);
								break;
						}
					}
					else
					{
						drgM.setDrg("26509");
						drgM.setNextRecord(true);
					}
				}
			}
			// PCCL runs only when DC is set, the next-record flag is clear, and either DRG is
			// empty or DRG starts with 265 while DC does not. Its return value is not kept, so
			// only changes it makes to drgM itself carry forward.
			if (!Condition.isEmpty(drgM.getDc()) && (!Condition.isEmpty(drgM.getDrg()) && !String.instancehelper_startsWith(drgM.getDc(), "265") && String.instancehelper_startsWith(drgM.getDrg(), "265") || Condition.isEmpty(drgM.getDrg())) && !drgM.isNextRecord())
			{
				PCCL pccl = new PCCL();
				((MasterModule)pccl).process(drgM);
			}
			// Everything the modules and PCCL wrote is captured here. The trace is then rebuilt in
			// this order: patient data, MDC determination, DC, those captured details, and finally
			// the DRG.
			string cclDetails = Object.instancehelper_toString(drgM.getDetails());
			drgM.clearDetails();
			drgM.setDetails(patientDetails);
			drgM.setDetails("4. MDC DETERMINATION\n");
			// The route is explained from the first two DC characters, checked in the order 28,
			// 00, 24, 25 and 15. Any other prefix is reported as the principal diagnosis's MDC.
			if (!Condition.isEmpty(drgM.getDc()))
			{
				if (String.instancehelper_equals(String.instancehelper_substring(drgM.getDc(), 0, 2), "28"))
				{
					drgM.setDetails("\tCheck for MDC 28 >> In MDC 28.\n");
				}
				else
				{
					drgM.setDetails("\tCheck for MDC 28 >> NOT in MDC 28.\n");
					if (String.instancehelper_equals(String.instancehelper_substring(drgM.getDc(), 0, 2), "00"))
					{
						drgM.setDetails("\tCheck for PreMDC >> In PreMDC.\n");
					}
					else
					{
						drgM.setDetails("\tCheck for PreMDC >> NOT in PreMDC.\n");
						if (String.instancehelper_equals(String.instancehelper_substring(drgM.getDc(), 0, 2), "24"))
						{
							drgM.setDetails("\tCheck for MDC 24");
							drgM.setDetails("\tPDx a trauma DX >> In MDC 24\n");
						}
						else
						{
							drgM.setDetails("\tCheck for MDC 24\n");
							drgM.setDetails("\tPDx not a trauma DX >> NOT MDC 24\n");
							if (String.instancehelper_equals(String.instancehelper_substring(drgM.getDc(), 0, 2), "25"))
							{
								drgM.setDetails("\tPDx " + drgM.getPdx() + " in MDC 25 >> In MDC 25\n");
							}
							else
							{
								drgM.setDetails("\tPDx " + drgM.getPdx() + " not in MDC 25 >> NOT MDC 25\n");
								if (String.instancehelper_equals(String.instancehelper_substring(drgM.getDc(), 0, 2), "15"))
								{
									drgM.setDetails("\tAge 28 days or more >> In MDC 15 \n");
								}
								else
								{
									drgM.setDetails("\tAge 28 days or more >> NOT MDC 15 \n");
									drgM.setDetails("\tPDx " + drgM.getPdx() + " => MDC " + String.instancehelper_substring(drgM.getDc(), 0, 2) + "\n");
								}
							}
						}
					}
				}
			}
			drgM.setDetails("5. DC ASSIGNMENT\n");
			drgM.setDetails("\t==> DC " + String.valueOf(drgM.getDc()) + "\n");
			drgM.setDetails("6. DRG ASSIGNMENT\n");
			drgM.setDetails("   6.1 CCL Determination\n");
			drgM.setDetails(cclDetails);
			drgM.setDetails("\t==> DRG " + String.valueOf(drgM.getDrg()) + "\n");
			// The record's MDC is taken from the first two DRG characters; for example, DRG 00019
			// gives MDC 00.
			drgM.setMdc(String.instancehelper_substring(drgM.getDrg(), 0, 2));
			return drgM;
		}

		// Counts procedures that have procGr above 0 and drgUse set, and returns true when that
		// count is positive; an empty array gives false.
		internal static bool IsORProc(ManProcM[] procs)
		{
			int orCount = 0;
			for (int index = 0; index < procs.Length; ++index)
			{
				if (procs[index].getProcGr() > 0 && procs[index].getDrgUse())
				{
					orCount = (int)(sbyte)(orCount + 1);
				}
			}
			if (orCount > 0)
			{
				return true;
			}
			return false;
		}

		// This is the MasterModule entry point; it does no work of its own beyond calling
		// innerProcess.
		[LineNumberTable(530)]
		public virtual DRGM process(DRGM drgM)
		{
			return PREMDC.innerProcess(drgM);
		}
	}
}
