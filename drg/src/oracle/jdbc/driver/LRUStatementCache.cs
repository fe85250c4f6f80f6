/*
 * Keeps idle prepared statements for reuse in two pools. The implicit pool matches on SQL text,
 * statement type and scroll type; the explicit pool matches on SQL text alone. Every entry sits on
 * one doubly linked application list, newest first, and also on the implicit or the explicit list,
 * as its onImplicit flag says. The add methods push new entries onto the heads, first evicting and
 * closing the oldest entry of the application list when the cache is full. The search methods
 * unlink a match from both lists and return its statement as active, so a statement is checked out
 * rather than shared.
 */
using System;

namespace oracle.jdbc.driver{
public class LRUStatementCache : java.lang.Object{
	/// <summary>
	/// Upper bound on numElements; zero turns both add methods into no-ops and makes both getters
	/// report caching as off.
	/// </summary>
	private int cacheSize;

	/// <summary>
	/// Count of entries across both pools, raised by each add and lowered by each search hit or
	/// purge.
	/// </summary>
	private int numElements;

	/// <summary>
	/// Head of the list holding every entry, newest at the head, linked through applicationNext and
	/// applicationPrev.
	/// </summary>
	private OracleStatementCacheEntry applicationCacheStart;

	/// <summary>
	/// Tail of the same list, the oldest entry, which eviction and resize remove first.
	/// </summary>
	private OracleStatementCacheEntry applicationCacheEnd;

	/// <summary>
	/// Head of the implicit list, linked through implicitNext and implicitPrev; no tail is kept for
	/// it.
	/// </summary>
	private OracleStatementCacheEntry implicitCacheStart;

	/// <summary>
	/// Head of the explicit list, linked through explicitNext and explicitPrev; no tail is kept for
	/// it.
	/// </summary>
	private OracleStatementCacheEntry explicitCacheStart;

	/// <summary>
	/// Checked by the implicit add and search, so while it is false that pool neither stores nor
	/// returns statements.
	/// </summary>
	internal bool implicitCacheEnabled;

	internal bool explicitCacheEnabled;

	private bool debug = false;

	public const bool TRACE = false;

	public const bool PRIVATE_TRACE = false;

	public const string BUILD_DATE = "Sat_Feb__2_11:39:35_PST_2008";

	/// <summary>
	/// Looks up an idle explicit entry by exact SQL text only. The first match is removed from the
	/// cache entirely and its statement returned; null comes back when the pool is disabled or
	/// nothing matches.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{161,107,232,70,194,130,138,110,226,61,233,70,230,75,104,145,104,145,105,140,105,140,104,145,104,145,105,204,174,235,70,231,75}
	)]protected internal virtual OracleStatement searchExplicitCache(string str){
		if((explicitCacheEnabled == false))
			return null;
		OracleStatementCacheEntry oraclestatementcacheentry=explicitCacheStart;
		// Linear scan from the head, so with duplicate SQL texts the most recently added entry
		// wins.
		while((oraclestatementcacheentry != null))
		{
			if((java.lang.String.instancehelper_equals((oraclestatementcacheentry.sql),(str)) != false))
				break;
			oraclestatementcacheentry = oraclestatementcacheentry.explicitNext;
		}
		if((oraclestatementcacheentry != null))
		{
			// Unlinks from the application list by patching both neighbours, then the head and
			// tail if the entry sat at either end; a lone entry leaves both null.
			if((oraclestatementcacheentry.applicationPrev != null))
			{
				oraclestatementcacheentry.applicationPrev.applicationNext = oraclestatementcacheentry.applicationNext;
			}
			if((oraclestatementcacheentry.applicationNext != null))
			{
				oraclestatementcacheentry.applicationNext.applicationPrev = oraclestatementcacheentry.applicationPrev;
			}
			if((applicationCacheStart == oraclestatementcacheentry))
			{
				applicationCacheStart = oraclestatementcacheentry.applicationNext;
			}
			if((applicationCacheEnd == oraclestatementcacheentry))
			{
				applicationCacheEnd = oraclestatementcacheentry.applicationPrev;
			}
			// Unlinks from the explicit list as well; only its head needs patching because it
			// keeps no tail.
			if((oraclestatementcacheentry.explicitPrev != null))
			{
				oraclestatementcacheentry.explicitPrev.explicitNext = oraclestatementcacheentry.explicitNext;
			}
			if((oraclestatementcacheentry.explicitNext != null))
			{
				oraclestatementcacheentry.explicitNext.explicitPrev = oraclestatementcacheentry.explicitPrev;
			}
			if((explicitCacheStart == oraclestatementcacheentry))
			{
				explicitCacheStart = oraclestatementcacheentry.explicitNext;
			}
			numElements = numElements - 1;
			oraclestatementcacheentry.statement.exitExplicitCacheToActive();
			return oraclestatementcacheentry.statement;
		}
		return null;
	}

	/// <summary>
	/// The same checkout as the explicit search, but an entry matches only when its statement type
	/// equals i1, its scroll type equals i2 and its SQL text equals str. An entry with the same SQL
	/// but other types is skipped.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{161,11,232,70,194,130,138,159,1,226,60,233,71,230,75,104,145,104,145,105,140,105,140,104,145,104,145,105,204,174,235,71,231,77}
	)]protected internal virtual OracleStatement searchImplicitCache(string str, int i1, int i2){
		if((implicitCacheEnabled == false))
			return null;
		OracleStatementCacheEntry oraclestatementcacheentry=implicitCacheStart;
		while((oraclestatementcacheentry != null))
		{
			if((((oraclestatementcacheentry.statementType == i1) && (oraclestatementcacheentry.scrollType == i2)) && (java.lang.String.instancehelper_equals((oraclestatementcacheentry.sql),(str)) != false)))
				break;
			oraclestatementcacheentry = oraclestatementcacheentry.implicitNext;
		}
		if((oraclestatementcacheentry != null))
		{
			if((oraclestatementcacheentry.applicationPrev != null))
			{
				oraclestatementcacheentry.applicationPrev.applicationNext = oraclestatementcacheentry.applicationNext;
			}
			if((oraclestatementcacheentry.applicationNext != null))
			{
				oraclestatementcacheentry.applicationNext.applicationPrev = oraclestatementcacheentry.applicationPrev;
			}
			if((applicationCacheStart == oraclestatementcacheentry))
			{
				applicationCacheStart = oraclestatementcacheentry.applicationNext;
			}
			if((applicationCacheEnd == oraclestatementcacheentry))
			{
				applicationCacheEnd = oraclestatementcacheentry.applicationPrev;
			}
			if((oraclestatementcacheentry.implicitPrev != null))
			{
				oraclestatementcacheentry.implicitPrev.implicitNext = oraclestatementcacheentry.implicitNext;
			}
			if((oraclestatementcacheentry.implicitNext != null))
			{
				oraclestatementcacheentry.implicitNext.implicitPrev = oraclestatementcacheentry.implicitPrev;
			}
			if((implicitCacheStart == oraclestatementcacheentry))
			{
				implicitCacheStart = oraclestatementcacheentry.implicitNext;
			}
			numElements = numElements - 1;
			// The returned statement is on no list now; it comes back into the cache only through
			// an add method.
			oraclestatementcacheentry.statement.exitImplicitCacheToActive();
			return oraclestatementcacheentry.statement;
		}
		return null;
	}

	/// <summary>
	/// Closes every cached statement by walking the application list, which holds the entries of
	/// both pools, picking the implicit or explicit close by onImplicit. It then resets every head
	/// and the count. The enabled flags and cacheSize are left as they were, so later adds still
	/// work.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{162,92,103,195,104,141,235,57,233,77,103,103,103,103,103}
	)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]public virtual void close(){
		OracleStatementCacheEntry oraclestatementcacheentry=applicationCacheStart;
		while((oraclestatementcacheentry != null))
		{
			if((oraclestatementcacheentry.onImplicit != false))
			{
				oraclestatementcacheentry.statement.exitImplicitCacheToClose();
			}else
			{
				oraclestatementcacheentry.statement.exitExplicitCacheToClose();
			}
			oraclestatementcacheentry = oraclestatementcacheentry.applicationNext;
		}
		// The implicit and explicit lists need no walk of their own, since each of their entries
		// was already closed above.
		applicationCacheStart = null;
		applicationCacheEnd = null;
		implicitCacheStart = null;
		explicitCacheStart = null;
		numElements = 0;
	}

	/// <summary>
	/// Rejects a negative size through DatabaseError with code 123. A size of zero is allowed and
	/// gives a cache that never stores anything. Both pools start disabled, so a pool must be
	/// enabled before adds to it take effect.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{14,232,50,231,83,100,135,103,135,103,135,103,103}
	)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]protected internal LRUStatementCache(int i){
		debug = false;
		if((i < 0))
			oracle.jdbc.driver.DatabaseError.throwSqlException(123);
		cacheSize = i;
		numElements = 0;
		implicitCacheStart = null;
		explicitCacheStart = null;
		implicitCacheEnabled = false;
		explicitCacheEnabled = false;
	}

	/// <summary>
	/// Growing, or shrinking to a size that still holds the current entries, only updates
	/// cacheSize. Otherwise the oldest entries are evicted and closed until numElements equals the
	/// new size. Example: a size of 5 holding 4 entries, resize(2) purges the two oldest and leaves
	/// 2; resize(3) while holding 2 just sets 3.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{49,100,135,178,233,70,103,105,39,169,231,69}
	)]protected internal virtual void resize(int i){
		if((i < 0))
			oracle.jdbc.driver.DatabaseError.throwSqlException(123);
		if(((i >= cacheSize) || (i >= numElements)))
		{
			this.cacheSize = i;
		}else
		{
			OracleStatementCacheEntry oraclestatementcacheentry=applicationCacheEnd;
			while(numElements > i)
			{
				purgeCacheEntry(oraclestatementcacheentry);
				// Reading applicationPrev after the purge works because purgeCacheEntry repoints
				// the neighbours but leaves the removed entry's own links intact.
				oraclestatementcacheentry = oraclestatementcacheentry.applicationPrev;
			}
			cacheSize = i;
		}
	}

	public virtual int getCacheSize(){
		return cacheSize;
	}

	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{159,108,131,99,134,103}
	)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]public virtual void setImplicitCachingEnabled(bool b){
		// Turning caching off first closes and removes every implicit entry and then clears the
		// flag; turning it on only sets the flag. Explicit entries are untouched either way.
		byte flag=(byte)((b != false?1 : 0));
		if((flag == 0))
			purgeImplicitCache();
		implicitCacheEnabled = (flag != 0);
	}

	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	public virtual bool getImplicitCachingEnabled(){
		// Reports false whenever cacheSize is zero, even with the flag set, since the add methods
		// would store nothing.
		return (((cacheSize == 0)) ? false : implicitCacheEnabled != false);
	}

	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{159,97,163,99,134,103}
	)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]public virtual void setExplicitCachingEnabled(bool b){
		// Mirrors the implicit setter: disabling closes and removes every explicit entry, and
		// enabling only sets the flag.
		byte flag=(byte)((b != false?1 : 0));
		if((flag == 0))
			purgeExplicitCache();
		explicitCacheEnabled = (flag != 0);
	}

	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	public virtual bool getExplicitCachingEnabled(){
		return (((cacheSize == 0)) ? false : explicitCacheEnabled != false);
	}

	/// <summary>
	/// Removes and closes every implicit entry and leaves explicit ones in place. Each step reads
	/// implicitNext after purgeCacheEntry, which relies on that method leaving the removed entry's
	/// links unchanged.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{161,196,138,39,169,103}
	)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]protected internal virtual void purgeImplicitCache(){
		OracleStatementCacheEntry oraclestatementcacheentry=implicitCacheStart;
		while((oraclestatementcacheentry != null))
		{
			purgeCacheEntry(oraclestatementcacheentry);
			oraclestatementcacheentry = oraclestatementcacheentry.implicitNext;
		}
		// Purging from the front has already moved the head to null; this assignment restates
		// that.
		implicitCacheStart = null;
	}

	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{161,217,138,39,169,103}
	)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]protected internal virtual void purgeExplicitCache(){
		OracleStatementCacheEntry oraclestatementcacheentry=explicitCacheStart;
		while((oraclestatementcacheentry != null))
		{
			purgeCacheEntry(oraclestatementcacheentry);
			oraclestatementcacheentry = oraclestatementcacheentry.explicitNext;
		}
		explicitCacheStart = null;
	}

	/// <summary>
	/// Does nothing when implicit caching is off, cacheSize is zero or the statement's cacheState
	/// is 2. When the cache is full, the oldest entry of either pool is evicted first. Example: at
	/// size 2 holding A (older) and B, adding C closes A and leaves C, B.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{160,119,249,72,193,110,204,166,134,103,135,103,103,168,108,135,104,140,135,108,135,104,140,167,104,199,206}
	)]protected internal virtual void addToImplicitCache(OraclePreparedStatement ops, string str, int i1, int i2){
		if(((implicitCacheEnabled == false) || (cacheSize == 0) || (ops.cacheState == 2)))
			return;
		if((numElements == cacheSize))
		{
			purgeCacheEntry(applicationCacheEnd);
		}
		// The statement enters the implicit cache state before it becomes reachable from any list.
		ops.enterImplicitCache();
		OracleStatementCacheEntry oraclestatementcacheentry=new OracleStatementCacheEntry();
		oraclestatementcacheentry.statement = ops;
		oraclestatementcacheentry.onImplicit = true;
		oraclestatementcacheentry.sql = str;
		oraclestatementcacheentry.statementType = i1;
		oraclestatementcacheentry.scrollType = i2;
		// The new entry becomes the head of the application list and of the implicit list, and
		// each old head gets a back pointer to it.
		oraclestatementcacheentry.applicationNext = applicationCacheStart;
		oraclestatementcacheentry.applicationPrev = null;
		if((applicationCacheStart != null))
		{
			applicationCacheStart.applicationPrev = oraclestatementcacheentry;
		}
		applicationCacheStart = oraclestatementcacheentry;
		oraclestatementcacheentry.implicitNext = implicitCacheStart;
		oraclestatementcacheentry.implicitPrev = null;
		if((implicitCacheStart != null))
		{
			implicitCacheStart.implicitPrev = oraclestatementcacheentry;
		}
		implicitCacheStart = oraclestatementcacheentry;
		// The first entry put into an empty cache is both its head and its tail.
		if((applicationCacheEnd == null))
		{
			applicationCacheEnd = oraclestatementcacheentry;
		}
		numElements = numElements + 1;
	}

	/// <summary>
	/// Works like the implicit add but stores only the SQL text. Eviction may still remove an
	/// implicit entry, because the tail of the shared application list is taken whichever pool it
	/// belongs to.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{160,192,249,72,193,110,204,166,134,103,103,167,108,135,104,140,135,108,135,104,140,167,104,199,206}
	)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]protected internal virtual void addToExplicitCache(OraclePreparedStatement ops, string str){
		if(((explicitCacheEnabled == false) || (cacheSize == 0) || (ops.cacheState == 2)))
			return;
		if((numElements == cacheSize))
		{
			purgeCacheEntry(applicationCacheEnd);
		}
		ops.enterExplicitCache();
		OracleStatementCacheEntry oraclestatementcacheentry=new OracleStatementCacheEntry();
		oraclestatementcacheentry.statement = ops;
		oraclestatementcacheentry.sql = str;
		oraclestatementcacheentry.onImplicit = false;
		oraclestatementcacheentry.applicationNext = applicationCacheStart;
		oraclestatementcacheentry.applicationPrev = null;
		if((applicationCacheStart != null))
		{
			applicationCacheStart.applicationPrev = oraclestatementcacheentry;
		}
		applicationCacheStart = oraclestatementcacheentry;
		oraclestatementcacheentry.explicitNext = explicitCacheStart;
		oraclestatementcacheentry.explicitPrev = null;
		if((explicitCacheStart != null))
		{
			explicitCacheStart.explicitPrev = oraclestatementcacheentry;
		}
		explicitCacheStart = oraclestatementcacheentry;
		if((applicationCacheEnd == null))
		{
			applicationCacheEnd = oraclestatementcacheentry;
		}
		numElements = numElements + 1;
	}

	/// <summary>
	/// Unlinks one entry from the application list and from the list its onImplicit flag selects,
	/// fixing the head and tail pointers. It then lowers the count and closes the statement. The
	/// entry's own next and prev fields are left unchanged, which the purge loops and resize rely
	/// on to keep walking.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{161,240,104,145,104,145,105,140,105,140,136,104,145,104,145,105,206,104,145,104,145,105,204,174,104,141,107}
	)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]private void purgeCacheEntry(OracleStatementCacheEntry a){
		if((a.applicationNext != null))
		{
			a.applicationNext.applicationPrev = a.applicationPrev;
		}
		if((a.applicationPrev != null))
		{
			a.applicationPrev.applicationNext = a.applicationNext;
		}
		if((applicationCacheStart == a))
		{
			applicationCacheStart = a.applicationNext;
		}
		if((applicationCacheEnd == a))
		{
			applicationCacheEnd = a.applicationPrev;
		}
		if((a.onImplicit != false))
		{
			if((a.implicitNext != null))
			{
				a.implicitNext.implicitPrev = a.implicitPrev;
			}
			if((a.implicitPrev != null))
			{
				a.implicitPrev.implicitNext = a.implicitNext;
			}
			if((implicitCacheStart == a))
			{
				implicitCacheStart = a.implicitNext;
			}
		}else
		{
			if((a.explicitNext != null))
			{
				a.explicitNext.explicitPrev = a.explicitPrev;
			}
			if((a.explicitPrev != null))
			{
				a.explicitPrev.explicitNext = a.explicitNext;
			}
			if((explicitCacheStart == a))
			{
				explicitCacheStart = a.explicitNext;
			}
		}
		numElements = numElements - 1;
		if((a.onImplicit != false))
		{
			a.statement.exitImplicitCacheToClose();
		}else
		{
			a.statement.exitExplicitCacheToClose();
		}
	}

	/// <summary>
	/// Prints a dump labelled with str to standard output: sizes and flags, each entry in
	/// application order, then the entries again along the implicit and explicit lists. Every entry
	/// is therefore printed twice.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	[IKVM.Attributes.LineNumberTableAttribute(new byte[]{162,55,127,15,223,73,191,31,106,38,169,159,10,106,38,169,159,10,106,38,169,127,15}
	)]
	[IKVM.Attributes.ThrowsAttribute(new string[]{"java.sql.SQLException"})]public virtual void printCache(string str){
		java.lang.System.@out.println((new java.lang.StringBuffer()).append("*** Start of Statement Cache Dump (").append(str).append(") ***").toString());
		java.lang.System.@out.println((new java.lang.StringBuffer()).append("cache size: ").append(cacheSize).append(" num elements: ").append(numElements).append(" implicit enabled: ").append(implicitCacheEnabled).append(" explicit enabled: ").append(explicitCacheEnabled).toString());
		java.lang.System.@out.println((new java.lang.StringBuffer()).append("applicationStart: ").append((object)applicationCacheStart).append("  applicationEnd: ").append((object)applicationCacheEnd).toString());
		OracleStatementCacheEntry oraclestatementcacheentry=applicationCacheStart;
		while((oraclestatementcacheentry != null))
		{
			oraclestatementcacheentry.print();
			oraclestatementcacheentry = oraclestatementcacheentry.applicationNext;
		}
		java.lang.System.@out.println((new java.lang.StringBuffer()).append("implicitStart: ").append((object)implicitCacheStart).toString());
		oraclestatementcacheentry=implicitCacheStart;
		while((oraclestatementcacheentry != null))
		{
			oraclestatementcacheentry.print();
			oraclestatementcacheentry = oraclestatementcacheentry.implicitNext;
		}
		java.lang.System.@out.println((new java.lang.StringBuffer()).append("explicitStart: ").append((object)explicitCacheStart).toString());
		oraclestatementcacheentry=explicitCacheStart;
		while((oraclestatementcacheentry != null))
		{
			oraclestatementcacheentry.print();
			oraclestatementcacheentry = oraclestatementcacheentry.explicitNext;
		}
		java.lang.System.@out.println((new java.lang.StringBuffer()).append("*** End of Statement Cache Dump (").append(str).append(") ***").toString());
	}
	
	[IKVM.Attributes.ModifiersAttribute(IKVM.Attributes.Modifiers.Private | IKVM.Attributes.Modifiers.Final | IKVM.Attributes.Modifiers.Static)]private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
}
}
