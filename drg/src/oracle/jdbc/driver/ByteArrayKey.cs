/*
 * Wraps a byte array so it can serve as a hash key that is compared by content instead of by
 * reference.
 */
namespace oracle.jdbc.driver
{
	using IKVM.Attributes;

	[Modifiers(Modifiers.Super)]
	internal sealed class ByteArrayKey : java.lang.Object
	{
		private byte[] theBytes;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:35_PST_2008";
		
		public ByteArrayKey(byte[] bytes)
		{
			// The array is stored, not copied, so changing it after the key goes into a map also
			// changes its hash.
			theBytes = bytes;
		}
		
		public override bool equals(object obj)
		{
			if ((obj == this))
			{
				return true;
			}
			if (!((obj is ByteArrayKey)))
			{
				return false;
			}
			byte[] otherBytes = ((ByteArrayKey) obj).theBytes;
			if (theBytes.Length != otherBytes.Length)
			{
				return false;
			}

			for (int i = 0; i < theBytes.Length; i++)
			{
				if (theBytes[i] != otherBytes[i])
				{
					return false;
				}
			}
			return true;
		}
		
		public override int hashCode()
		{
			int i = 0;
			for (int j = 0; j < theBytes.Length; j++)
			{
				// Sums the signed bytes, so equal contents always give equal hashes, and different
				// contents can collide: {1, -1} and {} both hash to 0.
				i += (sbyte) theBytes[j];
			}
			return i;
		}
	}
}
