/*
 * Assigns a Dc code, or a DRG when nothing matches, to a DRGM record by testing its procedures,
 * secondary diagnoses, principal diagnosis, length of stay and discharge type against fixed code
 * patterns through Condition.chkAxAndPdc. process hands the record to innerProcess. innerProcess
 * first fills an MDC1D marker object through initSdx and initProc, then picks a code in three
 * stages: a length-of-stay rule, a ranked scan of the procedures, and a fallback on the principal
 * diagnosis. A local rank, curHierar, links the stages: 0 means nothing has been chosen, and a
 * smaller nonzero rank beats a larger one. When a Dc results and the record is not flagged as a
 * next record, the record is passed on to PCCL.
 */
namespace com.drg51.module
{
	using System.Runtime.CompilerServices;

	using com.drg5.model;
	using com.drg5.model.util;

	using IKVM.Attributes;

	using Modifiers = IKVM.Attributes.Modifiers;


	[Implements(new string[]{"com.drg51.module.MasterModule"})]
	[SourceFile("MDC1.java")]
	public class MDC1 : java.lang.Object, MasterModule
	{
		// Scans the secondary-diagnosis rows for the 99BX and 99CX patterns on getAx. For each
		// pattern it records that the pattern was seen and the getRealIndex of the first matching
		// row; the !is... guards stop later matches from overwriting that index. A null or empty
		// array returns the markers unchanged, so the indexes keep their constructor default. The
		// same markers object that was passed in is returned.
		internal static MDC1D initSdx(ManDxM[] manSdxDesc, MDC1D markers)
		{
			if (manSdxDesc != null && manSdxDesc.Length > 0)
			{
				for (int iSdx = 0; iSdx < manSdxDesc.Length; iSdx = (sbyte)(iSdx + 1))
				{
					if (Condition.chkAxAndPdc(manSdxDesc[iSdx].getAx(), "99BX") && !markers.isSdxAx99BX())
					{
						markers.setSdxAx99BX(true);
						// The real index is narrowed through sbyte to byte, which keeps only its
						// low 8 bits; for example, an index of 3 is stored as 3.
						markers.setNumSdxAx99BX((byte)(sbyte)manSdxDesc[iSdx].getRealIndex());
					}
					if (Condition.chkAxAndPdc(manSdxDesc[iSdx].getAx(), "99CX") && !markers.isSdxAx99CX())
					{
						markers.setSdxAx99CX(true);
						markers.setNumSdxAx99CX((byte)(sbyte)manSdxDesc[iSdx].getRealIndex());
					}
					// Once both patterns are recorded, no later row can change anything, so the
					// scan ends early.
					if (markers.isSdxAx99BX() && markers.isSdxAx99CX())
					{
						break;
					}
				}
			}
			return markers;
		}

		// Sets seven procedure flags. Six are set when a row's getAx matches 1PBX, 99PBX, 99PCX,
		// 99PDX, 99PEX or 99PFX, and one when a row's getPdc matches 1PJ. Flags only go from false
		// to true, so a single matching row anywhere in the array is enough. Null or empty input
		// leaves every flag false.
		internal static MDC1D initProc(ManProcM[] manProcs, MDC1D markers)
		{
			if (manProcs != null && manProcs.Length > 0)
			{
				for (int iProc = 0; iProc < manProcs.Length; iProc = (sbyte)(iProc + 1))
				{
					if (Condition.chkAxAndPdc(manProcs[iProc].getAx(), "1PBX") && !markers.isProcAx1PBX())
					{
						markers.setProcAx1PBX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[iProc].getAx(), "99PBX") && !markers.isProcAx99PBX())
					{
						markers.setProcAx99PBX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[iProc].getAx(), "99PCX") && !markers.isProcAx99PCX())
					{
						markers.setProcAx99PCX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[iProc].getAx(), "99PDX") && !markers.isProcAx99PDX())
					{
						markers.setProcAx99PDX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[iProc].getAx(), "99PEX") && !markers.isProcAx99PEX())
					{
						markers.setProcAx99PEX(true);
					}
					if (Condition.chkAxAndPdc(manProcs[iProc].getAx(), "99PFX") && !markers.isProcAx99PFX())
					{
						markers.setProcAx99PFX(true);
					}
					// Unlike the other checks in this loop, this one tests the row's getPdc rather
					// than its getAx.
					if (Condition.chkAxAndPdc(manProcs[iProc].getPdc(), "1PJ") && !markers.isProPdc1PJ())
					{
						markers.setProPdc1PJ(true);
					}
					// Once all seven flags are true, later rows cannot add anything, so the scan
					// stops.
					if (markers.isProcAx1PBX() && markers.isProcAx99PBX() && markers.isProcAx99PEX() && markers.isProcAx99PFX() && markers.isProcAx99PCX() && markers.isProcAx99PDX() && markers.isProPdc1PJ())
					{
						break;
					}
				}
			}
			return markers;
		}

		[LineNumberTable(new byte[] {160, 71, 102, 98, 109, 141, 104, 106, 104, 103, 107, 164, 103, 107, 226, 70, 145, 135, 109, 37, 135, 107, 37, 135, 106, 107, 98, 165, 106, 107, 98, 165, 109, 37, 135, 106, 107, 98, 133, 109, 37, 138, 104, 106, 107, 98, 165, 107, 37, 167, 106, 107, 98, 165, 106, 107, 98, 197, 109, 37, 135, 107, 107, 99, 133, 109, 37, 135, 107, 37, 135, 107, 107, 99, 165, 107, 107, 99, 165, 109, 37, 135, 107, 107, 99, 133, 109, 37, 135, 107, 107, 99, 133, 109, 37, 135, 107, 107, 99, 133, 109, 37, 135, 109, 37, 167, 107, 107, 99, 133, 109, 37, 135, 104, 107, 99, 162, 102, 105, 40, 134, 108, 232, 159, 140, 242, 160, 120, 102, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 138, 112, 112, 103, 46, 138, 112, 112, 107, 103, 39, 143, 112, 107, 103, 39, 143, 104, 112, 104, 144, 144, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 114, 112, 112, 144, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 114, 112, 112, 144, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 112, 107, 37, 135, 109, 107, 37, 135, 109, 107, 37, 135, 141, 203, 117, 103, 137})]
		private static DRGM innerProcess(DRGM drgM)
		{
			// A new marker object is built on each call, so flags from an earlier record cannot
			// carry over.
			MDC1D markers = new MDC1D();
			// Rank of the current choice. Each branch below writes its Dc only when the rank is 0
			// or not smaller than its own, so a lower-numbered rule that was already chosen is
			// kept.
			int curHierar = 0;
			// Both marker scans must run before the rules below, because those rules read the
			// flags and the recorded secondary-diagnosis indexes.
			markers = initSdx(drgM.getManSdxDesc(), markers);
			markers = initProc(drgM.getManProc(), markers);

			// Length-of-stay rule: a 99PDX procedure with a stay of 21 or more sets the rank to 1
			// or 2, which skips both the procedure scan and the fallback. For example, a stay of
			// 25 with 99PCX also present gives 0115; without 99PCX it gives 0116.
			if (markers.isProcAx99PDX() && drgM.getLos() >= 21)
			{
				if (markers.isProcAx99PCX())
				{
					// curHierar is still 0 here, so the test passes and the write happens.
					if (curHierar >= 1 || curHierar == 0)
					{
						drgM.setDc("0115");
						curHierar = 1;
					}
				}
				else
				{
					if (curHierar >= 2 || curHierar == 0)
					{
						drgM.setDc("0116");
						curHierar = 2;
					}
				}
			}
			// Procedure scan, run only when the length-of-stay rule chose nothing. Each row's
			// getPdc is tested against one pattern after another, and the first pattern that
			// matches decides that row's candidate code and rank. Example: a 1PC row (rank 9)
			// followed by a 1PB row with principal AX 1BX (rank 10) keeps 0103, because 9 >= 10
			// fails. In the opposite order, 0101 is set first and is then replaced by 0103,
			// because 10 >= 9 holds.
			if (curHierar == 0 && drgM.getManProc() != null)
			{
				for (int iProc = 0; iProc < drgM.getManProc().Length; iProc = (short)(iProc + 1))
				{
					if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PK"))
					{
						// Only check for AX = 1BX (6001008 PDX is not taken into consideration since it is parent of byte 1.

						if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "1BX"))
						{
							// A lower nonzero rank already chosen wins, so only this row is
							// skipped and the scan goes on.
							if (curHierar < 3 && curHierar != 0)
							{
								continue;
							}
							drgM.setDc("0112");
							curHierar = 3;
							// None of the fixed branches in this loop has a rank below 3, so the
							// scan ends here.
							break;
						}
						else
						{
							if (curHierar >= 4 || curHierar == 0)
							{
								drgM.setDc("0113");
								curHierar = 4;
							}
						}
					}
					else
					{
						if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PL"))
						{
							if (curHierar >= 5 || curHierar == 0)
							{
								drgM.setDc("0117");
								curHierar = 5;
							}
						}
						else
						{
							if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PH"))
							{
								// A 1PH row is split on whether any procedure row carried the 1PJ
								// pdc. That flag comes from initProc over the whole array, not
								// only the earlier rows. Without 1PJ, the row is split on the
								// principal AX.
								if (markers.isProPdc1PJ())
								{
									if (curHierar < 6 && curHierar != 0)
									{
										continue;
									}
									drgM.setDc("0110");
									curHierar = 6;
									// Ending the scan at rank 6 means later rows are not examined,
									// even rows that would match rank 3, 4 or 5.
									break;
								}
								else
								{
									// Only check for AX = 1CX (6001008 PDX is not taken into consideration since it is parent of byte 1.)

									if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "1CX"))
									{
										if (curHierar >= 7 || curHierar == 0)
										{
											drgM.setDc("0108");
											curHierar = 7;
										}
									}
									else
									{
										if (curHierar >= 8 || curHierar == 0)
										{
											drgM.setDc("0109");
											curHierar = 8;
										}
									}
								}
							}
							else
							{
								if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PC"))
								{
									if (curHierar >= 9 || curHierar == 0)
									{
										drgM.setDc("0103");
										curHierar = 9;
									}
								}
								else
								{
									if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PB"))
									{
										// Only check for AX = 1BX (6001008 PDX is not taken into consideration since it is parent of byte 1.)

										if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "1BX"))
										{
											if (curHierar >= 10 || curHierar == 0)
											{
												drgM.setDc("0101");
												curHierar = 10;
											}
										}
										else
										{
											if (curHierar >= 11 || curHierar == 0)
											{
												drgM.setDc("0102");
												curHierar = 11;
											}
										}
									}
									else
									{
										if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PJ"))
										{
											if (curHierar >= 12 || curHierar == 0)
											{
												drgM.setDc("0114");
												curHierar = 12;
											}
										}
										else
										{
											if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PD"))
											{
												if (curHierar >= 13 || curHierar == 0)
												{
													drgM.setDc("0105");
													curHierar = 13;
												}
											}
											else
											{
												if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PA"))
												{
													if (curHierar >= 14 || curHierar == 0)
													{
														drgM.setDc("0104");
														curHierar = 14;
													}
												}
												else
												{
													// 1PF and 1PG share one code and one rank.
													if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PF") || Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PG"))
													{
														if (curHierar >= 15 || curHierar == 0)
														{
															drgM.setDc("0106");
															curHierar = 15;
														}
													}
													else
													{
														if (Condition.chkAxAndPdc(drgM.getManProc()[iProc].getPdc(), "1PE"))
														{
															if (curHierar >= 16 || curHierar == 0)
															{
																drgM.setDc("0107");
																curHierar = 16;
															}
														}
														else
														{
															// A row that matches none of the fixed patterns goes
															// to Condition.calProc26 with the current rank, the
															// value 16 (the highest rank used above) and the
															// current Dc. The Dc and rank it returns replace
															// both, so it can keep or override the choice made
															// so far.
															Result26 result26 = Condition.calProc26(drgM.getManProc()[iProc], (byte) curHierar, 16, drgM.getDc());
															drgM.setDc(result26.getCurDC());
															curHierar = (sbyte) result26.getCurHierar();
														}
													}
												}
											}
										}
									}
								}
							}
						}
					}
				}
			}
			// Fallback on the principal diagnosis pdc, run only when neither earlier stage left a
			// nonzero rank. The patterns are tested in order and the first match sets its Dc.
			if (curHierar == 0)
			{
				if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1A"))
				{
					drgM.setDc("0150");
				}
				else
				{
					if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1B"))
					{
						drgM.setDc("0151");
					}
					else
					{
						if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1C"))
						{
							// The most specific combination comes first. Both secondary patterns
							// with both matching procedure flags give 0170 and mark both recorded
							// secondary-diagnosis rows as used. The next two branches each need
							// one secondary pattern paired with its procedure flag, and they mark
							// only that row.
							if (markers.isSdxAx99BX() && markers.isSdxAx99CX() && markers.isProcAx99PEX() && markers.isProcAx99PFX())
							{
								drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), markers.getNumSdxAx99BX(), markers.getNumSdxAx99CX()));
								drgM.setDc("0170");
							}
							else
							{
								if (markers.isSdxAx99CX() && markers.isProcAx99PFX())
								{
									drgM.setDc("0171");
									drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), markers.getNumSdxAx99CX()));
								}
								else
								{
									if (markers.isSdxAx99BX() && markers.isProcAx99PEX())
									{
										drgM.setDc("0172");
										drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), markers.getNumSdxAx99BX()));
									}
									else
									{
										// Without a qualifying secondary-diagnosis pairing, the
										// procedure AX flags alone pick 0173 or 0174, and 0152 is
										// the default for 1C.
										if (markers.isProcAx1PBX())
										{
											drgM.setDc("0173");
										}
										else
										{
											if (markers.isProcAx99PBX())
											{
												drgM.setDc("0174");
											}
											else
											{
												drgM.setDc("0152");
											}
										}
									}
								}
							}
						}
						else
						{
							if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1D"))
							{
								drgM.setDc("0153");
							}
							else
							{
								if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1E"))
								{
									drgM.setDc("0154");
								}
								else
								{
									if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1F"))
									{
										// Discharge type "4" gives 0175. Any other type gets 0155
										// only if isValidDischT accepts it; otherwise this branch
										// writes no Dc.
										if (Condition.isEquals(drgM.getDischT(), "4"))
										{
											drgM.setDc("0175");
										}
										else
										{
											if (Condition.isValidDischT(drgM.getDischT()))
											{
												drgM.setDc("0155");
											}
										}
									}
									else
									{
										if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1G"))
										{
											drgM.setDc("0156");
										}
										else
										{
											if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1H"))
											{
												drgM.setDc("0157");
											}
											else
											{
												if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1J"))
												{
													drgM.setDc("0158");
												}
												else
												{
													if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1K"))
													{
														// Same discharge-type split as for 1F, giving 0176
														// or 0159.
														if (Condition.isEquals(drgM.getDischT(), "4"))
														{
															drgM.setDc("0176");
														}
														else
														{
															if (Condition.isValidDischT(drgM.getDischT()))
															{
																drgM.setDc("0159");
															}
														}
													}
													else
													{
														if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1L"))
														{
															drgM.setDc("0160");
														}
														else
														{
															if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1M"))
															{
																drgM.setDc("0161");
															}
															else
															{
																if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1N"))
																{
																	drgM.setDc("0162");
																}
																else
																{
																	if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1P"))
																	{
																		drgM.setDc("0163");
																	}
																	else
																	{
																		if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1Q"))
																		{
																			drgM.setDc("0164");
																		}
																		else
																		{
																			if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1R"))
																			{
																				drgM.setDc("0165");
																			}
																			else
																			{
																				if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1S"))
																				{
																					drgM.setDc("0166");
																				}
																				else
																				{
																					if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1T"))
																					{
																						drgM.setDc("0167");
																					}
																					else
																					{
																						if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1U"))
																						{
																							drgM.setDc("0168");
																						}
																						else
																						{
																							if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "1V"))
																							{
																								drgM.setDc("0169");
																							}
																							else
																							{
																								// No principal-diagnosis pattern matched, so a DRG
																								// is set directly and no Dc is written here.
																								drgM.setDrg("26509");
																							}
																						}
																					}
																				}
																			}
																		}
																	}
																}
															}
														}
													}
												}
											}
										}
									}
								}
							}
						}
					}
				}
			}
			// PCCL runs on the same record only when a Dc is present and the record is not marked
			// as a next record; it is called through the MasterModule interface.
			if (!Condition.isEmpty(drgM.getDc()) && !drgM.isNextRecord())
			{
				PCCL pccl = new PCCL();
				((MasterModule) pccl).process(drgM);
			}
			// The instance that was passed in is returned, changed in place.
			return drgM;
		}

		[LineNumberTable((ushort) 117)]
		public MDC1() {}

		// MasterModule entry point. All the work happens in the static innerProcess, and MDC1 has
		// no fields, so an instance keeps no state between calls.
		[LineNumberTable((ushort) 429)]
		public virtual DRGM process(DRGM drgM)
		{
			return innerProcess(drgM);
		}

	}
}
