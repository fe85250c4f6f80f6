/*
 * Declares the database-side operations on an oracle.sql.BFILE, each taking the BFILE as its first
 * argument: length and position lookups, byte reads, name and directory alias queries, two
 * separate open, close and is-open families, and factories for an InputStream, a conversion
 * InputStream and a conversion Reader. All sixteen methods declare SQLException for the Java view.
 */
namespace oracle.sql
{
    public interface BfileDBAccess
    {

        /// <summary>
        /// length and both position overloads return long, so they can return values above
        /// 2,147,483,647 without overflow.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        long length(global::oracle.sql.BFILE bfile);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        long position(global::oracle.sql.BFILE bfile, byte[] barr, long l);

        /// <summary>
        /// position takes either a byte array or a second BFILE, with a long as the last argument
        /// in both overloads.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        long position(global::oracle.sql.BFILE bfile1, global::oracle.sql.BFILE bfile2, long l);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        int getBytes(global::oracle.sql.BFILE bfile, long l, int i, byte[] barr);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        string getName(global::oracle.sql.BFILE bfile);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        string getDirAlias(global::oracle.sql.BFILE bfile);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void openFile(global::oracle.sql.BFILE bfile);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        bool isFileOpen(global::oracle.sql.BFILE bfile);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        bool fileExists(global::oracle.sql.BFILE bfile);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void closeFile(global::oracle.sql.BFILE bfile);

        /// <summary>
        /// openFile, closeFile and isFileOpen form one family, and open(bfile, int), close and
        /// isOpen form another; the interface does not tie them together, so an implementation
        /// decides how they relate.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void open(global::oracle.sql.BFILE bfile, int i);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void close(global::oracle.sql.BFILE bfile);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        bool isOpen(global::oracle.sql.BFILE bfile);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        global::java.io.InputStream newInputStream(global::oracle.sql.BFILE bfile, int i, long l);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        global::java.io.InputStream newConversionInputStream(global::oracle.sql.BFILE bfile, int i);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        global::java.io.Reader newConversionReader(global::oracle.sql.BFILE bfile, int i);
    }
}
