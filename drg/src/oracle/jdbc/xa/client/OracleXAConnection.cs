/*
 * Base XA connection that creates one OracleXAResource over its physical connection and returns it
 * on every later call. Both public constructors start with loose transactions turned off.
 * getXAResource copies that setting and any logical handle onto the resource when it is created.
 * Statement event listeners are not supported; both listener methods throw AbstractMethodError.
 */
namespace oracle.jdbc.xa.client
{
    using IKVM.Attributes;
    using java.sql;
    using javax.sql;
    using javax.transaction.xa;
    using oracle.jdbc;
    using oracle.jdbc.xa;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.Serialization;

    [Serializable]
    public partial class OracleXAConnection : oracle.jdbc.xa.OracleXAConnection
    {
        [MethodImpl(MethodImplOptions.NoInlining)]
        public OracleXAConnection()
        {
            // T4CXAConnection reads this flag when it builds its resource.
            this.isXAResourceTransLoose = false;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public OracleXAConnection(Connection connection) : base(connection)
        {
            this.isXAResourceTransLoose = false;
        }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override XAResource getXAResource()
        {
            try
            {
                // The resource is built only while the field is null. Later calls return the
                // cached instance, and a call after a failed attempt tries creation again.
                if (this.xaResource == null)
                {
                    OracleXAResource.edd();
                    this.xaResource = new OracleXAResource((Connection) this.physicalConn, this);
                    ((OracleXAResource) this.xaResource).isTransLoose = this.isXAResourceTransLoose;
                    if (this.logicalHandle != null)
                    {
                        ((OracleXAResource) this.xaResource).setLogicalConnection(this.logicalHandle);
                    }
                }
            }
            catch (XAException)
            {
                // An XAException during creation leaves no resource, and the method returns null.
                // Other exceptions propagate.
                this.xaResource = null;
            }
            return this.xaResource;
        }

        [HideFromJava]
        public override void addStatementEventListener(StatementEventListener listener)
        {
            // This throws on every call, so no listener is ever registered.
            throw new java.lang.AbstractMethodError("oracle.jdbc.xa.OracleXAConnection.addStatementEventListener(Ljavax.sql.StatementEventListener;)V");
        }

        [HideFromJava]
        public override void removeStatementEventListener(StatementEventListener listener)
        {
            // Same as the add method: this throws on every call.
            throw new java.lang.AbstractMethodError("oracle.jdbc.xa.OracleXAConnection.removeStatementEventListener(Ljavax.sql.StatementEventListener;)V");
        }

        [HideFromJava]
        protected OracleXAConnection(SerializationInfo info, StreamingContext context) : base(info, context)
        {
        }
    }
}
