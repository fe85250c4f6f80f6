/*
 * Null variant of T4CRowidBinder that keeps the inherited type 104 and byte length 130. Its bind
 * sets only the indicator slot to -1 and writes no data.
 */
using System.Runtime.CompilerServices;
namespace oracle.jdbc.driver
{
	sealed internal class T4CRowidNullBinder:T4CRowidBinder
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4CRowidNullBinder():base()
		{
		}
		
		internal override void  bind(OraclePreparedStatement statement, int offset, int charPitch, int bytePitch, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int byteOffset, int charOffset, int lengthOffset, int formOffset, int lengthIndex, int indicatorIndex, bool clearPriorBindValues)
		{
			bindIndicators[indicatorIndex] = (short) (- 1);
		}
		
		/// <summary>
		/// Overrides the inherited copying binder: this instance is handed back unchanged.
		/// </summary>
		internal override Binder copyingBinder()
		{
			return this;
		}
	}
}
