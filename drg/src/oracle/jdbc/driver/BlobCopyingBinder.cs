/*
 * Byte-copying binder that takes its type and byte length from BlobBinder.init.
 */
namespace oracle.jdbc.driver
{
	using IKVM.Attributes;
	
	[SourceFile("OraclePreparedStatement.java"), Modifiers(Modifiers.Super)]
	internal sealed class BlobCopyingBinder : ByteCopyingBinder
	{
		internal BlobCopyingBinder()
		{
			oracle.jdbc.driver.BlobBinder.init(this);
		}
	}
}
