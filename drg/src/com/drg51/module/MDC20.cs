/*
 * Picks a code for the DRGM record from the first Condition.chkAxAndPdc check on
 * getManPdx().getPdc() that succeeds, testing keys 20A through 20F in order. It then hands any
 * record with a non-empty code to PCCL.
 */
using com.drg5.model;
using com.drg5.model.util;

namespace com.drg51.module
{
    public class MDC20 : MasterModule
    {
        public virtual DRGM process(DRGM drgM)
        {
            return innerProcess(drgM);
        }

        private static DRGM innerProcess(DRGM drg)
        {
            // The earliest matching key wins. With no match, the code already on drg stays, and
            // that code can still send the record to PCCL.
            if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "20A"))
            {
                drg.setDc("2050");
            }
            else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "20B"))
            {
                drg.setDc("2051");
            }
            else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "20C"))
            {
                drg.setDc("2052");
            }
            else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "20D"))
            {
                drg.setDc("2053");
            }
            else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "20E"))
            {
                drg.setDc("2054");
            }
            else if (Condition.chkAxAndPdc(drg.getManPdx().getPdc(), "20F"))
            {
                drg.setDc("2055");
            }
            // PCCL's return value is discarded, so only changes it makes to drg itself carry
            // through.
            if (!Condition.isEmpty(drg.getDc()) && !drg.isNextRecord())
            {
                MasterModule pccl = new PCCL();
                pccl.process(drg);
            }
            return drg;
        }
    }
}
