/*
 * Sets the Dc code on a DRGM object for codes in the 17 series. innerProcess builds a fresh MDC17D
 * holder and fills it from the secondary diagnosis descriptions with initSdx, then from the
 * procedures with initProc. It tries a long-stay rule on 99PDX before a branch chosen by the
 * principal diagnosis code 17A, 17B or 17C. Within each branch, a qualifying procedure found by
 * isORProc leads to a ranked scan; otherwise combinations of the holder's flags pick the code and
 * may mark secondary diagnoses as used. PCCL.process then runs when a Dc is present and
 * isNextRecord() is false.
 */
using com.drg5.model;
using com.drg5.model.util;
using Object = java.lang.Object;


namespace com.drg51.module
{
    public class MDC17 : Object, MasterModule
    {
        /// <summary>
        /// Records whether any secondary diagnosis description has the 99BX or 99CX getAx() code,
        /// along with the getRealIndex() of the first such entry cast to byte. The !isSdxAx...
        /// guard is what keeps the first index; without it, a later match would overwrite the
        /// stored index. A null or empty array leaves the holder at its defaults: flags false and
        /// indices 255.
        /// </summary>
        internal static MDC17D initSdx(ManDxM[] manDxDescs, MDC17D commonVO)
        {
            if (manDxDescs != null && manDxDescs.Length > 0)
            {
                for (var i = 0; i < manDxDescs.Length; i++)
                {
                    if (Condition.chkAxAndPdc(manDxDescs[i].getAx(), "99BX") && !commonVO.isSdxAx99BX())
                    {
                        commonVO.setSdxAx99BX(true);
                        commonVO.setNumSdxAx99BX((byte)manDxDescs[i].getRealIndex());
                    }
                    if (Condition.chkAxAndPdc(manDxDescs[i].getAx(), "99CX") && !commonVO.isSdxAx99CX())
                    {
                        commonVO.setSdxAx99CX(true);
                        commonVO.setNumSdxAx99CX((byte)manDxDescs[i].getRealIndex());
                    }
                }
            }

            return commonVO;
        }

        /// <summary>
        /// Sets one flag per getAx() code (17PBX and 99PBX through 99PFX) when any procedure
        /// carries it. Flags are never cleared, so procedure order does not matter, and a null or
        /// empty array changes nothing.
        /// </summary>
        internal static MDC17D initProc(ManProcM[] manProcs, MDC17D commonVO)
        {
            if (manProcs != null && manProcs.Length > 0)
            {
                for (var i = 0; i < manProcs.Length; i++)
                {
                    if (Condition.chkAxAndPdc(manProcs[i].getAx(), "17PBX") && !commonVO.isProcAx17PBX())
                    {
                        commonVO.setProcAx17PBX(true);
                    }
                    if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PBX") && !commonVO.isProcAx99PBX())
                    {
                        commonVO.setProcAx99PBX(true);
                    }
                    if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PCX") && !commonVO.isProcAx99PCX())
                    {
                        commonVO.setProcAx99PCX(true);
                    }
                    if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PDX") && !commonVO.isProcAx99PDX())
                    {
                        commonVO.setProcAx99PDX(true);
                    }
                    if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PEX") && !commonVO.isProcAx99PEX())
                    {
                        commonVO.setProcAx99PEX(true);
                    }
                    if (Condition.chkAxAndPdc(manProcs[i].getAx(), "99PFX") && !commonVO.isProcAx99PFX())
                    {
                        commonVO.setProcAx99PFX(true);
                    }
                }
            }

            return commonVO;
        }

        /// <summary>
        /// Returns true as soon as one procedure has a non-null getPdc(), a getProcGr() above zero
        /// and getDrgUse() set. A null or empty array, or one with no such procedure, yields false.
        /// Unlike MDC16.isORProc, it takes an array and rejects a getProcGr() of zero.
        /// </summary>
        internal static bool isORProc(ManProcM[] manProcs)
        {
            if (manProcs != null)
            {
                for (var i = 0; i < manProcs.Length; i++)
                {
                    if (manProcs[i].getPdc() != null && manProcs[i].getProcGr() > 0 &&
                        manProcs[i].getDrgUse())
                        return true;
                }
            }

            return false;
        }

        private static DRGM innerProcess(DRGM drgmVO)
        {
            var commonVO = new MDC17D();
            var bFindFlag = 0;
            commonVO = initSdx(drgmVO.getManSdxDesc(), commonVO);
            commonVO = initProc(drgmVO.getManProc(), commonVO);
            // Follows the same long-stay rule as MDC16. A 99PDX procedure with getLos() of 21 or
            // more gives 1705 when 99PCX is also present, and 1706 otherwise. The nonzero
            // bFindFlag then skips all principal-diagnosis branches.
            if (commonVO.isProcAx99PDX() && drgmVO.getLos() >= 21)
            {
                if (commonVO.isProcAx99PCX())
                {
                    if (bFindFlag >= 1 || bFindFlag == 0)
                    {
                        drgmVO.setDc("1705");
                        bFindFlag = 1;
                    }
                }
                else if (bFindFlag >= 2 || bFindFlag == 0)
                {
                    drgmVO.setDc("1706");
                    bFindFlag = 2;
                }
            }

            // The principal-diagnosis branches run only when the long-stay rule did not fire. A
            // principal code outside 17A, 17B and 17C leaves the Dc as it came in.
            if (bFindFlag == 0)
            {
                if (Condition.chkAxAndPdc(drgmVO.getManPdx().getPdc(), "17A"))
                {
                    // Once any procedure qualifies, the loop ranks every procedure, not only the
                    // qualifying ones. A 17PA code gives 1701 with rank 1, and any other procedure
                    // gives 1703 with rank 2 unless rank 1 is already held. For [other, 17PA] the
                    // Dc goes 1703 then 1701; for [17PA, other] it stays 1701.
                    if (isORProc(drgmVO.getManProc()))
                    {
                        for (var i = 0; i < drgmVO.getManProc().Length; i++)
                        {
                            if (Condition.chkAxAndPdc(drgmVO.getManProc()[i].getPdc(), "17PA"))
                            {
                                if (bFindFlag >= 1 || bFindFlag == 0)
                                {
                                    drgmVO.setDc("1701");
                                    bFindFlag = 1;
                                }
                            }
                            else if (bFindFlag >= 2 || bFindFlag == 0)
                            {
                                drgmVO.setDc("1703");
                                bFindFlag = 2;
                            }
                        }
                    }
                    else if (commonVO.isSdxAx99BX() && commonVO.isSdxAx99CX() && commonVO.isProcAx99PEX() &&
                             commonVO.isProcAx99PFX())
                    {
                        drgmVO.setDc("1756");
                        drgmVO.setManSdxUsed(Condition.setSdxUsed(drgmVO.getManSdx(),
                            commonVO.getNumSdxAx99BX(), commonVO.getNumSdxAx99CX()));
                    }
                    else if (commonVO.isSdxAx99CX() && commonVO.isProcAx99PFX())
                    {
                        // 99CX with 99PFX, without the full four-flag set, gives 1757 and passes
                        // only the 99CX index to setSdxUsed.
                        drgmVO.setDc("1757");
                        drgmVO.setManSdxUsed(Condition.setSdxUsed(drgmVO.getManSdx(),
                            commonVO.getNumSdxAx99CX()));
                    }
                    else if (commonVO.isSdxAx99BX() && commonVO.isProcAx99PEX())
                    {
                        // 99BX with 99PEX gives 1758 and passes only the 99BX index.
                        drgmVO.setDc("1758");
                        drgmVO.setManSdxUsed(Condition.setSdxUsed(drgmVO.getManSdx(),
                            commonVO.getNumSdxAx99BX()));
                    }
                    else if (commonVO.isProcAx17PBX())
                    {
                        // When no secondary-diagnosis combination applies, a 17PBX procedure
                        // (1759) outranks 99PBX (1760), and 1750 is the default.
                        drgmVO.setDc("1759");
                    }
                    else if (commonVO.isProcAx99PBX())
                    {
                        drgmVO.setDc("1760");
                    }
                    else
                    {
                        drgmVO.setDc("1750");
                    }
                }
                else if (Condition.chkAxAndPdc(drgmVO.getManPdx().getPdc(), "17B"))
                {
                    // 17B repeats the 17A decision chain with its own codes. The ranked scan still
                    // gives 1701 or 1703, the flag rules give 1761 to 1765 in the same order, and
                    // 1751 is the default.
                    if (isORProc(drgmVO.getManProc()))
                    {
                        for (var i = 0; i < drgmVO.getManProc().Length; i++)
                        {
                            if (Condition.chkAxAndPdc(drgmVO.getManProc()[i].getPdc(), "17PA"))
                            {
                                if (bFindFlag >= 1 || bFindFlag == 0)
                                {
                                    drgmVO.setDc("1701");
                                    bFindFlag = 1;
                                }
                            }
                            else if (bFindFlag >= 2 || bFindFlag == 0)
                            {
                                drgmVO.setDc("1703");
                                bFindFlag = 2;
                            }
                        }
                    }
                    else if (commonVO.isSdxAx99BX() && commonVO.isSdxAx99CX() && commonVO.isProcAx99PEX() &&
                             commonVO.isProcAx99PFX())
                    {
                        // The indices passed here were stored together with their flags, and both
                        // flags are true on this path, so neither is the 255 starting value.
                        drgmVO.setDc("1761");
                        drgmVO.setManSdxUsed(Condition.setSdxUsed(drgmVO.getManSdx(),
                            commonVO.getNumSdxAx99BX(), commonVO.getNumSdxAx99CX()));
                    }
                    else if (commonVO.isSdxAx99CX() && commonVO.isProcAx99PFX())
                    {
                        drgmVO.setDc("1762");
                        drgmVO.setManSdxUsed(Condition.setSdxUsed(drgmVO.getManSdx(),
                            commonVO.getNumSdxAx99CX()));
                    }
                    else if (commonVO.isSdxAx99BX() && commonVO.isProcAx99PEX())
                    {
                        drgmVO.setDc("1763");
                        drgmVO.setManSdxUsed(Condition.setSdxUsed(drgmVO.getManSdx(),
                            commonVO.getNumSdxAx99BX()));
                    }
                    else if (commonVO.isProcAx17PBX())
                    {
                        drgmVO.setDc("1764");
                    }
                    else if (commonVO.isProcAx99PBX())
                    {
                        drgmVO.setDc("1765");
                    }
                    else
                    {
                        drgmVO.setDc("1751");
                    }
                }
                else if (Condition.chkAxAndPdc(drgmVO.getManPdx().getPdc(), "17C"))
                {
                    // 17C follows the same chain, but the ranked scan gives 1702 for 17PA and 1704
                    // otherwise. The flag rules give 1766 to 1770, with 1752 as the default.
                    if (isORProc(drgmVO.getManProc()))
                    {
                        for (var i = 0; i < drgmVO.getManProc().Length; i++)
                        {
                            if (Condition.chkAxAndPdc(drgmVO.getManProc()[i].getPdc(), "17PA"))
                            {
                                if (bFindFlag >= 1 || bFindFlag == 0)
                                {
                                    drgmVO.setDc("1702");
                                    bFindFlag = 1;
                                }
                            }
                            else if (bFindFlag >= 2 || bFindFlag == 0)
                            {
                                drgmVO.setDc("1704");
                                bFindFlag = 2;
                            }
                        }
                    }
                    else if (commonVO.isSdxAx99BX() && commonVO.isSdxAx99CX() && commonVO.isProcAx99PEX() &&
                             commonVO.isProcAx99PFX())
                    {
                        drgmVO.setDc("1766");
                        drgmVO.setManSdxUsed(Condition.setSdxUsed(drgmVO.getManSdx(),
                            commonVO.getNumSdxAx99BX(), commonVO.getNumSdxAx99CX()));
                    }
                    else if (commonVO.isSdxAx99CX() && commonVO.isProcAx99PFX())
                    {
                        drgmVO.setDc("1767");
                        drgmVO.setManSdxUsed(Condition.setSdxUsed(drgmVO.getManSdx(),
                            commonVO.getNumSdxAx99CX()));
                    }
                    else if (commonVO.isSdxAx99BX() && commonVO.isProcAx99PEX())
                    {
                        drgmVO.setDc("1768");
                        drgmVO.setManSdxUsed(Condition.setSdxUsed(drgmVO.getManSdx(),
                            commonVO.getNumSdxAx99BX()));
                    }
                    else if (commonVO.isProcAx17PBX())
                    {
                        drgmVO.setDc("1769");
                    }
                    else if (commonVO.isProcAx99PBX())
                    {
                        drgmVO.setDc("1770");
                    }
                    else
                    {
                        drgmVO.setDc("1752");
                    }
                }
            }

            // Unlike MDC16, PCCL is also skipped when isNextRecord() is true. When no branch
            // matched, the incoming Dc decides whether PCCL runs.
            if (!Condition.isEmpty(drgmVO.getDc()) && !drgmVO.isNextRecord())
            {
                var pccl = new PCCL();
                pccl.process(drgmVO);
            }

            return drgmVO;
        }

        public MDC17()
        {
        }

        public virtual DRGM process(DRGM drgM)
        {
            return innerProcess(drgM);
        }

        /// <summary>
        /// Sets every element of the given array to false in place and returns the same reference.
        /// A null array is returned as null.
        /// </summary>
        internal static bool[] flushValue(bool[] aBoo)
        {
            if (aBoo != null)
            {
                for (var i = 0; i < aBoo.Length; i++)
                {
                    aBoo[i] = false;
                }
            }

            return aBoo;
        }
    }


    /// <summary>
    /// Per-call holder filled by initSdx and initProc. It holds six procedure flags, two
    /// secondary-diagnosis flags and the byte indices of the first matching secondary diagnoses.
    /// </summary>
    internal sealed class MDC17D : Object
    {
        private bool procAx17PBX;

        private bool procAx99PBX;

        private bool procAx99PCX;

        private bool procAx99PDX;

        private bool procAx99PEX;

        private bool procAx99PFX;
        private bool sdxAx99BX;
        private bool sdxAx99CX;
        /// <summary>
        /// Both indices start at byte.MaxValue (255) and are overwritten only together with their
        /// flag in initSdx. The shown callers read an index only when its matching flag is true.
        /// </summary>
        private byte numSdxAx99BX;
        private byte numSdxAx99CX;

        public bool isSdxAx99BX()
        {
            return sdxAx99BX;
        }

        public void setSdxAx99BX(bool value)
        {
            sdxAx99BX = value;
        }

        public void setNumSdxAx99BX(byte value)
        {
            numSdxAx99BX = value;
        }

        public bool isSdxAx99CX()
        {
            return sdxAx99CX;
        }

        public void setSdxAx99CX(bool value)
        {
            sdxAx99CX = value;
        }

        public void setNumSdxAx99CX(byte value)
        {
            numSdxAx99CX = value;
        }

        public bool isProcAx17PBX()
        {
            return procAx17PBX;
        }

        public void setProcAx17PBX(bool value)
        {
            procAx17PBX = value;
        }

        public bool isProcAx99PBX()
        {
            return procAx99PBX;
        }

        public void setProcAx99PBX(bool value)
        {
            procAx99PBX = value;
        }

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

        public bool isProcAx99PEX()
        {
            return procAx99PEX;
        }

        public void setProcAx99PEX(bool value)
        {
            procAx99PEX = value;
        }

        public bool isProcAx99PFX()
        {
            return procAx99PFX;
        }

        public void setProcAx99PFX(bool value)
        {
            procAx99PFX = value;
        }

        internal MDC17D()
        {
            procAx17PBX = false;
            procAx99PBX = false;
            procAx99PCX = false;
            procAx99PDX = false;
            procAx99PEX = false;
            procAx99PFX = false;
            sdxAx99BX = false;
            sdxAx99CX = false;
            numSdxAx99BX = byte.MaxValue;
            numSdxAx99CX = byte.MaxValue;
        }

        public byte getNumSdxAx99BX()
        {
            return numSdxAx99BX;
        }

        public byte getNumSdxAx99CX()
        {
            return numSdxAx99CX;
        }
    }
}
