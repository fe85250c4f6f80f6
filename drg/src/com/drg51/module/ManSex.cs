/*
 * Checks the record's sex value, narrowed to sbyte, with Condition.isValidSex and sets the
 * invalid-sex warning when it fails; nothing else changes.
 */
using com.drg5.model;

namespace com.drg51.module
{
	public class ManSex : object, MasterModule
	{
		private static DRGM innerProcess(DRGM drgM)
		{
			if (!com.drg5.model.util.Condition.isValidSex((int)((sbyte)drgM.getSexNC())))
			{
				drgM.setWarn(com.drg51.constant.Constant.W_INVALID_SEX);
			}
			return drgM;
		}
		
		public virtual DRGM process(DRGM drgM)
		{
			return ManSex.innerProcess(drgM);
		}
	}
}
