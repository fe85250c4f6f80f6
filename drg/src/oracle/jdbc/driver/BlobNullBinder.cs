/*
 * Binds a null BLOB by writing no bytes and only setting the null indicator to -1.
 */
namespace oracle.jdbc.driver
{
	using IKVM.Attributes;
	
	[Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
	internal sealed class BlobNullBinder : BlobBinder
	{
		internal BlobNullBinder()
		{
		}
		
		internal override void bind(OraclePreparedStatement stmt, int bindPosition, int rankInBuffer, int rank, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthOffset, int nullOffset, bool clearPriorBindValues)
		{
			bindIndicators[nullOffset] = -1;
		}
		
		/// <summary>
		/// Returning itself is enough because bind reads no per-row value, so there is nothing to
		/// copy.
		/// </summary>
		internal override Binder copyingBinder()
		{
			return this;
		}
	}
}
