/*
 * Declares six methods, three of which take two byte arrays, with no checked exceptions recorded
 * for the Java view.
 */
namespace oracle.net.@aso
{
    [global::IKVM.Attributes.SourceFileAttribute("C08")]
    public interface C08
    {
        bool compare(byte[] first, byte[] second);
        void renew();
        int takeSessionKey(byte[] first, byte[] second);
        byte[] compute(byte[] data, int count);
        int size();
        void init(byte[] first, byte[] second);
    }
}
