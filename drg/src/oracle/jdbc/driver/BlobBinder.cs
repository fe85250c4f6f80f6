/*
 * Binds BLOB parameters. init sets the type and byte length that BlobCopyingBinder also uses, and
 * copyingBinder returns one shared static copying instance.
 */
namespace oracle.jdbc.driver
{
	using IKVM.Attributes;
	
	[SourceFile("OraclePreparedStatement.java")]
	internal class BlobBinder : DatumBinder
	{
		internal Binder theBlobCopyingBinder;
		
		internal static void init(Binder binder)
		{
			binder.type = 113;
			binder.bytelen = 4000;
		}
		
		internal BlobBinder()
		{
			theBlobCopyingBinder = OraclePreparedStatementReadOnly.theStaticBlobCopyingBinder;
			oracle.jdbc.driver.BlobBinder.init(this);
		}
		
		internal override Binder copyingBinder()
		{
			return theBlobCopyingBinder;
		}
	}
}
