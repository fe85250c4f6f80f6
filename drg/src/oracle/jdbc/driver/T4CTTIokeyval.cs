/*
 * Marshals a key/value namespace request (function code 154) for a Namespace: the namespace name
 * and each key and value are converted to bytes with the CHAR converter before anything is
 * written, then the header, pointers, counts, flags and byte data follow. Buffers are instance
 * fields sized for 100 characters and 10 pairs, grown when a call needs more and reused across
 * calls, so one instance serves one marshal at a time.
 */
using System;

namespace oracle.jdbc.driver
{
	using System.Runtime.CompilerServices;
	sealed class T4CTTIokeyval:T4CTTIfun
	{
		internal const byte KVASET_KPDUSR = 1;
		internal const byte KVACLA_KPDUSR = 2;

      
		private byte[] namespaceByteArr;
      
		/// <summary>
		/// Shared scratch for the namespace name and every key and value; it only grows.
		/// </summary>
		private char[] charArr;
      
		private byte[][] attrArr;

		private int[] attrArrSize;
	   
		private byte[][] valueArr;
	   
		private int[] valueArrSize;
	   
		/// <summary>
		/// Passed to marshalKEYVAL as allocated; this class writes no entries into it.
		/// </summary>
		private byte[] kvalflg;

/// <exception cref="java.io.IOException"></exception>
/// <exception cref="java.sql.SQLException"></exception>
[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4CTTIokeyval(T4CMAREngine param0):base((byte) 17, 0)
		{
			base.setMarshalingEngine(param0);
			
			base.setFunCode(154);
			this.namespaceByteArr = new byte[100];
			this.charArr = new char[100];
			this.attrArr = new byte[10][];
			this.attrArrSize = new int[10];
			this.valueArr = new byte[10][];
			this.valueArrSize = new int[10];
			this.kvalflg = new byte[10];
		}
		
		/// Do marshalling 
		/// 
		/// <exception cref="java.io.IOException">, marshalFunHeader()
		/// 
		/// </exception>
		/// <exception cref="java.io.IOException"></exception>
		/// <exception cref="java.sql.SQLException"></exception>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void  marshal(Namespace ns)
		{
			
			System.String tmpNameSpace = ns.name;
			System.String[] tmpKeyNames = ns.keys;
			System.String[] tmpKeyValues = ns.values;
			int dx = ns.dxs?1:0;
			int noPairs = ns.nbPairs;
			
			// Worst-case byte size: a 20-character name with cMaxCharSize 3 needs 60 bytes and
			// fits the initial 100.
			int tmpNameSpaceLength = tmpNameSpace.Length * meg.conv.cMaxCharSize;
			if (tmpNameSpaceLength > namespaceByteArr.Length)
			{
				namespaceByteArr = new byte[tmpNameSpaceLength];
			}
			
			if (tmpNameSpace.Length > charArr.Length)
			{
				charArr = new char[tmpNameSpace.Length];
			}
			tmpNameSpace.CopyTo(0, charArr, 0, tmpNameSpace.Length);
			
			// The actual converted length, not the worst case, is what gets marshaled as the
			// namespace length and byte count.
			int tmpNameSpaceLen = meg.conv.javaCharsToCHARBytes(charArr, 0, namespaceByteArr, 0, tmpNameSpace.Length);
			
			if (noPairs > 0)
			{
				// All five pair arrays are replaced together so their indexes stay aligned;
				// existing per-pair buffers are dropped.
				if (noPairs > attrArr.Length)
				{
					attrArr = new byte[noPairs][];
					attrArrSize = new int[noPairs];
					valueArr = new byte[noPairs][];
					valueArrSize = new int[noPairs];
					kvalflg = new byte[noPairs];
				}
				
				for (int i = 0; i < noPairs; i++)
				{
					System.String currTmpKeyName = tmpKeyNames[i];
					System.String currTmpKeyValue = tmpKeyValues[i];
					
					int tmpAttrLength = currTmpKeyName.Length * meg.conv.cMaxCharSize;
					// A per-pair buffer is reused when it is already long enough, so it may be
					// longer than the data; attrArrSize and valueArrSize carry the real lengths.
					if (attrArr[i] == null || attrArr[i].Length < tmpAttrLength)
					{
						attrArr[i] = new byte[tmpAttrLength];
					}
					
					int tmpValueLength = currTmpKeyValue.Length * meg.conv.cMaxCharSize;
					if (valueArr[i] == null || valueArr[i].Length < tmpValueLength)
					{
						valueArr[i] = new byte[tmpValueLength];
					}
					
					if (currTmpKeyName.Length > charArr.Length)
					{
						charArr = new char[currTmpKeyName.Length];
					}
					currTmpKeyName.CopyTo(0, charArr, 0, currTmpKeyName.Length);
					
					attrArrSize[i] = meg.conv.javaCharsToCHARBytes(charArr, 0, attrArr[i], 0, currTmpKeyName.Length);
					
					if (currTmpKeyValue.Length > charArr.Length)
					{
						charArr = new char[currTmpKeyValue.Length];
					}
					currTmpKeyValue.CopyTo(0, charArr, 0, currTmpKeyValue.Length);
					
					valueArrSize[i] = meg.conv.javaCharsToCHARBytes(charArr, 0, valueArr[i], 0, currTmpKeyValue.Length);
				}
			}
			marshalFunHeader();
			
			meg.marshalPTR();  // ns pointer
			meg.marshalUB4(tmpNameSpaceLen);
			if (noPairs > 0)
			{
				meg.marshalPTR();  // pairs pointer
			}
			else
			{
				meg.marshalNULLPTR();  // No pairs specified
			}
			meg.marshalUB4(noPairs);
			
			// Bit 1 means pairs follow and bit 2 means dxs is set: three pairs with dxs give 3.
			int flags = 0;
			if (noPairs > 0)
			{
				flags = 1;
			}
			if (dx != 0)
			{
				flags |= 2;
			}
			
			meg.marshalUB2(flags);  // flags
			meg.marshalNULLPTR();   // bind_namespace pointer
			
			meg.marshalCHR(namespaceByteArr, 0, tmpNameSpaceLen);
			
			if (noPairs > 0)
			{
				meg.marshalKEYVAL(attrArr, attrArrSize, valueArr, valueArrSize, kvalflg, noPairs);
			}
		}
	}
}
