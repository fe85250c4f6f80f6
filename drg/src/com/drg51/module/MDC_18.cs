/*
 * Assigns a Dc to a DRGM record in three tiers, and each tier runs only when the earlier ones set
 * nothing. First, flags that initSdx and initProc gather into an MDC18D combine with a length of
 * stay of at least 21. Next, the procedure groups of the record's procedures are ranked. Last, the
 * principal diagnosis code and the age pick a medical Dc. The local curHierar carries the chosen
 * rank between tiers, and 0 means nothing is chosen yet. When a Dc results and the record is not a
 * next record, the record is passed on to PCCL.
 */
using System;
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
	using Condition = com.drg5.model.util.Condition;




	using DRGM = com.drg5.model.DRGM;
	using ManDxM = com.drg5.model.ManDxM;
	using ManProcM = com.drg5.model.ManProcM;
	using Hashtable = java.util.Hashtable;

	public class MDC18 : Object, MasterModule
	{
		/// <summary>
		/// Finds the first secondary diagnosis whose ax matches 18BX, then sets the flag and stores
		/// that entry's getRealIndex. The flag check stops later matches from overwriting the
		/// stored index. A null or empty array leaves vars unchanged.
		/// </summary>
		internal static MDC18D initSdx(ManDxM[] manSdxDesc, MDC18D vars)
		{
			if ((manSdxDesc != null) && (manSdxDesc.Length > 0))
			{
				int j;
				for (j = 0 ; j < manSdxDesc.Length ; j++)
				{
					if (Condition.chkAxAndPdc(manSdxDesc[j].getAx(), "18BX"))
					{
						if (!vars.isSdxAx18BX())
						{
							vars.setSdxAx18BX(true);
							vars.setNumSdxAx18BX((byte)manSdxDesc[j].getRealIndex());
						}
					}
				}
			}

			return vars;
		}

		/// <summary>
		/// Sets each flag when any procedure's ax matches its code. Both tests run on every
		/// procedure, so one procedure can set both flags. Null or empty input returns vars
		/// untouched.
		/// </summary>
		internal static MDC18D initProc(ManProcM[] manProc, MDC18D vars)
		{
			if ((manProc != null) && (manProc.Length > 0))
			{
				int j;
				for (j = 0 ; j < manProc.Length ; j++)
				{
					if (Condition.chkAxAndPdc(manProc[j].getAx(), "99PCX"))
					{
						if (!vars.isProcAx99PCX())
						{
							vars.setProcAx99PCX(true);
						}
					}

					if (Condition.chkAxAndPdc(manProc[j].getAx(), "99PDX"))
					{
						if (!vars.isProcAx99PDX())
						{
							vars.setProcAx99PDX(true);
						}
					}
				}
			}

			return vars;
		}

		private static DRGM innerProcess(DRGM drgM)
		{
			MDC18D vars = new MDC18D();

			int curHierar = 0;
			vars = initSdx(drgM.getManSdxDesc(), vars);
			vars = initProc(drgM.getManProc(), vars);
			// Long stays with a 99PDX procedure are settled here: 1808 when a 99PCX procedure is
			// also present, otherwise 1809. A stay of 20 days skips this tier.
			if (vars.isProcAx99PDX() && (drgM.getLos() >= 21))
			{
				if (vars.isProcAx99PCX())
				{
					if (curHierar >= 1 || curHierar == 0)
					{
						drgM.setDc("1808");
						curHierar = 1;
					}
				}
				else
				{

					if (curHierar >= 2 || curHierar == 0)
					{
						drgM.setDc("1809");
						curHierar = 2;
					}
				}
			}

			// A rank k is applied only when the current rank is 0 or at least k, so a lower rank
			// replaces a higher one and the highest procedure group wins in any order. For groups
			// 2 then 5, 1802 is set at rank 7, and 7 >= 4 lets 1805 take over. For 5 then 2, 4 >=
			// 7 fails and 1805 stays. Groups outside 1 to 6 set nothing.
			if (curHierar == 0)
			{
				if ((drgM.getManProc() != null) && (drgM.getManProc().Length > 0))
				{
					int i;
					for (i = 0 ; i < drgM.getManProc().Length ; i++)
					{
						if (drgM.getManProc()[i].getProcGr() > 0)
						{
							if (drgM.getManProc()[i].getProcGr() ==6)
							{
								if (curHierar >= 3 || curHierar == 0)
								{
									drgM.setDc("1806");
									curHierar = 3;
								}
							}
							else if (drgM.getManProc()[i].getProcGr() ==5)
							{
								if (curHierar >= 4 || curHierar == 0)
								{
									drgM.setDc("1805");
									curHierar = 4;
								}
							}
							else if (drgM.getManProc()[i].getProcGr() ==4)
							{
								if (curHierar >= 5 || curHierar == 0)
								{
									drgM.setDc("1804");
									curHierar = 5;
								}
							}
							else if (drgM.getManProc()[i].getProcGr() ==3)
							{
								if (curHierar >= 6 || curHierar == 0)
								{
									drgM.setDc("1803");
									curHierar = 6;
								}
							}
							else if (drgM.getManProc()[i].getProcGr() ==2)
							{
								if (curHierar >= 7 || curHierar == 0)
								{
									drgM.setDc("1802");
									curHierar = 7;
								}
							}
							else if (drgM.getManProc()[i].getProcGr() ==1)
							{
								if (curHierar >= 8 || curHierar == 0)
								{
									drgM.setDc("1801");
									curHierar = 8;
								}
							}
						}
					}
				}
			}

			// The principal diagnosis code is tested against 18A to 18K in order, and the first
			// match decides. Most branches split on age above 14.
			if (curHierar == 0)
			{
				if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18A"))
				{
					if (drgM.getAge() > 14)
					{
						// For adults with 18A, discharge type 4 gives 1872 and other types
						// accepted by isValidDischT give 1850. Any other type leaves the Dc unset.
						if (Condition.isEquals(drgM.getDischT(), "4"))
						{
							drgM.setDc("1872");
						}
						else if (Condition.isValidDischT(drgM.getDischT()))
						{
							drgM.setDc("1850");
						}
					}
					else
					{
						drgM.setDc("1851");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18B"))
				{
					if (drgM.getAge() > 54)
					{
						drgM.setDc("1852");
					}
					else
					{
						drgM.setDc("1853");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18C"))
				{
					if (drgM.getAge() > 14)
					{
						drgM.setDc("1854");
					}
					else
					{
						drgM.setDc("1855");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18D"))
				{
					// Set when the principal diagnosis itself carries the 18BX ax, so the 18BX
					// case can be met by the principal or by a secondary diagnosis.
					sbyte isSdxAx18BX_1 = 0;
					if (Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "18BX"))
					{
						isSdxAx18BX_1 = 1;
					}

					if (isSdxAx18BX_1 != 0 || vars.isSdxAx18BX())
					{
						if (drgM.getAge() > 14)
						{
							drgM.setDc("1870");

							// Only when the secondary diagnosis alone qualified is that secondary
							// marked as used, located by the index initSdx stored.
							if (isSdxAx18BX_1 ==0 && vars.isSdxAx18BX())
							{
								drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), vars.getNumSdxAx18BX()));
							}
						}
						else
						{
							drgM.setDc("1871");

							if (isSdxAx18BX_1 ==0 && vars.isSdxAx18BX())
							{
								drgM.setManSdxUsed(Condition.setSdxUsed(drgM.getManSdx(), vars.getNumSdxAx18BX()));
							}
						}
					}
					else if (drgM.getAge() > 14)
					{
						drgM.setDc("1856");
					}
					else
					{
						drgM.setDc("1857");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18E"))
				{
					if (drgM.getAge() > 14)
					{
						drgM.setDc("1858");
					}
					else
					{
						drgM.setDc("1859");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18F"))
				{
					if (drgM.getAge() > 14)
					{
						drgM.setDc("1860");
					}
					else
					{
						drgM.setDc("1861");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18G"))
				{
					if (drgM.getAge() > 14)
					{
						drgM.setDc("1862");
					}
					else
					{
						drgM.setDc("1863");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18H"))
				{
					if (drgM.getAge() > 14)
					{
						drgM.setDc("1864");
					}
					else
					{
						drgM.setDc("1865");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18J"))
				{
					if (drgM.getAge() > 14)
					{
						drgM.setDc("1866");
					}
					else
					{
						drgM.setDc("1867");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "18K"))
				{
					if (drgM.getAge() > 14)
					{
						drgM.setDc("1868");
					}
					else
					{
						drgM.setDc("1869");
					}
				}
			}


			// A record left with no Dc, such as an adult 18A case with an unaccepted discharge
			// type, is returned without the PCCL step, as is a next record.
			if (!Condition.isEmpty(drgM.getDc()) && !drgM.isNextRecord())
			{
				PCCL pcc = new PCCL();
				((MasterModule)pcc).process(drgM);
			}

			return drgM;
		}

		public virtual DRGM process(DRGM drgM)
		{
			return innerProcess(drgM);
		}

		/// <summary>
		/// Returns true at the first procedure that has a pdc, a procedure group above 0 and
		/// getDrgUse true. Null or empty input gives false.
		/// </summary>
		internal static bool isORProc(ManProcM[] manProc)
		{
			if (manProc != null)
			{
				int j;
				for (j = 0 ; j < manProc.Length ; j++)
				{
					if ((manProc[j].getPdc() != null) && (manProc[j].getProcGr() > 0) && manProc[j].getDrgUse())
					{
						return true;
					}
				}
			}

			return false;
		}

		/// <summary>
		/// Clears every element in place and returns the same array, so callers that hold it see
		/// the change. Null is returned as null.
		/// </summary>
		internal static bool[] flushValue(bool[] b)
		{
			if (b != null)
			{
				int j;
				for (j = 0 ; j < b.Length ; j++)
				{
					b[j] = false;
				}
			}

			return b;
		}
	}

	/// <summary>
	/// Per-record flags that initSdx and initProc fill and innerProcess reads. A new instance is
	/// made for each record, so nothing carries over between records.
	/// </summary>
	internal sealed class MDC18D : Object
	{
		private bool procAx99PCX;
		private bool procAx99PDX;

		private bool sdxAx18BX;
		private byte numSdxAx18BX;

		public bool isSdxAx18BX()
		{
			return sdxAx18BX;
		}

		public void setSdxAx18BX(bool sdxAx18BX)
		{
			this.sdxAx18BX = sdxAx18BX;
		}

		public void setNumSdxAx18BX(byte numSdxAx18BX)
		{
			this.numSdxAx18BX = numSdxAx18BX;
		}

		public bool isProcAx99PCX()
		{
			return procAx99PCX;
		}

		public void setProcAx99PCX(bool procAx99PCX)
		{
			this.procAx99PCX = procAx99PCX;
		}

		public bool isProcAx99PDX()
		{
			return procAx99PDX;
		}

		public void setProcAx99PDX(bool procAx99PDX)
		{
			this.procAx99PDX = procAx99PDX;
		}

		internal MDC18D()
		{
			procAx99PCX = false;
			procAx99PDX = false;

			sdxAx18BX = false;
			// Stays 255 until initSdx records an index. innerProcess reads it only when sdxAx18BX
			// is true.
			numSdxAx18BX = unchecked((byte)-1);
		}

		public byte getNumSdxAx18BX()
		{
			return numSdxAx18BX;
		}
	}
}
