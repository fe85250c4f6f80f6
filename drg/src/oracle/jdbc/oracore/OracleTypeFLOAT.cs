/*
 * Describes a floating-point numeric column type whose only state of its own is a precision read
 * from a type descriptor record. parseTDSrec fills that state: it records the reader's null and
 * LDS offsets, advances both counters, then reads the precision byte. Conversion and unpickling
 * are handed to static helpers of OracleTypeNUMBER, so values of this type are built and read as
 * numbers. Size and alignment for the LDS layout are computed once and cached, and Java
 * serialization keeps only the precision.
 */
using System;
using IKVM.Attributes;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using ObjectInputStream = java.io.ObjectInputStream;
using ObjectOutputStream = java.io.ObjectOutputStream;
using Map = java.util.Map;
using Connection = oracle.jdbc.@internal.OracleConnection;
using Datum = oracle.sql.Datum;

namespace oracle.jdbc.oracore
{
	
	[Implements(new String[] {"java.io.Serializable"})]
	[Serializable]
	public class OracleTypeFLOAT : OracleType, java.io.Serializable.__Interface
	{
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const String BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
		internal const long serialVersionUID = 4088841548269771109L;
		internal int precision;
		[Modifiers(Modifiers.Static | Modifiers.Private | Modifiers.Final)]
		private static String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;


		
		[LineNumberTable(new byte[] 
		{
			159, 177, 102
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal OracleTypeFLOAT()
		{
		}


		
		[LineNumberTable(new byte[] 
		{
			26, 108, 140, 110, 238, 70, 140
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public override void parseTDSrec(TDSReader tdsr)
		{
			// This type takes the reader's current null and LDS slots, then advances both counters
			// by one, so the next type parsed from the same reader gets the following slots rather
			// than these.
			nullOffset = tdsr.nullOffset;
			ldsOffset = tdsr.ldsOffset;
			TDSReader tDSReader = tdsr;
			int i = tDSReader.nullOffset;
			tDSReader.nullOffset = i + 1;
			TDSReader tDSReader1 = tdsr;
			int j = tDSReader1.ldsOffset;
			tDSReader1.ldsOffset = j + 1;
			// A single unsigned byte, so precision is always in the range 0..255.
			precision = tdsr.readUnsignedByte();
		}


		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		[LineNumberTable((ushort) 47)]
		public override Datum toDatum(Object obj, Connection oc)
		{
			// Input is converted exactly as for NUMBER columns, so the result is whatever
			// OracleTypeNUMBER.toNUMBER produces.
			return OracleTypeNUMBER.toNUMBER(obj, oc);
		}


		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable((ushort) 59)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		public override Datum[] toDatumArray(Object obj, Connection oc, long l, int i)
		{
			return OracleTypeNUMBER.toNUMBERArray(obj, oc, l, i);
		}


		public override int getTypeCode()
		{
			return 6;
		}


		public override int getScale()
		{
			// Constant for every instance, whatever precision was parsed.
			return -127;
		}


		public override int getPrecision()
		{
			return precision;
		}


		
		[LineNumberTable(new byte[] 
		{
			59, 136, 111, 175
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override int getSizeLDS(byte[] barr)
		{
			// Zero marks "not computed yet": the first call to either getSizeLDS or getAlignLDS
			// fills both cached fields from barr, and later calls ignore barr. The sbyte casts
			// keep only the low eight bits, so a helper result of 200 would be stored as -56.
			if (sizeForLds == 0)
			{
				sizeForLds = (sbyte) Util.fdoGetSize(barr, 12);
				alignForLds = (sbyte) Util.fdoGetAlign(barr, 12);
			}
			return sizeForLds;
		}


		
		[LineNumberTable(new byte[] 
		{
			72, 136, 111, 175
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override int getAlignLDS(byte[] barr)
		{
			// Same lazy fill as getSizeLDS, so the two cached values are always set together by
			// whichever method runs first.
			if (sizeForLds == 0)
			{
				sizeForLds = (sbyte) Util.fdoGetSize(barr, 12);
				alignForLds = (sbyte) Util.fdoGetAlign(barr, 12);
			}
			return alignForLds;
		}


		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		[LineNumberTable((ushort) 141)]
		protected internal override Object unpickle80rec(UnpickleContext uc, int i1, int i2, Map m)
		{
			// Passes this type's own recorded offsets so the NUMBER helper reads the slots
			// assigned in parseTDSrec.
			return OracleTypeNUMBER.numericUnpickle80rec(ldsOffset, nullOffset, uc, i1, i2, m);
		}


		[LineNumberTable((ushort) 148)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		protected internal static Object unpickle80NativeArray(UnpickleContext uc, long l, int i1, int i2, int i3)
		{
			// FLOAT arrays are decoded exactly as NUMBER arrays.
			return OracleTypeNUMBER.unpickle80NativeArray(uc, l, i1, i2, i3);
		}


		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		[LineNumberTable((ushort) 164)]
		protected internal static Object unpickle81NativeArray(PickleContext pc, long l, int i1, int i2)
		{
			return OracleTypeNUMBER.unpickle81NativeArray(pc, l, i1, i2);
		}


		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.sql.SQLException"})]
		[LineNumberTable((ushort) 175)]
		protected internal override Object toObject(byte[] barr, int i, Map m)
		{
			// A single pickled value is turned into an object by the NUMBER helper.
			return OracleTypeNUMBER.toNumericObject(barr, i, m);
		}


		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.io.IOException"})]
		[LineNumberTable(new byte[] 
		{
			160, 74, 108
		})]
		private void writeObject(ObjectOutputStream objectOutputStream)
		{
			// Only precision crosses Java serialization; readObject reads the same single int in
			// the same position.
			objectOutputStream.writeInt(precision);
		}


		
		[LineNumberTable(new byte[] 
		{
			160, 84, 108
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new String[] {"java.io.IOException", "java.lang.ClassNotFoundException"})]
		private void readObject(ObjectInputStream objectInputStream)
		{
			// Restores the one int written by writeObject.
			precision = objectInputStream.readInt();
		}


		[HideFromJava]
		public static implicit operator java.io.Serializable(OracleTypeFLOAT o)
		{
			// The double cast through object lets an instance be passed wherever the Java
			// Serializable type is expected.
			return (java.io.Serializable.__Interface)(object)o;
		}
	

		
		[HideFromJava]
		protected OracleTypeFLOAT(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
