/*
 * Sets the Dc code on a DRGM object for codes in the 16 series. innerProcess first has initProc
 * scan the procedures into a fresh MDC16D flag holder. It then tries three stages in order: a
 * long-stay check on the 99PDX flag, a per-procedure scan ranked by bFindFlag, and a fallback
 * chosen from the principal diagnosis code. Each later stage runs only while bFindFlag is still 0.
 * The holder is created per call and not shared, and when a Dc results, PCCL.process runs on the
 * same record before it is returned.
 */
using com.drg5.model;
using com.drg5.model.util;
using Object = java.lang.Object;


namespace com.drg51.module
{
    /// <summary>
    /// The entry point is process, which delegates to the static innerProcess. The instance holds
    /// no fields, so one object can serve repeated calls.
    /// </summary>
    public class MDC16 : Object, MasterModule
    {
        /// <summary>
        /// Turns each flag in commonVO on when any procedure matches its code. The three 16P* flags
        /// are tested against getPdc() and the four *X flags against getAx(). Flags are only ever
        /// set to true, so procedure order does not matter, and a null or empty array returns
        /// commonVO unchanged. The same object passed in is returned.
        /// </summary>
        internal static MDC16D initProc(ManProcM[] manProcs, MDC16D commonVO)
        {
            if (manProcs != null && manProcs.Length > 0)
            {
                for (int i = 0; i < manProcs.Length; i++)
                {
                    if (Condition.chkAxAndPdc(manProcs[i].getPdc(), "16PA") && !commonVO.isProcPdc16PA())
                    {
                        commonVO.setProcPdc16PA(true);
                    }
                    if (Condition.chkAxAndPdc(manProcs[i].getPdc(), "16PB") && !commonVO.isProcPdc16PB())
                    {
                        commonVO.setProcPdc16PB(true);
                    }
                    if (Condition.chkAxAndPdc(manProcs[i].getPdc(), "16PC") && !commonVO.isProcPdc16PC())
                    {
                        commonVO.setProcPdc16PC(true);
                    }
                    if (Condition.chkAxAndPdc(manProcs[i].getAx(), "16PBX") && !commonVO.isProcAx16PBX())
                    {
                        commonVO.setProcAx16PBX(true);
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
                }
            }

            return commonVO;
        }

        private static DRGM innerProcess(DRGM drgmVO)
        {
            var commonVO = new MDC16D();
            var bFindFlag = 0;
            commonVO = initProc(drgmVO.getManProc(), commonVO);
            // This long-stay rule is checked before any per-procedure ranking. A 99PDX procedure
            // with getLos() of 21 or more gives 1604 when a 99PCX procedure is also present, and
            // 1605 otherwise. A los of 21 qualifies and 20 does not. A nonzero bFindFlag set here
            // skips both later stages.
            if (commonVO.isProcAx99PDX() && drgmVO.getLos() >= 21)
            {
                if (commonVO.isProcAx99PCX())
                {
                    if (bFindFlag >= 1 || bFindFlag == 0)
                    {
                        drgmVO.setDc("1604");
                        bFindFlag = 1;
                    }
                }
                else if (bFindFlag >= 2 || bFindFlag == 0)
                {
                    drgmVO.setDc("1605");
                    bFindFlag = 2;
                }
            }

            // bFindFlag works as a rank where a lower nonzero value wins. 1601 (rank 1) can
            // replace anything, 1602 (rank 2) replaces only rank 0 or 2, and 1603 (rank 3) only
            // rank 0 or 3. For procedures [16PB, 16PA, 16PC] the Dc goes 1602, then 1601, and the
            // 16PC match is ignored because rank 1 is not >= 3.
            if (bFindFlag == 0 && drgmVO.getManProc() != null)
            {
                for (var i = 0; i < drgmVO.getManProc().Length; i++)
                {
                    if (Condition.chkAxAndPdc(drgmVO.getManProc()[i].getPdc(), "16PA"))
                    {
                        if (bFindFlag >= 1 || bFindFlag == 0)
                        {
                            drgmVO.setDc("1601");
                            bFindFlag = 1;
                        }
                    }
                    else if (Condition.chkAxAndPdc(drgmVO.getManProc()[i].getPdc(), "16PB"))
                    {
                        if (bFindFlag >= 2 || bFindFlag == 0)
                        {
                            drgmVO.setDc("1602");
                            bFindFlag = 2;
                        }
                    }
                    else if (Condition.chkAxAndPdc(drgmVO.getManProc()[i].getPdc(), "16PC"))
                    {
                        if (bFindFlag >= 3 || bFindFlag == 0)
                        {
                            drgmVO.setDc("1603");
                            bFindFlag = 3;
                        }
                    }
                    else if (drgmVO.getManProc()[i].getProcGr() > 0)
                    {
                        var result26 = Condition.calProc26(drgmVO.getManProc()[i], (byte)bFindFlag, 3,
                            drgmVO.getDc());
                        drgmVO.setDc(result26.getCurDC());
                        bFindFlag = (sbyte)result26.getCurHierar();
                    }
                }
            }

            // This fallback applies when no procedure set a rank. Principal diagnosis code 16A,
            // 16B or 16C picks a base code (1650, 1651, 1652), which 99PBX changes to 1653, 1655
            // or 1656. For 16B, a 16PBX procedure takes precedence and gives 1654. With none of
            // these principal codes, the Dc stays as it came in.
            if (bFindFlag == 0)
            {
                if (Condition.chkAxAndPdc(drgmVO.getManPdx().getPdc(), "16A"))
                {
                    if (commonVO.isProcAx99PBX())
                        drgmVO.setDc("1653");
                    else
                        drgmVO.setDc("1650");
                }
                else if (Condition.chkAxAndPdc(drgmVO.getManPdx().getPdc(), "16B"))
                {
                    if (commonVO.isProcAx16PBX())
                        drgmVO.setDc("1654");
                    else if (commonVO.isProcAx99PBX())
                        drgmVO.setDc("1655");
                    else
                        drgmVO.setDc("1651");
                }
                else if (Condition.chkAxAndPdc(drgmVO.getManPdx().getPdc(), "16C"))
                {
                    if (commonVO.isProcAx99PBX())
                        drgmVO.setDc("1656");
                    else
                        drgmVO.setDc("1652");
                }
            }

            // PCCL.process runs on the same record only when Condition.isEmpty reports a non-empty
            // Dc. Unlike MDC17, isNextRecord() is not consulted here.
            if (!Condition.isEmpty(drgmVO.getDc()))
            {
                new PCCL().process(drgmVO);
            }

            return drgmVO;
        }

        /// <summary>
        /// Returns true only for a non-null procedure with a non-null getPdc(), a getProcGr() of
        /// zero or more, and getDrgUse() set. A null argument returns false, because the &amp;&amp;
        /// short-circuits before any member is read.
        /// </summary>
        internal static bool isORProc(ManProcM manProcVO)
        {
            return manProcVO != null && manProcVO.getPdc() != null && manProcVO.getProcGr() >= 0 &&
                   manProcVO.getDrgUse();
        }

        public MDC16()
        {
        }

        public virtual DRGM process(DRGM drgM)
        {
            return innerProcess(drgM);
        }
    }


    /// <summary>
    /// Per-call holder of the seven presence flags filled by MDC16.initProc. Every flag starts
    /// false and is only ever switched on.
    /// </summary>
    internal sealed class MDC16D : Object
    {
        private bool procPdc16PA;

        private bool procPdc16PB;

        private bool procPdc16PC;

        private bool procAx16PBX;

        private bool procAx99PBX;

        private bool procAx99PCX;

        private bool procAx99PDX;

        public bool isProcPdc16PA()
        {
            return procPdc16PA;
        }

        public void setProcPdc16PA(bool value)
        {
            procPdc16PA = value;
        }

        public bool isProcPdc16PB()
        {
            return procPdc16PB;
        }

        public void setProcPdc16PB(bool value)
        {
            procPdc16PB = value;
        }

        public bool isProcPdc16PC()
        {
            return procPdc16PC;
        }

        public void setProcPdc16PC(bool value)
        {
            procPdc16PC = value;
        }

        public bool isProcAx16PBX()
        {
            return procAx16PBX;
        }

        public void setProcAx16PBX(bool value)
        {
            procAx16PBX = value;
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

        internal MDC16D()
        {
            procPdc16PA = false;
            procPdc16PB = false;
            procPdc16PC = false;
            procAx16PBX = false;
            procAx99PBX = false;
            procAx99PCX = false;
            procAx99PDX = false;
        }
    }
}
