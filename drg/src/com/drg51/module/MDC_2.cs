/*
 * Assigns a Dc in three tiers, each run only while the local rank curHierar is still 0. A long
 * stay with a 99PDX procedure decides first. Next, each procedure's pdc is matched against a
 * ranked list, where some choices depend on flags that initAx gathers into an MDC2D or on the
 * principal diagnosis. Last, the principal diagnosis code and the age pick a medical Dc, and an
 * unmatched diagnosis sets the Drg directly. A non-empty Dc on a record that is not a next record
 * is then passed to PCCL.
 */
using System;
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
	using Condition = com.drg5.model.util.Condition;




	using DRGM = com.drg5.model.DRGM;
	using ManProcM = com.drg5.model.ManProcM;
	using Hashtable = java.util.Hashtable;

	public class MDC2 : Object, MasterModule
	{
		/// <summary>
		/// Scans every procedure's ax and sets one flag per matching code, so a single procedure
		/// can set several flags. Only null is checked, and an empty array leaves all flags false.
		/// </summary>
		internal static MDC2D initAx(ManProcM[] manProc, MDC2D vars)
		{
			if (manProc != null)
			{
				int j;
				for (j = 0 ; j < manProc.Length ; j++)
				{
					if (Condition.chkAxAndPdc(manProc[j].getAx(), "2PCX"))
					{
						if (!vars.is0203())
						{
							vars.set0203(true);
						}
					}

					if (Condition.chkAxAndPdc(manProc[j].getAx(), "2PDX"))
					{
						if (!vars.is0206())
						{
							vars.set0206(true);
						}
					}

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

		/// <summary>
		/// The Diagnostic Category (MDC 2 : Diseases And Disorders Of The Eye)
		/// </summary>
		private static DRGM innerProcess(DRGM drgM)
		{
			MDC2D vars = new MDC2D();

			int curHierar = 0;
			vars = initAx(drgM.getManProc(), vars);

			// Stays of 21 days or more with a 99PDX procedure get 0214 when a 99PCX procedure is
			// also present, otherwise 0215.
			if (vars.isProcAx99PDX() && (drgM.getLos() >= 21))
			{
				if (vars.isProcAx99PCX())
				{
					if (curHierar >= 1 || curHierar == 0)
					{
						drgM.setDc("0214");
						curHierar = 1;
					}
				}
				else
				{

					if (curHierar >= 2 || curHierar == 0)
					{
						drgM.setDc("0215");
						curHierar = 2;
					}
				}
			}

			// In the loop, a rank k is applied only when the current rank is 0 or at least k, so
			// lower ranks win and equal ranks overwrite. For 2PG then 2PK, 0208 is set at rank 16,
			// and 16 >= 10 lets 0211 replace it. In the reverse order, 10 >= 16 fails and 0211
			// stays.
			if (curHierar == 0)
			{
				if (drgM.getManProc() != null)
				{
					int i;
					for (i = 0 ; i < drgM.getManProc().Length ; i++)
					{
						if (drgM.getManProc()[i].getPdc() != null)
						{
							if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PA"))
							{
								if (curHierar >= 3 || curHierar == 0)
								{
									drgM.setDc("0201");
									curHierar = 3;
									// Ends the scan, so procedures after this one are not looked
									// at once 0201 is set here.
									break;
								}
							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PJ"))
							{
								if (curHierar >= 4 || curHierar == 0)
								{
									drgM.setDc("0209");
									curHierar = 4;
								}
							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PH"))
							{
								// The Dc for 2PH depends on whether any procedure carries the 2PDX
								// ax: 0206 at rank 5 if so, otherwise 0201 at rank 6.
								if (vars.is0206())
								{
									if (curHierar >= 5 || curHierar == 0)
									{
										drgM.setDc("0206");
										curHierar = 5;
									}
								}
								else
								{
									if (curHierar >= 6 || curHierar == 0)
									{
										drgM.setDc("0201");
										curHierar = 6;
									}
								}
							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PB"))
							{
								if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "2E"))
								{
									if (curHierar >= 7 || curHierar == 0)
									{
										drgM.setDc("0210");
										curHierar = 7;
									}
								}
								else
								{
									if (curHierar >= 8 || curHierar == 0)
									{
										drgM.setDc("0202");
										curHierar = 8;
									}
								}
							}
							else if (drgM.getManPdx() != null && Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "2BX") && drgM.getManProc() != null && vars.is0203())
							{
								// This test does not look at procedure i. While the principal
								// diagnosis has the 2BX ax and a 2PCX procedure exists, every
								// procedure not matched above lands here, and the later tests and
								// calProc26 are not reached for it.
								if (curHierar >= 9 || curHierar == 0)
								{
									drgM.setDc("0203");
									curHierar = 9;
								}
							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PK"))
							{
								if (curHierar >= 10 || curHierar == 0)
								{
									drgM.setDc("0211");
									curHierar = 10;
								}
							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PL"))
							{
								if (curHierar >= 11 || curHierar == 0)
								{
									drgM.setDc("0212");
									curHierar = 11;
								}

							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PE"))
							{
								if (curHierar >= 12 || curHierar == 0)
								{
									drgM.setDc("0206");
									curHierar = 12;
								}

							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PM"))
							{
								if (curHierar >= 13 || curHierar == 0)
								{
									drgM.setDc("0213");
									curHierar = 13;
								}

							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PD"))
							{
								if (curHierar >= 14 || curHierar == 0)
								{
									drgM.setDc("0205");
									curHierar = 14;
								}
							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PF"))
							{
								if (curHierar >= 15 || curHierar == 0)
								{
									drgM.setDc("0207");
									curHierar = 15;
								}
							}
							else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "2PG"))
							{
								if (curHierar >= 16 || curHierar == 0)
								{
									drgM.setDc("0208");
									curHierar = 16;
								}
							}
							else
							{
								// Any other procedure goes to calProc26 with the current rank and
								// 16, the last rank used above. Both the Dc and the rank it
								// returns replace the current ones.
								Result26 re = Condition.calProc26(drgM.getManProc()[i], (byte)curHierar, 16, drgM.getDc());
								drgM.setDc(re.getCurDC());
								curHierar = (sbyte)re.getCurHierar();
							}
						}
					}
				}
			}

			// The principal diagnosis code decides here. Only 2A splits on age, and ages above 54
			// give 0251.
			if (curHierar == 0)
			{
				if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "2C"))
				{
					drgM.setDc("0250");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "2A"))
				{
					if (drgM.getAge() > 54)
					{
						drgM.setDc("0251");
					}
					else
					{
						drgM.setDc("0252");
					}
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "2E"))
				{
					drgM.setDc("0255");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "2B"))
				{
					drgM.setDc("0253");
				}
				else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "2D"))
				{
					drgM.setDc("0254");
				}
				else
				{
					// An unmatched principal diagnosis sets the Drg instead of a Dc.
					drgM.setDrg("26509");
				}
			}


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
	}

	/// <summary>
	/// Per-record flags built by initAx. pd0203 and pd0206 record the 2PCX and 2PDX axes, and the
	/// other two record the 99PCX and 99PDX axes. All start false.
	/// </summary>
	internal sealed class MDC2D : Object
	{
		private bool pd0203;
		private bool pd0206;

		private bool procAx99PCX;
		private bool procAx99PDX;

		public bool is0203()
		{
			return pd0203;
		}

		public void set0203(bool pd0203)
		{
			this.pd0203 = pd0203;
		}

		public bool is0206()
		{
			return pd0206;
		}

		public void set0206(bool pd0206)
		{
			this.pd0206 = pd0206;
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

		internal MDC2D()
		{
			pd0203 = false;
			pd0206 = false;

			procAx99PCX = false;
			procAx99PDX = false;
		}
	}
}
