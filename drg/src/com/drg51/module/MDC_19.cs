/*
 * Assigns a Dc by testing the principal diagnosis code against 19A to 19M in order, and the first
 * match decides. For 19A, 19B and 19C, a 19PBX procedure found by initProc and held in an MDC19D
 * picks the 190x Dc over the 195x one. A code that matches none leaves the Dc unchanged. A
 * non-empty Dc on a record that is not a next record is then passed to PCCL.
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

	public class MDC19 : Object, MasterModule
	{
		/// <summary>
		/// Sets the flag if any procedure's ax matches 19PBX. Null or empty arrays leave it false.
		/// </summary>
		internal static MDC19D initProc(ManProcM[] manProc, MDC19D vars)
		{
			if ((manProc != null) && (manProc.Length > 0))
			{
				int j;
				for (j = 0 ; j < manProc.Length ; j++)
				{
					if (Condition.chkAxAndPdc(manProc[j].getAx(), "19PBX"))
					{
						if (!vars.isProcAx19PBX())
						{
							vars.setProcAx19PBX(true);
						}
					}
				}
			}

			return vars;
		}

		private static DRGM innerProcess(DRGM drgM)
		{
			MDC19D vars = new MDC19D();
			vars = initProc(drgM.getManProc(), vars);

			// For example, a 19B principal diagnosis with a 19PBX procedure gives 1902, and
			// without one it gives 1951.
			if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19A"))
			{
				if (vars.isProcAx19PBX())
				{
					drgM.setDc("1901");
				}
				else
				{
					drgM.setDc("1950");
				}
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19B"))
			{
				if (vars.isProcAx19PBX())
				{
					drgM.setDc("1902");
				}
				else
				{
					drgM.setDc("1951");
				}
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19C"))
			{
				if (vars.isProcAx19PBX())
				{
					drgM.setDc("1903");
				}
				else
				{
					drgM.setDc("1952");
				}
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19D"))
			{
				drgM.setDc("1953");
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19E"))
			{
				drgM.setDc("1954");
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19F"))
			{
				drgM.setDc("1955");
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19G"))
			{
				drgM.setDc("1956");
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19H"))
			{
				drgM.setDc("1957");
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19J"))
			{
				drgM.setDc("1958");
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19K"))
			{
				drgM.setDc("1959");
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19L"))
			{
				drgM.setDc("1960");
			}
			else if (Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "19M"))
			{
				drgM.setDc("1961");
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
	/// Holds the single flag for one record. It starts false, and only initProc sets it.
	/// </summary>
	internal sealed class MDC19D : Object
	{
		private bool procAx19PBX;

		public bool isProcAx19PBX()
		{
			return procAx19PBX;
		}

		public void setProcAx19PBX(bool procAx19PBX)
		{
			this.procAx19PBX = procAx19PBX;
		}

		internal MDC19D()
		{
			procAx19PBX = false;
		}
	}
}
