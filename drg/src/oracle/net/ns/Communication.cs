/*
 * Declares the client connection operations: connect with an address string and
 * java.util.Properties, disconnect, break, interrupt, reset and abort, access to the connection's
 * byte streams, a session key setter, and int-keyed option reads and writes. Implementations hold
 * the connection state, and the interface itself fixes no call order. Every operation declares
 * NetException for the Java view, and most also declare IOException.
 */
namespace oracle.net.ns
{
    /*
     * SQLNET CLIENT SIDE COMMUNICATION INTERFACE
     */
    
    [global::IKVM.Attributes.SourceFileAttribute(null)]
    public interface Communication
    {
        /// <summary>
        /// Under IKVM, ThrowsAttribute only informs Java callers; C# code calling these methods is
        /// not forced to catch IOException or NetException.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
            "oracle.net.ns.NetException",
        })]
        void disconnect();
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
            "oracle.net.ns.NetException",
        })]
        void sendBreak();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
            "oracle.net.ns.NetException",
        })]
        void sendInterrupt();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
            "oracle.net.ns.NetException",
        })]
        void connect(string address, global::java.util.Properties properties);

        /// <summary>
        /// abort lists the same two exceptions as disconnect, in the opposite order, which makes no
        /// difference to callers.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "oracle.net.ns.NetException",
            "java.io.IOException",
        })]
        void abort();

        /// <summary>
        /// The two stream getters declare NetException but not IOException, unlike the operations
        /// above.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "oracle.net.ns.NetException",
        })]
        global::java.io.InputStream getInputStream();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "oracle.net.ns.NetException",
        })]
        global::java.io.OutputStream getOutputStream();

        // send reset
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
            "oracle.net.ns.NetException",
        })]
        void sendReset();

        // Set the o3 logon session key.
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "oracle.net.ns.NetException",
            "oracle.net.ns.NetException",
        })]
        void setO3logSessionKey(byte[] sessionKey);
    
        //  Write a value for a user specified field
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
        "oracle.net.ns.NetException",
        "java.io.IOException",
        })]
        void setOption(int option, object value);
    
        //  Read a value for a user specified field
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
        "oracle.net.ns.NetException",
        "java.io.IOException",
        })]
        object getOption(int option);
    }
}
