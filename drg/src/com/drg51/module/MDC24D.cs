/*
 * Carries three booleans recording which procedure axis markers MDC24.initProc found on a record.
 * All start false, and MDC24 reads them to choose the length-of-stay and site-based codes.
 */
namespace com.drg51.module {
    using System.Runtime.CompilerServices;
    using IKVM.Attributes;
    using IKVM.Runtime;
    using com.drg5.model;
    
    
    [SourceFile("MDC24.java")]
    [Modifiers(Modifiers.Super)]
    internal sealed class MDC24D : java.lang.Object {
        
        /// <summary>
        /// Read by the site-based coding as the test that yields 2417.
        /// </summary>
        private bool procAx24PBX;
        
        private bool procAx99PCX;
        
        /// <summary>
        /// Together with a stay of 21 days or more, this selects 2415 or 2416, depending on
        /// procAx99PCX.
        /// </summary>
        private bool procAx99PDX;
        
        public bool isProcAx24PBX() {
            return procAx24PBX;
        }
        
        public void setProcAx24PBX(bool value) {
            procAx24PBX = value;
        }
        
        public bool isProcAx99PCX() {
            return procAx99PCX;
        }
        
        public void setProcAx99PCX(bool value) {
            procAx99PCX = value;
        }
        
        public bool isProcAx99PDX() {
            return procAx99PDX;
        }
        
        public void setProcAx99PDX(bool value) {
            procAx99PDX = value;
        }
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                159, 153, 104, 103, 103, 231, 61})]
        internal MDC24D() {
            procAx24PBX = false;
            procAx99PCX = false;
            procAx99PDX = false;
        }
    }
}
