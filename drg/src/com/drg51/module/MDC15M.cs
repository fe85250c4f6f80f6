/*
 * Assigns a DC code and then a DRG code to a DRGM record. innerProcess first builds a fresh MDC15D
 * by scanning the record's sdx list with initSdx and its proc list with initProc. It then walks
 * ordered rules on discharge type, getLos, the proc flags, getAdmWt and age to pick a DC. Most
 * paths then call dc2drg, which appends one digit chosen from how many 15BX or 15CX matches the
 * pdx and sdx carry, and marks the sdx entries it relied on as used. A few paths set the full DRG
 * themselves and return early.
 */
using System;
using com.drg5.model;

namespace com.drg51.module
{
	#region MDC15D
	/// <summary>
	/// Scratch state built for one record in innerProcess. It holds four proc flags and, for each
	/// of 15BX and 15CX, a found flag, a first position, a second position and a match count.
	/// </summary>
	sealed class MDC15D : java.lang.Object //MDC15D = Module DATA
	{
		private bool procAx15PBX;
		private bool procAx15PCX;
		private bool procAx15PDX;
		private bool procAx15PEX;
		private bool sdxAx15BX;
		private bool sdxAx15CX;
		private sbyte numSdxAx15BX;
		private sbyte numSdxAx15CX;
		/// <summary>
		/// The second positions stay -1 until a second matching sdx is seen. initSdx relies on that
		/// -1 so that it records only the second match, not later ones.
		/// </summary>
		private sbyte numSdxAx15BX2;
		private sbyte numSdxAx15CX2;
		/// <summary>
		/// Counts start at 0 and grow by one per matching sdx. dc2drg adds one more when the pdx
		/// itself matches.
		/// </summary>
		private sbyte cntSdxAx15BX;
		private sbyte cntSdxAx15CX;
		internal bool isSdxAx15BX()
		{
			return this.sdxAx15BX;
		}
		
		internal  void setSdxAx15BX(bool value)
		{
			this.sdxAx15BX = value;
		}
		
		internal  void  setNumSdxAx15BX(sbyte value)
		{
			int index = value;
			this.numSdxAx15BX = (sbyte) index;
		}
		
		internal sbyte getCntSdxAx15BX()
		{
			return this.cntSdxAx15BX;
		}
		
		/// <summary>
		/// The int is narrowed to sbyte without a checked context, so values outside -128 to 127
		/// wrap; for example, 128 is stored as -128. initSdx passes the old count plus one.
		/// </summary>
		internal  void setCntSdxAx15BX(int value)
		{
			sbyte count = (sbyte) value;
			this.cntSdxAx15BX = (sbyte) count;
		}
		
		internal sbyte getNumSdxAx15BX2()
		{
			return this.numSdxAx15BX2;
		}
		
		internal  void  setNumSdxAx15BX2(sbyte value)
		{
			int index = value;
			this.numSdxAx15BX2 = (sbyte) index;
		}
		
		internal bool isSdxAx15CX()
		{
			return this.sdxAx15CX;
		}
		
		internal  void setSdxAx15CX(bool value)
		{
			this.sdxAx15CX = value;
		}
		
		internal  void  setNumSdxAx15CX(sbyte value)
		{
			int index = value;
			this.numSdxAx15CX = (sbyte) index;
		}
		
		internal sbyte getCntSdxAx15CX()
		{
			return this.cntSdxAx15CX;
		}
		
		internal  void setCntSdxAx15CX(int value)
		{
			sbyte count = (sbyte) value;
			this.cntSdxAx15CX = (sbyte) count;
		}
		
		internal sbyte getNumSdxAx15CX2()
		{
			return this.numSdxAx15CX2;
		}
		
		internal  void  setNumSdxAx15CX2(sbyte value)
		{
			int index = value;
			this.numSdxAx15CX2 = (sbyte) index;
		}
		
		internal bool isProcAx15PBX()
		{
			return this.procAx15PBX;
		}
		
		internal  void setProcAx15PBX(bool value)
		{
			this.procAx15PBX = value;
		}
		
		internal bool isProcAx15PCX()
		{
			return this.procAx15PCX;
		}
		
		internal  void setProcAx15PCX(bool value)
		{
			this.procAx15PCX = value;
		}
		
		internal bool isProcAx15PDX()
		{
			return this.procAx15PDX;
		}
		
		internal  void setProcAx15PDX(bool value)
		{
			this.procAx15PDX = value;
		}
		
		internal bool isProcAx15PEX()
		{
			return this.procAx15PEX;
		}
		
		internal  void setProcAx15PEX(bool value)
		{
			this.procAx15PEX = value;
		}
		
		internal sbyte getNumSdxAx15BX()
		{
			return this.numSdxAx15BX;
		}
		
		internal sbyte getNumSdxAx15CX()
		{
			return this.numSdxAx15CX;
		}
		internal MDC15D()
		{
			procAx15PBX = false;
			procAx15PCX = false;
			procAx15PDX = false;
			procAx15PEX = false;
			sdxAx15BX = false;
			sdxAx15CX = false;
			numSdxAx15BX = - 1;
			numSdxAx15CX = - 1;
			numSdxAx15BX2 = - 1;
			numSdxAx15CX2 = - 1;
			cntSdxAx15BX = 0;
			cntSdxAx15CX = 0;
		}
	}
	#endregion
	public class MDC15 : java.lang.Object, MasterModule
	{

/// <summary>
/// Delegates to the static innerProcess, so an MDC15 instance holds no state between records.
/// </summary>
public virtual DRGM process(DRGM drgM)
{
			return innerProcess(drgM);
}
		
		#region innerProcess(com.drg5.model.DRGM)
		/// <summary>
		/// Returns the same DRGM it was given, updated in place with a DC and DRG. On the invalid
		/// discharge path it also gets an error and the next-record flag.
		/// </summary>
		static DRGM innerProcess(DRGM drgM)
		{
			MDC15D data = new MDC15D();
			// initSdx and initProc fill and return the instance they are passed, so both
			// reassignments keep the one object.
			data = initSdx(drgM.getManSdxDesc(), data);
			data = initProc(drgM.getManProc(), data);
			if (drgM != null)
			{
				// An invalid discharge type ends processing here with a fixed DC and DRG, so none
				// of the rules below run for such a record.
				if (!com.drg5.model.util.Condition.isValidDischT(drgM.getDischT()))
				{
					drgM.setDc("2650");
					drgM.setDrg("26509");
					drgM.setErr(com.drg51.constant.Constant.E_UNGROUP_DISCHT);
					drgM.setNextRecord(true);
					return drgM;
				}
				// Short stays with discharge type 4, 8 or 9 take their DC from this block alone
				// and skip the weight rules. Proc flags win over discharge type: type 8 with only
				// 15PCX gives 1502, not 1555.
				if (drgM.getLos() < 5)
				{
					if ((com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "4")) || ((com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "8")) || (com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "9"))))
					{
						if (data.isProcAx15PBX() || ((data.isProcAx15PDX() || (data.isProcAx15PEX()))))
						{
							drgM.setDc("1501");
						}
						else if (data.isProcAx15PCX())
						{
							drgM.setDc("1502");
						}
						else if ((com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "8")) || ((com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "9"))))
						{
							drgM.setDc("1555");
						}
						else if ((com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "4")))
						{
							drgM.setDc("1550");
						}
						return dc2drg(drgM, data);
					}
				}
				// 15PEX is checked before the weight rules and sets a complete DRG. dc2drg is not
				// applied, and no sdx is marked used.
				if (data.isProcAx15PEX())
				{
					drgM.setDc("1512");
					drgM.setDrg("15129");
					return drgM;
				}
				if (data.isProcAx15PDX())
				{
					drgM.setDc("1511");
				}
				else if ((drgM.getAdmWt() > (float) 2499) || ((drgM.getAge() == (float) 0 && drgM.getAgeDay() >= 28) || (drgM.getAge() > (float) 0)) && (drgM.getAdmWt() <= (float) 0))
				{
					// Because && binds tighter than ||, this branch is reached when admWt exceeds
					// 2499, or when admWt is 0 or less and the age is over 0 or is 0 with at least
					// 28 days. For example, admWt 0 at age 1 lands here, while admWt 0 at age 0
					// and ageDay 10 falls through to the last else.
					if (data.isProcAx15PBX())
					{
						drgM.setDc("1509");
					}
					else if (data.isProcAx15PCX())
					{
						drgM.setDc("1510");
					}
					else
					{
						drgM.setDc("1554");
					}
				}
				else if (drgM.getAdmWt() > (float) 1499)
				{
					// Reached for admWt above 1499 up to 2499.
					if (data.isProcAx15PBX())
					{
						drgM.setDc("1507");
					}
					else if (data.isProcAx15PCX())
					{
						drgM.setDc("1508");
					}
					else
					{
						drgM.setDc("1553");
					}
				}
				else if (drgM.getAdmWt() > (float) 999)
				{
					// Reached for admWt above 999 up to 1499. For example, 1200 with no 15P flags
					// and no 15BX or 15CX match gives DC 1552, which dc2drg turns into DRG 15520.
					if (data.isProcAx15PBX())
					{
						drgM.setDc("1505");
					}
					else if (data.isProcAx15PCX())
					{
						drgM.setDc("1506");
					}
					else
					{
						drgM.setDc("1552");
					}
				}
				else
				{
					// Reached for admWt up to 999, including admWt 0 or less at age 0 under 28
					// days. With 15PBX the DRG is finished here: two or more 15BX matches across
					// pdx and sdx give 15033 and mark the same positions dc2drg would. Fewer
					// matches give 15032, with nothing marked.
					if (data.isProcAx15PBX())
					{
						if ((com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "15BX") ? 1 : 0) + data.getCntSdxAx15BX() >= 2)
						{
							drgM.setDc("1503");
							drgM.setDrg("15033");
							if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "15BX"))
							{
								drgM.setManSdxUsedTrue(data.getNumSdxAx15BX());
							}
							else
							{
								drgM.setManSdxUsedTrue(data.getNumSdxAx15BX());
								drgM.setManSdxUsedTrue(data.getNumSdxAx15BX2());
							}
							return drgM;
						}
						drgM.setDc("1503");
						drgM.setDrg("15032");
						return drgM;
					}
					if (data.isProcAx15PCX())
					{
						drgM.setDc("1504");
					}
					else
					{
						drgM.setDc("1551");
					}
				}
			}
			// Every path that reaches here has set a DC, which dc2drg extends into the DRG.
			return dc2drg(drgM, data);
		}
		#endregion

		
		#region initSdx(com.drg5.model.ManDxM[], MDC15D)
		/// <summary>
		/// Scans the sdx list once. The first 15BX match sets the flag, its real index and count 1;
		/// later matches only raise the count, and the first of them also fills the second
		/// position. 15CX is tracked the same way in a separate check, so one entry can count for
		/// both. For example, 15BX at real indexes 2, 4 and 7 gives position 2, second position 4
		/// and count 3.
		/// </summary>
		internal static MDC15D initSdx(ManDxM[] sdx, MDC15D data)
		{
			if ((sdx != null) && sdx.Length > 0)
			{
				for (int i = 0; i < sdx.Length; i = (sbyte)(i + 1))
				{
					if ((com.drg5.model.util.Condition.chkAxAndPdc(sdx[i].getAx(), "15BX")) && (!data.isSdxAx15BX()))
					{
						data.setSdxAx15BX(true);
						data.setNumSdxAx15BX((sbyte)sdx[i].getRealIndex());
						data.setCntSdxAx15BX((sbyte) (data.getCntSdxAx15BX() + 1));
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(sdx[i].getAx(), "15BX"))
					{
						data.setCntSdxAx15BX((sbyte) (data.getCntSdxAx15BX() + 1));
						if (data.getNumSdxAx15BX2() == - 1)
						{
							data.setNumSdxAx15BX2((sbyte)sdx[i].getRealIndex());
						}
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(sdx[i].getAx(), "15CX")) && (!data.isSdxAx15CX()))
					{
						data.setSdxAx15CX(true);
						data.setNumSdxAx15CX((sbyte)sdx[i].getRealIndex());
						data.setCntSdxAx15CX((sbyte) (data.getCntSdxAx15CX() + 1));
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(sdx[i].getAx(), "15CX"))
					{
						data.setCntSdxAx15CX((sbyte) (data.getCntSdxAx15CX() + 1));
						if (data.getNumSdxAx15CX2() == - 1)
						{
							data.setNumSdxAx15CX2((sbyte)sdx[i].getRealIndex());
						}
					}
				}
			}
			return data;
		}
		#endregion

		#region initProc(com.drg5.model.ManProcM[], MDC15D)
		/// <summary>
		/// Sets each of the four proc flags if any entry matches, and a flag once true is never
		/// cleared. Order and duplicates in the list therefore have no effect, and a null or empty
		/// list leaves all four false.
		/// </summary>
		internal static MDC15D initProc(ManProcM[] procs, MDC15D data)
		{
			if ((procs != null) && procs.Length > 0)
			{
				for (int i = 0; i < procs.Length; i = (sbyte)(i + 1))
				{
					if ((com.drg5.model.util.Condition.chkAxAndPdc(procs[i].getAx(), "15PBX")) && (!data.isProcAx15PBX()))
					{
						data.setProcAx15PBX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(procs[i].getAx(), "15PCX")) && (!data.isProcAx15PCX()))
					{
						data.setProcAx15PCX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(procs[i].getAx(), "15PDX")) && (!data.isProcAx15PDX()))
					{
						data.setProcAx15PDX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(procs[i].getAx(), "15PEX")) && (!data.isProcAx15PEX()))
					{
						data.setProcAx15PEX(true);
					}
				}
			}
			return data;
		}
		#endregion

		#region dc2drg(com.drg5.model.DRGM, MDC15D)
		/// <summary>
		/// Appends one digit to the DC. The digit is 3 when pdx and sdx together carry at least two
		/// 15BX matches, 2 for exactly one, otherwise 1 when any 15CX match exists, otherwise 0.
		/// Only sdx positions that the count depends on are marked used, and the pdx is never
		/// marked here. An empty DC leaves the DRG untouched.
		/// </summary>
		static DRGM dc2drg(DRGM drgM, MDC15D data)
		{
			if (!com.drg5.model.util.Condition.isEmpty(drgM.getDc()))
			{
				if (((com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "15BX")? 1 : 0) + data.getCntSdxAx15BX() >= 1
))
				{
					if ((com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "15BX")? 1 : 0) + data.getCntSdxAx15BX() >= 2
)
					{
						// For example, DC 1510 with a pdx that is not 15BX and 15BX sdx at real
						// indexes 3 and 5 gives DRG 15103 and marks 3 and 5. With a 15BX pdx, only
						// position 3 is marked.
						drgM.setDrg(new java.lang.StringBuilder().append(drgM.getDc()).append("3").toString());
						if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "15BX"))
						{
							drgM.setManSdxUsedTrue(data.getNumSdxAx15BX());
						}
						else
						{
							drgM.setManSdxUsedTrue(data.getNumSdxAx15BX());
							drgM.setManSdxUsedTrue(data.getNumSdxAx15BX2());
						}
					}
					else
					{
						drgM.setDrg(new java.lang.StringBuilder().append(drgM.getDc()).append("2").toString());
						// With exactly one match, either the pdx is that match and nothing is
						// marked, or the single sdx is and its position is marked.
						if (!com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "15BX"))
						{
							drgM.setManSdxUsedTrue(data.getNumSdxAx15BX());
						}
					}
				}
				else if (((com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "15CX") ? 1 : 0) + data.getCntSdxAx15CX()
) >= 1)
				{
					drgM.setDrg(new java.lang.StringBuilder().append(drgM.getDc()).append("1").toString());
					if (!com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "15CX"))
					{
						drgM.setManSdxUsedTrue(data.getNumSdxAx15CX());
					}
				}
				else
				{
					// No 15BX or 15CX match exists anywhere, so the suffix is 0 and no sdx is
					// marked.
					drgM.setDrg(new java.lang.StringBuilder().append(drgM.getDc()).append("0").toString());
				}
			}
			return drgM;
		}
		#endregion
		public MDC15()
		{
		}
}
}
