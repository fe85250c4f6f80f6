/*
 * Records one named type (a schema name and a type name) with child schema and type name pairs
 * kept at integer indices. putChild creates the two child arrays on first use and enlarges both
 * whenever an index falls past their end. The size field keeps the largest index given so far, and
 * toString uses it as the bound when listing children.
 */
using System.Runtime.CompilerServices;

namespace oracle.jdbc.oracore
{
	using IKVM.Attributes;
	using IKVM.Runtime;
	using LineNumberTableAttribute = IKVM.Attributes.LineNumberTableAttribute;
	using StringWriter = java.io.StringWriter;
	using PrintWriter = java.io.PrintWriter;
	
	
public class TypeTreeElement : java.lang.Object
{
	internal System.String schemaName;
	internal System.String typeName;
	
	/// <summary>
	/// These are parallel arrays: one index holds one child's schema name in the first array and
	/// its type name in the second. Both are created and grown together, so their lengths match.
	/// </summary>
	internal System.String[] childSchemaNames;
	internal System.String[] childTypeNames;
	
	/// <summary>
	/// Holds the largest index passed to putChild so far, not a count of children. It stays 0 until
	/// an index above 0 is put.
	/// </summary>
	internal int size;
	
	[MethodImpl(MethodImplOptions.NoInlining)]
	[LineNumberTable(new byte[]{ 159, 170, 232, 57, 103, 103, 103, 103, 199, 103, 103 })]
	public TypeTreeElement(System.String str1, System.String str2)
	{
		this.schemaName = null;
		this.typeName = null;
		this.childSchemaNames = null;
		this.childTypeNames = null;
		this.size = 0;
		
		this.schemaName = str1;
		this.typeName = str2;
	}
	
	[LineNumberTable(new byte[]{ 159, 177, 136, 99, 104, 108, 140, 138, 103, 103, 117, 103, 103, 117, 135, 105, 105, 112 })]
	public virtual void  putChild(System.String str1, System.String str2, int i)
	{
		// initialization case
		if (this.childTypeNames == null)
		{
			// The first allocation has 10 slots, or twice the index when that is above 10. For
			// example, a first index of 12 gives 24 slots.
			int first = 10;
			if (i > first)
				first = i * 2;
			this.childSchemaNames = new System.String[first];
			this.childTypeNames = new System.String[first];
		}
		// reset array size case
		if (i >= this.childTypeNames.Length)
		{
			// Both arrays grow to the same new length and keep their old contents. For example,
			// index 30 into 24 slots gives (30+10)*2 = 80.
			int newSize = (i + 10) * 2;
			System.String[] tempArr = new System.String[newSize];
			ByteCodeHelper.arraycopy_fast(this.childSchemaNames, 0, tempArr, 0, this.childSchemaNames.Length);
			this.childSchemaNames = tempArr;
			tempArr = new System.String[newSize];
			ByteCodeHelper.arraycopy_fast(this.childTypeNames, 0, tempArr, 0, this.childTypeNames.Length);
			this.childTypeNames = tempArr;
		}
		this.childSchemaNames[i] = str1;
		this.childTypeNames[i] = str2;
		
		if (i > this.size)
			this.size = i;
	}
	
	[LineNumberTable(59)]
	public virtual System.String getChildSchemaName(int i)
	{
		return this.childSchemaNames[i];
	}
	
	[LineNumberTable(64)]
	public virtual System.String getChildTypeName(int i)
	{
		return this.childTypeNames[i];
	}
	
	
	[MethodImpl(MethodImplOptions.NoInlining)]
	[LineNumberTable(new byte[]{ 19, 102, 103, 127, 27, 139, 31, 47, 230, 71 })]
	public  override System.String toString()
	{
		StringWriter strWrt = new StringWriter();
		PrintWriter prnWrt = new PrintWriter(strWrt);
		
		prnWrt.println(new java.lang.StringBuffer().append("schemaName: ").append(this.schemaName).append(" typeName: ").append(this.typeName).toString());
		
		for (int i = 0; i < this.size; i++)
		{
			prnWrt.println(new java.lang.StringBuffer().append("index: ").append(i).append(" schema name: ").append(this.childSchemaNames[i]).append(" type name: ").append(this.childTypeNames[i]).toString());
		}
		
		return strWrt.getBuffer().substring(0);
	}
}
}
