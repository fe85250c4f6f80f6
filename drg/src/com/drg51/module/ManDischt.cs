/*
 * Checks the record's discharge-type value with Condition.isValidDischT and sets the
 * invalid-discharge warning when it fails; nothing else on the record changes.
 */
using com.drg5.model;

namespace com.drg51.module
{
	public class ManDischt : object, MasterModule
	{
		private static DRGM innerProcess(DRGM drgM)
		{
			if (!com.drg5.model.util.Condition.isValidDischT(drgM.getDischTNC()))
			{
				drgM.setWarn(com.drg51.constant.Constant.W_INVALID_DSCT);
			}
			return drgM;
		}
		
		public virtual DRGM process(DRGM drgM)
		{
			return ManDischt.innerProcess(drgM);
		}
	}
}
