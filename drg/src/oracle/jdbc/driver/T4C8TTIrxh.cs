/*
 * Reads a row header from the marshaling engine: flags, a request count, an iteration number, the
 * iterations in this batch and a buffer length. It then passes the first length-prefixed byte
 * array to the row-data object as its column bit vector, and reads and drops a second one. init
 * zeroes every field before reuse.
 */
using java = global::java;

namespace oracle.jdbc.driver
{
	internal sealed class T4C8TTIrxh:T4CTTIMsg
	{
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		public const bool TRACE = false;
		new public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";
		
		internal short flags;
		internal int numRqsts;
		internal int iterNum;
		internal int numItersThisTime;
		internal int uacBufLength;
		internal const byte FU2O = (byte) (0x1);
		internal const byte FEOR = (byte) (0x2);
		internal const byte PLSV = (byte) (0x4);
		
		internal T4C8TTIrxh(T4CMAREngine param)
		{
			
            this.setMarshalingEngine(param);
		}
		
		internal void  init()
		{
			flags = 0;
			numRqsts = 0;
			iterNum = 0;
			numItersThisTime = 0;
			uacBufLength = 0;
		}
		
		internal void  unmarshalV10(T4CTTIrxd rxd)
		{
			flags = meg.unmarshalUB1();
			numRqsts = meg.unmarshalUB2();
			iterNum = meg.unmarshalUB2();
			// Two UB2 fields are combined here; for example, numRqsts 5 and iterNum 2 give 5 + 2 *
			// 256 = 517.
			numRqsts += iterNum * 256;
			numItersThisTime = meg.unmarshalUB2();
			uacBufLength = meg.unmarshalUB2();
			byte[] tab;
			tab = meg.unmarshalDALC();
			rxd.readBitVector(tab);
			meg.unmarshalDALC();
		}
		
		internal void  print(int numout, int iter, int callStmtCache)
		{
		}
	}
}
