/*
 * Binder for return parameters that sets its type code to 994 and writes nothing at bind time.
 * Indicators, lengths and data buffers are left untouched, and copyingBinder returns this same
 * instance.
 */
using System.Runtime.CompilerServices;
namespace oracle.jdbc.driver
{
	sealed internal class ReturnParamBinder:Binder
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal ReturnParamBinder():base()
		{
			type = 994;
		}
		
		internal override Binder copyingBinder()
		{
			return this;
		}
		
		internal override void  bind(OraclePreparedStatement statement, int offset, int charPitch, int bytePitch, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int byteOffset, int charOffset, int lengthOffset, int formOffset, int lengthIndex, int indicatorIndex, bool clearPriorBindValues)
		{
		}
	}
}
