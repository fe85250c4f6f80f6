/*
 * A ByteCopyingBinder that gets the same type and byte length as IntervalDSBinder by calling its
 * static init from the constructor.
 */
namespace oracle.jdbc.driver
{
	/// <summary>
	/// Summary description for IntervalDSCopyingBinder.
	/// </summary>
	sealed class IntervalDSCopyingBinder:ByteCopyingBinder
	{
		[IKVM.Attributes.LineNumberTable(new byte[]{ 0xD0, 0x40, 0x15, 0x68, 0x66 })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal IntervalDSCopyingBinder()
		{
			IntervalDSBinder.init(this);
		}
	}
}
