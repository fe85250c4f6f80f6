/*
 * Assigns a code to the DRGM record in three stages, and each later stage runs only while the rank
 * counter hierar is still 0. First, the 99PDX flag with getLos() of 21 or more gives 2311 or 2312.
 * Next, procedures with getProcGr() from 1 to 6 pick 2304 to 2308, with the lowest rank winning.
 * Last, the getManPdx() key decides among 2350 to 2355 and 2303, together with secondary entries,
 * procedure flags or age. A non-empty code on a record that is not isNextRecord() goes to PCCL.
 */
using com.drg51;
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
    public class MDC23 : MasterModule
    {
        public virtual DRGM process(DRGM drgM)
        {
            return innerProcess(drgM);
        }

        /// <summary>
        /// Sets each flag once any procedure's getAx() passes its check. Null or empty input leaves
        /// both false, and the same md is returned.
        /// </summary>
        internal static MDC23D initProc(ManProcM[] mps, MDC23D md)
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

        /// <summary>
        /// True only when mp is non-null, getPdc() is non-null, getProcGr() is zero or more and
        /// getDrgUse() is set. Otherwise it gives false.
        /// </summary>
        internal static bool isORProc(ManProcM mp)
        {
            if (mp != null && mp.getPdc() != null && mp.getProcGr() >= 0 && mp.getDrgUse())
            {
                return true;
            }
            return false;
        }

        private static DRGM innerProcess(DRGM drg)
        {
            MDC23D md = new MDC23D();
            int hierar = 0;
            // maxCc is the highest getCc() among the 23BX secondaries accepted so far. A value of
            // 0 means none was accepted yet, or the accepted one had 0.
            int maxCc = 0;
            md = initProc(drg.getManProc(), md);
            // hierar is still 0 here, so the rank tests pass and 99PCX alone picks 2311 or 2312. A
            // stay of 20 skips this stage.
            if (md.isProcAx99PDX() && drg.getLos() >= 21)
            {
                if (md.isProcAx99PCX())
                {
                    if (hierar >= 1 || hierar == 0)
                    {
                        drg.setDc("2311");
                        hierar = 1;
                    }
                }
                else if (hierar >= 2 || hierar == 0)
                {
                    drg.setDc("2312");
                    hierar = 2;
                }
            }
            // Procedures with getProcGr() of 0 or less, or above 6, change nothing. Groups 5 and 6
            // take rank 3, group 4 rank 4, group 3 rank 5, group 2 rank 6 and group 1 rank 7. A
            // procedure replaces the code only when the current rank is not below its own. For
            // example, groups 1 then 4 give 2304 at rank 7, then 7 >= 4 lets 2307 replace it; the
            // order 4 then 1 keeps 2307.
            if (hierar == 0 && drg.getManProc() != null)
            {
                for (int i = 0; i < drg.getManProc().Length; i++)
                {
                    if (drg.getManProc()[i].getProcGr() > 0)
                    {
                        if (drg.getManProc()[i].getProcGr() == 6 || drg.getManProc()[i].getProcGr() == 5)
                        {
                            if (hierar >= 3 || hierar == 0)
                            {
                                drg.setDc("2308");
                                hierar = 3;
                            }
                        }
                        else if (drg.getManProc()[i].getProcGr() == 4)
                        {
                            if (hierar >= 4 || hierar == 0)
                            {
                                drg.setDc("2307");
                                hierar = 4;
                            }
                        }
                        else if (drg.getManProc()[i].getProcGr() == 3)
                        {
                            if (hierar >= 5 || hierar == 0)
                            {
                                drg.setDc("2306");
                                hierar = 5;
                            }
                        }
                        else if (drg.getManProc()[i].getProcGr() == 2)
                        {
                            if (hierar >= 6 || hierar == 0)
                            {
                                drg.setDc("2305");
                                hierar = 6;
                            }
                        }
                        else if (drg.getManProc()[i].getProcGr() == 1)
                        {
                            if (hierar >= 7 || hierar == 0)
                            {
                                drg.setDc("2304");
                                hierar = 7;
                            }
                        }
                    }
                }
            }
            if (hierar == 0)
            {
                // Reached only when neither procedure stage set a rank. The first matching
                // getManPdx() key decides the branch.
                if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "23A"))
                {
                    if (drg.getManSdxDesc() != null)
                    {
                        for (int i = 0; i < drg.getManSdxDesc().Length; i++)
                        {
                            // Each 23BX entry whose getCc() exceeds maxCc, or any such entry while
                            // maxCc is 0, sets 2355 and is marked used. With values 2, 1, 3 the
                            // first and third entries are marked and maxCc ends at 3. Marks made
                            // earlier in the loop are not undone here.
                            if (Condition.chkAxAndPdc(drg.getManSdxDesc()[i].getAx(), "23BX"))
                            {
                                if (hierar >= 1 || hierar == 0)
                                {
                                    if (drg.getManSdxDesc()[i].getCc() > maxCc || maxCc == 0)
                                    {
                                        drg.setDc("2355");
                                        hierar = 1;
                                        drg.setManSdxUsedTrue((sbyte)drg.getManSdxDesc()[i].getRealIndex());
                                        maxCc = drg.getManSdxDesc()[i].getCc();
                                    }
                                }
                            }
                        }
                    }
                    // A 23BX match left hierar at 1, so 1 >= 2 fails and 2355 stays. Otherwise
                    // hierar is 0 and 2350 is set.
                    if (hierar >= 2 || hierar == 0)
                    {
                        drg.setDc("2350");
                    }
                }
                else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "23B"))
                {
                    if (hierar >= 3 || hierar == 0)
                    {
                        drg.setDc("2351");
                    }
                }
                else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "23C"))
                {
                    // Any procedure whose getAx() passes 23PBX gives 2303 at rank 4. The following
                    // 4 >= 5 test then keeps it from being replaced by 2352.
                    if (drg.getManProc() != null)
                    {
                        for (int i = 0; i < drg.getManProc().Length; i++)
                        {
                            if (Condition.chkAxAndPdc(drg.getManProc()[i].getAx(), "23PBX"))
                            {
                                if (hierar >= 4 || hierar == 0)
                                {
                                    drg.setDc("2303");
                                    hierar = 4;
                                }
                            }
                        }
                    }
                    if (hierar >= 5 || hierar == 0)
                    {
                        drg.setDc("2352");
                    }
                }
                else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "23D"))
                {
                    // The cut is strictly above 54: an age of 54 gives 2354, while 55 gives 2353.
                    if (drg.getAge() > 54f)
                    {
                        if (hierar >= 6 || hierar == 0)
                        {
                            drg.setDc("2353");
                        }
                    }
                    else if (hierar >= 7 || hierar == 0)
                    {
                        drg.setDc("2354");
                    }
                }
            }
            // The record reaches PCCL only with a non-empty code and isNextRecord() false. PCCL's
            // return value is discarded, so only its changes to drg carry through.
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
    internal sealed class MDC23D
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

        internal MDC23D()
        {
            procAx99PCX = false;
            procAx99PDX = false;
        }

        private bool procAx99PCX;
        private bool procAx99PDX;
    }
}
