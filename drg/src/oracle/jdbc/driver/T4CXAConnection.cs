/*
 * Connection wrapper that produces a T4CXAResource for its connection, creating it on the first
 * request and reusing it afterwards. The constructor requires a T4CConnection. getXAResource
 * passes that connection to the resource, along with the base class's transaction-looseness
 * setting and any logical handle.
 */
namespace oracle.jdbc.driver
{
    using IKVM.Attributes;
    using IKVM.Runtime;
    using java.sql;
    using javax.transaction.xa;
    using oracle.jdbc.xa;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.Serialization;

    [Serializable]
    public partial class T4CXAConnection : oracle.jdbc.xa.client.OracleXAConnection
    {
        [MethodImpl(MethodImplOptions.NoInlining)]
        public T4CXAConnection(Connection connection) : base(connection)
        {
            // The cast throws unless the connection is a T4CConnection.
            this.physicalConnection = (T4CConnection) connection;
            this.xaResource = null;
        }

        /// <summary>
        /// This is synchronized, so concurrent callers cannot create two resources.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
        public override XAResource getXAResource()
        {
            try
            {
                if (this.xaResource == null)
                {
                    T4CXAResource.ede();
                    this.xaResource = new T4CXAResource(this.physicalConnection, this, this.isXAResourceTransLoose);
                    if (this.logicalHandle != null)
                    {
                        ((OracleXAResource) this.xaResource).setLogicalConnection(this.logicalHandle);
                    }
                }
            }
            catch (Exception exception)
            {
                // An exception that maps to java.lang.Exception resets the resource, and the
                // method returns null. Any other exception is rethrown unchanged.
                if (ByteCodeHelper.MapException<java.lang.Exception>(exception, ByteCodeHelper.MapFlags.Unused) == null)
                {
                    throw;
                }
                this.xaResource = null;
            }
            return this.xaResource;
        }

        [HideFromJava]
        protected T4CXAConnection(SerializationInfo info, StreamingContext context) : base(info, context)
        {
        }
    }
}
