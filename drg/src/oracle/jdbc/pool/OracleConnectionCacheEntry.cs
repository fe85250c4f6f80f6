/*
 * Pairs a connection vector with an attribute map for one cache entry; both fields start null.
 */
using java.lang;
using java.util;


namespace oracle.jdbc.pool
{
    internal sealed class OracleConnectionCacheEntry : Object
    {
		internal Vector userConnList;

		internal HashMap attrConnMap;

		internal OracleConnectionCacheEntry()
		{
			this.userConnList = null;
			this.attrConnMap = null;
		}
    }
}
