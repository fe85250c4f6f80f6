/*
 * Hands out one shared DRGDAO, built by DRGDAOImpl.getDRGDAOImpl on the first getDRGDAO call and
 * reused afterwards.
 */
using IKVM.Attributes;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.ExceptionServices;
using IKVM.Runtime;

namespace com.drg51.dao
{
	public class DRGDAOFactory : java.lang.Object
	{
		/// <summary>
		/// Stays null until getDRGDAO first fills it.
		/// </summary>
		private static DRGDAO drgDAO = null;

		[LineNumberTable(new byte[] { 159, 153, 103, 170 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static DRGDAO getDRGDAO()
		{
			// If getDRGDAOImpl returns null, the field stays null and the next call tries again.
			if (com.drg51.dao.DRGDAOFactory.drgDAO == null)
			{
				com.drg51.dao.DRGDAOFactory.drgDAO = DRGDAOImpl.getDRGDAOImpl();
			}
			return com.drg51.dao.DRGDAOFactory.drgDAO;
		}

		[LineNumberTable(6)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public DRGDAOFactory()
		{
		}
	}
}
