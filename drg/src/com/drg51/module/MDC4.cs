/*
 * Assigns a diagnostic category, or in one case a DRG, to a record through three stages tried in
 * order: a long-stay rule, a procedure hierarchy and a principal diagnosis table. initSdx and
 * initProc first scan the secondary diagnoses and procedures once into an MDC4D, which the later
 * stages read instead of scanning again. The local chosenRank links the stages, because each later
 * stage runs only while it is still 0. Once a category is set, the record goes on to PCCL.process
 * unless isNextRecord is true.
 */
using System;
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
	public class MDC4 : java.lang.Object, MasterModule
	{
		/// <summary>
		/// Each flag is raised on the first entry whose Ax matches, and that entry's getRealIndex
		/// is stored with it. The !data.is… guard ignores later matches, so for two 4BX entries at
		/// real indices 3 and 7 the stored index is 3. A null or empty list returns data unchanged,
		/// and the same object is always returned.
		/// </summary>
		internal static MDC4D initSdx(ManDxM[] sdxList, MDC4D data)
		{
			if (sdxList != null && sdxList.Length > 0)
			{
				for(int index = 0; index < sdxList.Length; index++)
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(sdxList[index].getAx(), "4BX") && !data.isSdxAx4BX())
					{
						data.setSdxAx4BX(true);
						// innerProcess later passes this index to setManSdxUsedTrue or
						// Condition.setSdxUsed to mark this diagnosis as used.
						data.setNumSdxAx4BX((byte)sdxList[index].getRealIndex());
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(sdxList[index].getAx(), "99BX") && !data.isSdxAx99BX())
					{
						data.setSdxAx99BX(true);
						data.setNumSdxAx99BX((byte)sdxList[index].getRealIndex());
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(sdxList[index].getAx(), "99CX") && !data.isSdxAx99CX())
					{
						data.setSdxAx99CX(true);
						data.setNumSdxAx99CX((byte)sdxList[index].getRealIndex());
					}
				}
			}
			return data;
		}

		/// <summary>
		/// Works like initSdx but keeps no positions. A flag stays true once raised, so each result
		/// is an OR over all procedures.
		/// </summary>
		internal static MDC4D initProc(ManProcM[] procList, MDC4D data)
		{
			if (procList != null && procList.Length > 0)
			{
				for (int index = 0; index < procList.Length; index++)
				{
					if (com.drg5.model.util.Condition.chkAxAndPdc(procList[index].getAx(), "4PBX") && !data.isProcAx4PBX())
					{
						data.setProcAx4PBX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procList[index].getAx(), "4PCX") && !data.isProcAx4PCX())
					{
						data.setProcAx4PCX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procList[index].getAx(), "4PDX") && !data.isProcAx4PDX())
					{
						data.setProcAx4PDX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procList[index].getAx(), "4PEX") && !data.isProcAx4PEX())
					{
						data.setProcAx4PEX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procList[index].getAx(), "99PBX") && !data.isProcAx99PBX())
					{
						data.setProcAx99PBX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procList[index].getAx(), "99PCX") && !data.isProcAx99PCX())
					{
						data.setProcAx99PCX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procList[index].getAx(), "99PDX") && !data.isProcAx99PDX())
					{
						data.setProcAx99PDX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procList[index].getAx(), "99PEX") && !data.isProcAx99PEX())
					{
						data.setProcAx99PEX(true);
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(procList[index].getAx(), "99PFX") && !data.isProcAx99PFX())
					{
						data.setProcAx99PFX(true);
					}
				}
			}
			return data;
		}

		/// <summary>
		/// Tries the long-stay rule first, then the procedure hierarchy, then the principal
		/// diagnosis table. Each stage runs only while chosenRank is still 0, so the first stage that
		/// assigns a category wins.
		/// </summary>
		private static DRGM innerProcess(DRGM drgM)
		{
			MDC4D mdc4D = new MDC4D();
			int chosenRank = 0;
			mdc4D = initSdx(drgM.getManSdxDesc(), mdc4D);
			mdc4D = initProc(drgM.getManProc(), mdc4D);
			// The rule is entered when 4BX comes from procedure 99PDX, the principal diagnosis or
			// any secondary diagnosis. It only takes effect from a length of stay of 21 up, so
			// with 20 days nothing is set here and the procedure stage follows.
			if (mdc4D.isProcAx99PDX() || com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "4BX") || mdc4D.isSdxAx4BX())
			{
				if (drgM.getLos() >= 21)
				{
					// A secondary diagnosis is marked as used only when it alone triggered the
					// rule.
					if (!mdc4D.isProcAx99PDX() && !com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "4BX") && mdc4D.isSdxAx4BX())
					{
						drgM.setManSdxUsedTrue((sbyte)mdc4D.getNumSdxAx4BX());
					}
					if (mdc4D.isProcAx99PCX())
					{
						// chosenRank is always 0 at this point, so the category is always assigned.
						if (chosenRank >= 1 || chosenRank == 0)
						{
							drgM.setDc("0405");
							chosenRank = 1;
						}
					}
					else if (chosenRank >= 2 || chosenRank == 0)
					{
						drgM.setDc("0406");
						chosenRank = 2;
					}
				}
			}
			// chosenRank works as a hierarchy rank, with lower non-zero values taking priority. A
			// procedure only replaces the current category when the rank it would set is no higher
			// than the present one, or when nothing is assigned yet.
			if (chosenRank == 0 && drgM.getManProc() != null)
			{
				for (int index = 0; index < drgM.getManProc().Length; index++)
				{
					// 4PA is tested in its own if, before the chain below, so a 4PA procedure
					// never reaches calProc26. It yields only to ranks 1 and 2. Otherwise it sets
					// 0401 and break stops the scan, so later procedures are not examined.
					if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[index].getPdc(), "4PA"))
					{
						if (chosenRank < 3 && chosenRank != 0)
						{
							continue;
						}
						drgM.setDc("0401");
						chosenRank = 3;
						break;
					}
					if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[index].getPdc(), "4PB"))
					{
						// Each branch overwrites the category only when its rank is at most the
						// one already held, so the order of procedures does not matter. For 4PD
						// then 4PB, 0403 at rank 5 becomes 0402 at rank 4. For 4PB then 4PD, 0402
						// stays because 4 >= 5 fails.
						if (chosenRank >= 4 || chosenRank == 0)
						{
							drgM.setDc("0402");
							chosenRank = 4;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[index].getPdc(), "4PD"))
					{
						if (chosenRank >= 5 || chosenRank == 0)
						{
							drgM.setDc("0403");
							chosenRank = 5;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[index].getPdc(), "4PE"))
					{
						if (chosenRank >= 6 || chosenRank == 0)
						{
							drgM.setDc("0407");
							chosenRank = 6;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[index].getPdc(), "4PC"))
					{
						if (chosenRank >= 7 || chosenRank == 0)
						{
							drgM.setDc("0408");
							chosenRank = 7;
						}
					}
					else
					{
						// Other procedures go to calProc26 with the current rank, 7 and the
						// current category, and its returned category and rank replace both
						// unconditionally.
						Result26 result26 = com.drg5.model.util.Condition.calProc26(drgM.getManProc()[index], (byte)chosenRank, 7, drgM.getDc());
						drgM.setDc(result26.getCurDC());
						chosenRank = (sbyte)result26.getCurHierar();
					}
				}
			}
			// In this table the first matching principal diagnosis group decides the result.
			if (chosenRank == 0)
			{
				if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4A"))
				{
					drgM.setDc("0450");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4B"))
				{
					drgM.setDc("0451");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4C"))
				{
					drgM.setDc("0452");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4D"))
				{
					drgM.setDc("0453");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4E"))
				{
					// Discharge type 4 gives 0471. Any other type must pass isValidDischT, and if
					// it fails, no category is set.
					if (com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "4"))
					{
						drgM.setDc("0471");
					}
					else if (com.drg5.model.util.Condition.isValidDischT(drgM.getDischT()))
					{
						drgM.setDc("0454");
					}
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4F"))
				{
					drgM.setDc("0455");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4G"))
				{
					drgM.setDc("0456");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4H"))
				{
					drgM.setDc("0457");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4J"))
				{
					drgM.setDc("0458");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4K"))
				{
					drgM.setDc("0459");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4L"))
				{
					drgM.setDc("0460");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4M"))
				{
					// The 4M combinations go from most to least demanding. All four flags give
					// 0465 and mark both stored secondary diagnoses as used. Next come the
					// 99CX+99PFX pair and then the 99BX+99PEX pair, each marking its own
					// diagnosis, then 4PCX and 99PBX. 0461 is the fallback.
					if (mdc4D.isSdxAx99BX() && mdc4D.isSdxAx99CX() && mdc4D.isProcAx99PEX() && mdc4D.isProcAx99PFX())
					{
						drgM.setDc("0465");
						drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), (byte)mdc4D.getNumSdxAx99BX(), (byte)mdc4D.getNumSdxAx99CX()));
					}
					else if (mdc4D.isSdxAx99CX() && mdc4D.isProcAx99PFX())
					{
						drgM.setDc("0466");
						drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), (byte)mdc4D.getNumSdxAx99CX()));
					}
					else if (mdc4D.isSdxAx99BX() && mdc4D.isProcAx99PEX())
					{
						drgM.setDc("0467");
						drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), (byte)mdc4D.getNumSdxAx99BX()));
					}
					else if (mdc4D.isProcAx4PCX())
					{
						drgM.setDc("0468");
					}
					else if (mdc4D.isProcAx99PBX())
					{
						drgM.setDc("0469");
					}
					else
					{
						drgM.setDc("0461");
					}
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4R"))
				{
					drgM.setDc("0470");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4N"))
				{
					// Same discharge-type split as group 4E, giving 0472 or 0462.
					if (com.drg5.model.util.Condition.isEquals(drgM.getDischT(), "4"))
					{
						drgM.setDc("0472");
					}
					else if (com.drg5.model.util.Condition.isValidDischT(drgM.getDischT()))
					{
						drgM.setDc("0462");
					}
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4P"))
				{
					drgM.setDc("0463");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "4Q"))
				{
					drgM.setDc("0464");
				}
				else
				{
					// A DRG is set here instead of a category, so getDc may stay empty and the
					// PCCL step is then skipped.
					drgM.setDrg("26509");
				}
			}
			// drgM is changed in place, and that same instance is returned.
			if (!com.drg5.model.util.Condition.isEmpty(drgM.getDc()) && !drgM.isNextRecord())
			{
				PCCL pCCL = new PCCL();
				((MasterModule) pCCL).process(drgM);
			}
			return drgM;
		}

		public MDC4()
		{
		}

		public virtual DRGM process(DRGM drgM)
		{
			return innerProcess(drgM);
		}
	}
}
