/*
 * Connection event listener that hands pooled connections back to an implicit connection cache.
 * When a pooled connection reports that its logical connection closed, the event source goes back
 * to the cache for reuse; when it reports an error, the cache is asked to close it. Both callbacks
 * lock on the listener, so events from different connections are handled one at a time, and both
 * do nothing while no cache is attached.
 */
using IKVM.Attributes;
using System;

namespace oracle.jdbc.pool
{
	[Implements(new string[] { "javax.sql.ConnectionEventListener", "java.io.Serializable" })]
    [Modifiers(Modifiers.Super)]
    [Serializable]
    internal sealed class OracleConnectionCacheEventListener : java.lang.Object, System.Runtime.Serialization.ISerializable, java.io.Serializable.__Interface, javax.sql.ConnectionEventListener, java.util.EventListener
    {
        
        internal const int CONNECTION_CLOSED_EVENT = 101;
        
        internal const int CONNECTION_ERROROCCURED_EVENT = 102;
        
        // May be null, as with the parameterless constructor, and events are then ignored.
        protected internal OracleImplicitConnectionCache implicitCache;
        
        [LineNumberTable(new byte[] {
                    159, 191, 232, 54, 231, 75, 103})]
        public OracleConnectionCacheEventListener(OracleImplicitConnectionCache a) : 
                base()
        {
            this.implicitCache = null;
            this.implicitCache = a;
        }
        
        [LineNumberTable(new byte[] {
                    159, 186, 103})]
        public OracleConnectionCacheEventListener() : 
                this((OracleImplicitConnectionCache)null)
        {
        }
        
        // The event source is cast to PooledConnection; a failed cast is not caught here, since
        // only SQLException is. A SQLException from reusePooledConnection is swallowed, so the
        // caller raising the event never learns of it.
        [LineNumberTable(new byte[] {
                    19, 136, 191, 2, 99})]
        public void connectionClosed(javax.sql.ConnectionEvent a)
        {
            lock (this)
            {
                try
                {
                    if (this.implicitCache != null)
                    {
                        this.implicitCache.reusePooledConnection((javax.sql.PooledConnection)((java.util.EventObject)a).getSource());
                    }
                }
                catch (java.sql.SQLException)
                {
                }
            }
        }
        
        // An error event makes the cache close the pooled connection instead of reusing it, and a
        // SQLException from that close is swallowed just as in connectionClosed.
        [LineNumberTable(new byte[] {
                    39, 136, 191, 2, 99})]
        public void connectionErrorOccurred(javax.sql.ConnectionEvent a)
        {
            lock (this)
            {
                try
                {
                    if (this.implicitCache != null)
                    {
                        this.implicitCache.closePooledConnection((javax.sql.PooledConnection)((java.util.EventObject)a).getSource());
                    }
                }
                catch (java.sql.SQLException)
                {
                }
            }
        }
        
        [ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        
        public const bool TRACE = false;
        
        public const bool PRIVATE_TRACE = false;
        
        public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";
        
        // Writes the object's Java-serializable state into the .NET SerializationInfo through the
        // IKVM serialization helper. The explicit interface implementation below forwards here.
        [HideFromJava]
        [System.Security.SecurityCritical()]
        protected void GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context2)
        {
            ikvm.@internal.Serialization.writeObject(this, info);
        }
        
        void System.Runtime.Serialization.ISerializable.GetObjectData(System.Runtime.Serialization.SerializationInfo _1, System.Runtime.Serialization.StreamingContext _2)
        {
            GetObjectData(_1, _2);
        }
        
        // Deserialization counterpart of GetObjectData: it fills the fields from info through the
        // same helper instead of calling the other constructors.
        [HideFromJava]
        protected OracleConnectionCacheEventListener(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context2)
        {
            ikvm.@internal.Serialization.readObject(this, info);
        }
    }
}
