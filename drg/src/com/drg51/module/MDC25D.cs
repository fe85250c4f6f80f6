/*
 * Holds two booleans, procAx99PCX and procAx99PDX, in the same pattern as MDC24D but without the
 * 24PBX flag. Both start false and change only through their setters.
 */
namespace com.drg51.module {
    using System.Runtime.CompilerServices;
    using IKVM.Attributes;
    using IKVM.Runtime;
    using com.drg5.model;
    
    
    [SourceFile("MDC25.java")]
    [Modifiers(Modifiers.Super)]
    internal sealed class MDC25D : java.lang.Object {
        
        private bool procAx99PCX;
        
        private bool procAx99PDX;
        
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
        
        /// <summary>
        /// Sets both flags to false explicitly, the same values a new bool field would already
        /// hold.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                159, 153, 104, 103, 7})]
        internal MDC25D() {
            procAx99PCX = false;
            procAx99PDX = false;
        }
    }
}
