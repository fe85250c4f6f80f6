/*
 * Declares seven parameterless methods: one returns a byte, two return byte arrays and four return
 * nothing.
 */
namespace oracle.net.@aso
{
    [global::IKVM.Attributes.SourceFileAttribute("C09")]
    public interface C09
    {
        byte a();
        void b();
        byte[] c();
        void d();
        void e();
        void f();
        byte[] g();
    }
}
