/*
 * Multiplies a positive admission weight on the record by 1000 and returns the same record; a zero
 * or negative weight stays unchanged.
 */
using com.drg5.model;

namespace com.drg51.module
{
	public class ManAdmwt : object, MasterModule
	{
		private static DRGM innerProcess(DRGM drgM)
		{
			if (drgM.getAdmWt() > 0f)
			{
				drgM.setAdmWt((float)(drgM.getAdmWt() * 1000f));
			}
			return drgM;
		}
		
		public virtual DRGM process(DRGM drgM)
		{
			return ManAdmwt.innerProcess(drgM);
		}
	}
}
