/*
 * Declares one method that maps an int and a string to a string.
 */
namespace oracle.net.ns
{
    [global::IKVM.Attributes.SourceFileAttribute(null)]
    public interface Message
    {
        string getMessage(int number, string text);
    }
}
