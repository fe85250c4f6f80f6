/*
 * Binds a null value for the PlsqlIbtBinder family. bind sets only the indicator slot to -1 and
 * writes no length or data, and copyingBinder returns this same instance.
 */
using System.Runtime.CompilerServices;
namespace oracle.jdbc.driver
{
sealed internal class PlsqlIbtNullBinder:PlsqlIbtBinder
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal PlsqlIbtNullBinder():base()
		{
		}
		
		internal override void  bind(OraclePreparedStatement statement, int offset, int charPitch, int bytePitch, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int byteOffset, int charOffset, int lengthOffset, int formOffset, int lengthIndex, int indicatorIndex, bool clearPriorBindValues)
		{
			// Unlike OutBinder, the length slot is left unchanged.
			bindIndicators[indicatorIndex] = (short) (- 1);
		}
		
		internal override Binder copyingBinder()
		{
			return this;
		}
	}
}
