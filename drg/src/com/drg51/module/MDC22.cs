/*
 * Assigns a code to the DRGM record. The 99PDX flag with getLos() of 21 or more gives 2203 or
 * 2204. Otherwise, a 22A match on getManPdx() or on a secondary picks 2201 or 2250, a 22B match
 * picks 2202 or 2251, and neither gives 2252. Secondaries that decide the result are marked with
 * setManSdxUsedTrue. A non-empty code on a record that is not isNextRecord() goes to PCCL. MDC22D
 * holds the procedure flags for one call.
 */
using com.drg51;
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
    public class MDC22 : MasterModule
    {
        public virtual DRGM process(DRGM drgM)
        {
            return innerProcess(drgM);
        }

        /// <summary>
        /// Sets each flag once any procedure's getAx() passes its check. Null or empty input leaves
        /// both false, and the same md is returned.
        /// </summary>
        internal static MDC22D initProc(ManProcM[] mps, MDC22D md)
        {
            if (mps != null && mps.Length > 0)
            {
                for (int i = 0; i < mps.Length; i++)
                {
                    if (Condition.chkAxAndPdc(mps[i].getAx(), "99PCX") && !md.isProcAx99PCX())
                    {
                        md.setProcAx99PCX(true);
                    }
                    if (Condition.chkAxAndPdc(mps[i].getAx(), "99PDX") && !md.isProcAx99PDX())
                    {
                        md.setProcAx99PDX(true);
                    }
                }
            }
            return md;
        }

        private static DRGM innerProcess(DRGM drg)
        {
            MDC22D md = new MDC22D();
            // hierar 0 means no code chosen yet. Any nonzero value here skips the whole diagnosis
            // stage below.
            int hierar = 0;
            md = initProc(drg.getManProc(), md);
            // hierar is still 0 at this point, so the rank tests pass and 99PCX alone picks 2203
            // or 2204. A stay of 20 skips this stage.
            if (md.isProcAx99PDX() && drg.getLos() >= 21)
            {
                if (md.isProcAx99PCX())
                {
                    if (hierar >= 1 || hierar == 0)
                    {
                        drg.setDc("2203");
                        hierar = 1;
                    }
                }
                else if (hierar >= 2 || hierar == 0)
                {
                    drg.setDc("2204");
                    hierar = 2;
                }
            }
            if (hierar == 0)
            {
                bool pdx22A = false;
                bool sdx22A = false;
                if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "22A"))
                {
                    pdx22A = true;
                }
                // The secondary list is searched only when getManPdx() did not match, so that case
                // marks no secondary. The loop stops at the first match, leaving any later 22A
                // secondaries unmarked.
                if (!pdx22A && drg.getManSdx() != null)
                {
                    for (int i = 0; i < drg.getManSdx().Length; i++)
                    {
                        if (Condition.chkAxAndPdc(drg.getManSdx()[i].getPdc(), "22A"))
                        {
                            sdx22A = true;
                            drg.setManSdxUsedTrue(i);
                            break;
                        }
                    }
                }
                if (pdx22A || sdx22A)
                {
                    if (drg.getManProc() != null)
                    {
                        for (int i = 0; i < drg.getManProc().Length; i++)
                        {
                            if (Condition.chkAxAndPdc(drg.getManProc()[i].getPdc(), "22PA"))
                            {
                                if (hierar >= 3 || hierar == 0)
                                {
                                    drg.setDc("2201");
                                    hierar = 3;
                                }
                            }
                        }
                    }
                    // If a 22PA procedure set rank 3, the test 3 >= 4 fails and 2201 stays.
                    // Otherwise hierar is still 0 and 2250 is set.
                    if (hierar >= 4 || hierar == 0)
                    {
                        drg.setDc("2250");
                    }
                }
                else
                {
                    // This branch is reached only when no 22A match was found on either
                    // getManPdx() or any secondary.
                    bool pdx22B = false;
                    bool sdx22B = false;
                    if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "22B"))
                    {
                        pdx22B = true;
                    }
                    if (!pdx22B && drg.getManSdx() != null)
                    {
                        for (int i = 0; i < drg.getManSdx().Length; i++)
                        {
                            if (Condition.chkAxAndPdc(drg.getManSdx()[i].getPdc(), "22B"))
                            {
                                sdx22B = true;
                                drg.setManSdxUsedTrue(i);
                                break;
                            }
                        }
                    }
                    if (pdx22B || sdx22B)
                    {
                        bool proc22PA = false;
                        bool sdx22BX = false;
                        bool pdx22BX = false;
                        // The three checks short-circuit. A 22PA procedure skips both 22BX checks,
                        // and a 22BX match on getManPdx().getAx() skips the getManSdxDesc() scan.
                        // So a secondary is marked used only when it alone qualifies the record.
                        if (drg.getManProc() != null)
                        {
                            for (int i = 0; i < drg.getManProc().Length; i++)
                            {
                                if (Condition.chkAxAndPdc(drg.getManProc()[i].getPdc(), "22PA"))
                                {
                                    proc22PA = true;
                                    break;
                                }
                            }
                        }
                        if (!proc22PA && Condition.chkAxAndPdc(drg.getManPdx().getAx(), "22BX"))
                        {
                            pdx22BX = true;
                        }
                        if (!proc22PA && !pdx22BX && drg.getManSdxDesc() != null)
                        {
                            for (int i = 0; i < drg.getManSdxDesc().Length; i++)
                            {
                                if (Condition.chkAxAndPdc(drg.getManSdxDesc()[i].getAx(), "22BX"))
                                {
                                    sdx22BX = true;
                                    // The entry's getRealIndex(), cast to sbyte, is what gets
                                    // marked, not the loop index i into getManSdxDesc().
                                    drg.setManSdxUsedTrue((sbyte)drg.getManSdxDesc()[i].getRealIndex());
                                    break;
                                }
                            }
                        }
                        // hierar stays 0 throughout the 22B branch, so any of the three flags
                        // gives 2202 and none of them gives 2251.
                        if (proc22PA || sdx22BX || pdx22BX)
                        {
                            if (hierar >= 5 || hierar == 0)
                            {
                                drg.setDc("2202");
                            }
                        }
                        else if (hierar >= 6 || hierar == 0)
                        {
                            drg.setDc("2251");
                        }
                    }
                    else if (hierar >= 7 || hierar == 0)
                    {
                        drg.setDc("2252");
                    }
                }
            }
            // The record reaches PCCL only with a non-empty code and isNextRecord() false. Only
            // changes PCCL makes to drg itself carry through, since its return value is discarded.
            if (!Condition.isEmpty(drg.getDc()) && !drg.isNextRecord())
            {
                MasterModule pccl = new PCCL();
                pccl.process(drg);
            }
            return drg;
        }
    }

    /// <summary>
    /// Per-call holder for the two flags built by initProc; both start false.
    /// </summary>
    internal sealed class MDC22D
    {
        public bool isProcAx99PCX()
        {
            return procAx99PCX;
        }

        public void setProcAx99PCX(bool value)
        {
            procAx99PCX = value;
        }

        public bool isProcAx99PDX()
        {
            return procAx99PDX;
        }

        public void setProcAx99PDX(bool value)
        {
            procAx99PDX = value;
        }

        internal MDC22D()
        {
            procAx99PCX = false;
            procAx99PDX = false;
        }

        private bool procAx99PCX;
        private bool procAx99PDX;
    }
}
