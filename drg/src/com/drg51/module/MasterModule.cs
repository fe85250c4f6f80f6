using com.drg5.model;

namespace com.drg51.module
{
	/// <summary>
	/// One step of the grouping chain: takes the case, fills or checks its fields and hands it on.
	/// </summary>
	public interface MasterModule
	{
		DRGM process(DRGM drgM);
	}
}
