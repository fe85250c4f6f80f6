/*
 * Binds an output-only parameter by writing no data: the indicator slot is set to -1 and the
 * length slot to 0. copyingBinder returns the same instance rather than a copy.
 */
using System.Runtime.CompilerServices;
namespace oracle.jdbc.driver
{
	sealed internal class OutBinder:Binder
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OutBinder():base()
		{
		}
		
		internal override Binder copyingBinder()
		{
			return this;
		}
		
		internal override void  bind(OraclePreparedStatement statement, int offset, int charPitch, int bytePitch, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int byteOffset, int charOffset, int lengthOffset, int formOffset, int lengthIndex, int indicatorIndex, bool clearPriorBindValues)
		{
			// An indicator of -1 marks the bound value as null.
			bindIndicators[indicatorIndex] = (short) (- 1);
			bindIndicators[lengthIndex] = (short) (0);
		}
	}
}
