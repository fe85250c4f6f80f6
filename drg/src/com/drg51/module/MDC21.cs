/*
 * Assigns a code to the DRGM record in three stages, and each later stage runs only while the rank
 * counter hierar is still 0. First, the 99PDX procedure flag with getLos() of 21 or more gives
 * 2105 or 2106. Otherwise, procedure keys are ranked and the lowest rank wins. Failing that, the
 * getManPdx() key and age decide. A non-empty code on a record that is not isNextRecord() then
 * goes to PCCL.
 */
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
    public class MDC21 : MasterModule
    {
        public virtual DRGM process(DRGM drgM)
        {
            return innerProcess(drgM);
        }

        /// <summary>
        /// True only when mp is non-null, getPdc() is non-null, getProcGr() is zero or more and
        /// getDrgUse() is set. Any one failing gives false.
        /// </summary>
        internal static bool isORProc(ManProcM mp)
        {
            if (mp != null && mp.getPdc() != null && mp.getProcGr() >= 0 && mp.getDrgUse())
            {
                return true;
            }
            return false;
        }

        /// <summary>
        /// Sets each flag on md once any procedure's getAx() passes the matching check. The flags
        /// are never cleared, so order and duplicates do not matter, and a null or empty array
        /// leaves both false. Returns the same md it was given.
        /// </summary>
        internal static MDC21D initProc(ManProcM[] mps, MDC21D md)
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
            // A new MDC21D per call keeps one record's flags out of the next. In hierar, 0 means
            // no code chosen yet, and a smaller nonzero rank beats a larger one.
            MDC21D md = new MDC21D();
            int hierar = 0;
            md = initProc(drg.getManProc(), md);
            // Both the 99PDX flag and a stay of at least 21 are needed, so a getLos() of 20 falls
            // through. hierar is still 0 here, so the rank test passes and 99PCX alone picks 2105
            // or 2106.
            if (md.isProcAx99PDX() && drg.getLos() >= 21)
            {
                if (md.isProcAx99PCX())
                {
                    if (hierar >= 1 || hierar == 0)
                    {
                        drg.setDc("2105");
                        hierar = 1;
                    }
                }
                else if (hierar >= 2 || hierar == 0)
                {
                    drg.setDc("2106");
                    hierar = 2;
                }
            }
            // Each procedure may replace the code only if the current rank is not below its own,
            // so the lowest rank seen wins whatever the order. For example, 21PA then 21PF gives
            // 2101 at rank 7, then 7 >= 3 lets 2107 replace it. In the reverse order, 21PA fails 3
            // >= 7 and 2107 stays.
            if (drg.getManProc() != null && hierar == 0)
            {
                for (int i = 0; i < drg.getManProc().Length; i++)
                {
                    if (Condition.chkAxAndPdc(drg.getManProc()[i].getPdc(), "21PF"))
                    {
                        if (hierar >= 3 || hierar == 0)
                        {
                            drg.setDc("2107");
                            hierar = 3;
                        }
                    }
                    else if (Condition.chkAxAndPdc(drg.getManProc()[i].getPdc(), "21PB"))
                    {
                        if (hierar >= 4 || hierar == 0)
                        {
                            drg.setDc("2102");
                            hierar = 4;
                        }
                    }
                    else if (Condition.chkAxAndPdc(drg.getManProc()[i].getPdc(), "21PD") || Condition.chkAxAndPdc(drg.getManProc()[i].getPdc(), "21PE"))
                    {
                        if (hierar >= 5 || hierar == 0)
                        {
                            drg.setDc("2104");
                            hierar = 5;
                        }
                    }
                    else if (Condition.chkAxAndPdc(drg.getManProc()[i].getPdc(), "21PC"))
                    {
                        if (hierar >= 6 || hierar == 0)
                        {
                            drg.setDc("2103");
                            hierar = 6;
                        }
                    }
                    else if (Condition.chkAxAndPdc(drg.getManProc()[i].getPdc(), "21PA"))
                    {
                        if (hierar >= 7 || hierar == 0)
                        {
                            drg.setDc("2101");
                            hierar = 7;
                        }
                    }
                    else
                    {
                        // A procedure matching none of the keys goes to Condition.calProc26 with
                        // the current rank, the limit 7 and the current code. Both the code and
                        // hierar are then overwritten from its result, which governs the rank test
                        // for the procedures that follow.
                        Result26 result = Condition.calProc26(drg.getManProc()[i], (byte)hierar, 7, drg.getDc());
                        drg.setDc(result.getCurDC());
                        hierar = result.getCurHierar();
                    }
                }
            }
            // hierar is not updated inside this block and stays 0, so every rank test passes. The
            // first matching getManPdx() key, and then age, picks the code.
            if (hierar == 0)
            {
                if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "21A"))
                {
                    // The cut is strictly above 17: an age of 17 gives 2151, while 17.5 or 18
                    // gives 2150. The same split applies under 21B and 21C.
                    if (drg.getAge() > 17f)
                    {
                        if (hierar >= 1 || hierar == 0)
                        {
                            drg.setDc("2150");
                        }
                    }
                    else if (hierar >= 2 || hierar == 0)
                    {
                        drg.setDc("2151");
                    }
                }
                else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "21B"))
                {
                    if (drg.getAge() > 17f)
                    {
                        if (hierar >= 3 || hierar == 0)
                        {
                            drg.setDc("2152");
                        }
                    }
                    else if (hierar >= 4 || hierar == 0)
                    {
                        drg.setDc("2153");
                    }
                }
                else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "21C"))
                {
                    if (drg.getAge() > 17f)
                    {
                        if (hierar >= 5 || hierar == 0)
                        {
                            drg.setDc("2154");
                        }
                    }
                    else if (hierar >= 6 || hierar == 0)
                    {
                        drg.setDc("2155");
                    }
                }
                else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "21D"))
                {
                    if (hierar >= 7 || hierar == 0)
                    {
                        drg.setDc("2156");
                    }
                }
                else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "21E"))
                {
                    if (hierar >= 8 || hierar == 0)
                    {
                        drg.setDc("2157");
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
    internal sealed class MDC21D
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

        internal MDC21D()
        {
            procAx99PCX = false;
            procAx99PDX = false;
        }

        private bool procAx99PCX;
        private bool procAx99PDX;
    }
}
