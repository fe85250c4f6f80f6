/*
 * Reads one column description from the marshaling engine in a fixed order: an oac block, a null
 * flag, a UB1 value, then column, schema and type names as DALC fields. Each DALC read fills
 * element 0 of a one-slot int array with a count, which the length getters return cast to short.
 * The name getters return null, and the length getters throw, until unmarshal has run.
 */
using java.sql;

namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	internal sealed class T4C8TTIuds : T4CTTIMsg
	{
		internal T4CTTIoac udsoac;

		internal bool udsnull;

		internal short udscnl;

		internal byte optimizeOAC;

		internal byte[] udscolnm;

		internal short udscolnl;

		internal byte[] udssnm;

		internal long udssnl;

		internal int[] snnumchar;

		internal byte[] udstnm;

		internal long udstnl;

		internal int[] tnnumchar;

		internal int[] numBytes;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public new const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";

		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			55,
			136,
			135,
			140
		})]
		internal T4C8TTIuds(T4CMAREngine t4cmarengine)
		{
			this.setMarshalingEngine(t4cmarengine);
			// The oac reader is built on the same engine, so its reads and this object's reads
			// consume one stream in sequence.
			this.udsoac = new T4CTTIoac(t4cmarengine);
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			77,
			139,
			108,
			106,
			145,
			108,
			183,
			108,
			119,
			174,
			108,
			119,
			206
		})]
		internal void unmarshal()
		{
			this.udsoac.unmarshal();
			// Any nonzero byte sets udsnull.
			int nullFlag = this.meg.unmarshalUB1();
			this.udsnull = (nullFlag > 0);
			this.udscnl = (short)this.meg.unmarshalUB1();
			// Fresh one-slot arrays on each call act as out parameters for unmarshalDALC, so
			// counts from an earlier call are never reused.
			this.numBytes = new int[1];
			this.udscolnm = this.meg.unmarshalDALC(this.numBytes);
			this.snnumchar = new int[1];
			this.udssnm = this.meg.unmarshalDALC(this.snnumchar);
			// udssnl and udstnl are array lengths, taken separately from the counts unmarshalDALC
			// stores in snnumchar and tnnumchar.
			this.udssnl = (long)this.udssnm.Length;
			this.tnnumchar = new int[1];
			this.udstnm = this.meg.unmarshalDALC(this.tnnumchar);
			this.udstnl = (long)this.udstnm.Length;
		}

		internal byte[] getColumName()
		{
			return this.udscolnm;
		}

		internal byte[] getTypeName()
		{
			return this.udstnm;
		}

		internal byte[] getSchemaName()
		{
			return this.udssnm;
		}

		[global::IKVM.Attributes.LineNumberTable((ushort)167)]
		internal short getTypeCharLength()
		{
			// Throws NullReferenceException if unmarshal has not run; counts above 32767 wrap when
			// cast to short.
			return (short)this.tnnumchar[0];
		}

		[global::IKVM.Attributes.LineNumberTable((ushort)172)]
		internal short getColumNameByteLength()
		{
			return (short)this.numBytes[0];
		}

		[global::IKVM.Attributes.LineNumberTable((ushort)177)]
		internal short getSchemaCharLength()
		{
			return (short)this.snnumchar[0];
		}

		internal void print(int c, int p, int tag)
		{
		}
	}
}
