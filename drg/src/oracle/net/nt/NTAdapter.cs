namespace oracle.net.nt
{
    /// <summary>
    /// NTAdapter provides the interface between the NL/NS interface and the lower NT layers.
    /// This is the primary insulation against changes in the transport mechanisms.
    /// 
    /// </summary>
    [global::IKVM.Attributes.SourceFileAttribute(null)]
    public interface NTAdapter
    {
        /// <summary>
        /// Initiates an orderly and negotiated break with the connection partners,
        /// and possibly initiates circuit restoration.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
        })]
        void disconnect();

        /// <summary>
        /// Sets options on the connection.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
            "oracle.net.ns.NetException",
        })]
        void setOption(int i, object o);

        /// <summary>
        /// Reads options on the connection.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
            "oracle.net.ns.NetException",
        })]
        object getOption(int i);
    
        /// <summary>
        /// Returns an InputStream for the connection.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
        })]
        global::java.io.InputStream getInputStream();
    
        /// <summary>
        /// Returns an OutputStream for the connection.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
        })]
        global::java.io.OutputStream getOutputStream();
    
        /// <summary>
        /// Attempts to break the connection.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
            "oracle.net.ns.NetException",
        })]
        void abort();
    
        /// <summary>
        /// Connects to the server.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.io.IOException",
        })]
        void connect();
    }
}
