/*
 * Stores cached result-set cell values in a grid of vectors addressed by 1-based row and column
 * numbers. put grows the outer row vector, and then the chosen row with null entries, until the
 * position exists. get and remove therefore work only on positions that earlier puts have created.
 */
using System;
using System.Runtime.CompilerServices;
namespace oracle.jdbc.driver
{
	
	sealed internal class OracleResultSetCacheImpl : java.lang.Object, oracle.jdbc.OracleResultSetCache, oracle.jdbc.@internal.OracleResultSetCache, OracleResultSetCache
	{
		internal java.util.Vector m_rows;
		
		internal int m_width;
		
		public const bool TRACE = false;
		
		public const bool PRIVATE_TRACE = false;
		
		public const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";
		
		private static int DEFAULT_WIDTH = 5;
		
		private static int DEFAULT_SIZE = 5;
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OracleResultSetCacheImpl(int width):base()
		{
			m_rows = null;
			// A width of zero or less leaves m_width at 0, which only sets the initial capacity of
			// each new row vector.
			if (width > 0)
			{
				m_width = width;
			}
			m_rows = new java.util.Vector(DEFAULT_SIZE);
			return ;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OracleResultSetCacheImpl():this(DEFAULT_WIDTH)
		{
		}
		
		public void  put(int I, int J, System.Object obj)
		{
			java.util.Vector v;
			while (true)
			{
				// Example: put(3, 2, x) on an empty cache appends three row vectors, then fetches
				// row 3 at index 2.
				if (m_rows.size() >= I)
					break;
				v = new java.util.Vector(m_width);
				m_rows.addElement(v);
			}
			v = (java.util.Vector) m_rows.elementAt(I - 1);
			while (true)
			{
				// Missing cells up to column J are filled with null, so get on them returns null.
				if (v.size() >= J)
					break;
				v.addElement(null);
			}
			v.setElementAt(obj, J - 1);
			return ;
		}
		
		public System.Object get(int I, int J)
		{
			// A row or column below 1, or past what put has created, makes elementAt throw.
			java.util.Vector v = (java.util.Vector) m_rows.elementAt(I - 1);
			return v.elementAt(J - 1);
		}
		
		public void  remove(int I)
		{
			m_rows.removeElementAt(I - 1);
			return ;
		}
		
		public void  remove(int I, int J)
		{
			m_rows.removeElementAt(I - 1);
			return ;
		}
		
		
		public  void  clear()
		{
			return ;
		}
		
		public  void  close()
		{
			return ;
		}
		
		public  int getLength()
		{
			return 0;
		}
	}
}
