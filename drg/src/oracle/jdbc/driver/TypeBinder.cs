/*
 * Binders for named object types that set a statement's null indicators or copy bound values
 * between parameter slots, plus a growable store of attribute/value pairs. NamedTypeBinder gets
 * its type code and width from init and hands out one shared copying binder taken from
 * OraclePreparedStatementReadOnly. NamedTypeCopyingBinder runs the same init, so both report the
 * same type and width. The base bind writes only an indicator, and NamedTypeNullBinder always
 * writes the null indicator.
 */
namespace oracle.jdbc.driver {
    
    
    #line 7062 "oracle.jdbc.driver.TypeBinder"
    [global::IKVM.Attributes.SourceFileAttribute("OraclePreparedStatement.java")]
    internal abstract class TypeBinder : oracle.jdbc.driver.Binder {
        
        /// <summary>
        /// Same width that init assigns to bytelen; init writes the literal 24, so the two must
        /// change together.
        /// </summary>
        public const int BYTELEN = 24;
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(16904)]
        internal TypeBinder() {
        }
        
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                208, 65, 164, 106, 132, 99, 136, 102})]
        internal override void bind(oracle.jdbc.driver.OraclePreparedStatement ps, int nRow, int offset, int nColumn, byte[] buf, char[] charBuf, short[] indicators, int requiredBytes, int maxLength, int maxBytes, int charbytes, int bytelen, int bOff, bool delta) {
            byte[][] parmBytes = ps.parameterDatum[nColumn];
            // A null entry means no object was bound for this row, and -1 at bOff marks the column
            // null. The indicator is indexed by bOff, not by nRow, so the caller decides the
            // indicator layout.
            if ((parmBytes[nRow] == null)) {
                indicators[bOff] = -1;
            }
            else {
                // Any stored datum, whatever its content, gives indicator 0.
                indicators[bOff] = 0;
            }
        }
    }
    
    #line 7090 "oracle.jdbc.driver.NamedTypeBinder"
    [global::IKVM.Attributes.SourceFileAttribute("OraclePreparedStatement.java")]
    internal class NamedTypeBinder : oracle.jdbc.driver.TypeBinder {
        
        internal oracle.jdbc.driver.Binder theNamedTypeCopyingBinder;
        
        /// <summary>
        /// Sets type code 109 and width 24 on any Binder, so a row bound by value and a row copied
        /// from it carry identical type and width.
        /// </summary>
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                208, 65, 219, 104, 104})]
        internal static void init(oracle.jdbc.driver.Binder b) {
            b.type = 109;
            b.bytelen = 24;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                208, 65, 213, 232, 59, 235, 70, 102})]
        internal NamedTypeBinder() {
            // The copying binder is read from the static field when the instance is built, so each
            // instance shares that one object.
            this.theNamedTypeCopyingBinder = oracle.jdbc.driver.OraclePreparedStatementReadOnly.theStaticNamedTypeCopyingBinder;
            NamedTypeBinder.init(this);
        }
        
        internal override oracle.jdbc.driver.Binder copyingBinder() {
            return this.theNamedTypeCopyingBinder;
        }
    }
    
    #line 7111 "oracle.jdbc.driver.TypeCopyingBinder"
    /// <summary>
    /// Instead of converting a new value, these binders copy an already bound type value into the
    /// current slot. copyingBinder returns the binder itself, since copying a copy is the same
    /// operation.
    /// </summary>
    [global::IKVM.Attributes.SourceFileAttribute("OraclePreparedStatement.java")]
    internal abstract class TypeCopyingBinder : oracle.jdbc.driver.Binder {
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(16929)]
        internal TypeCopyingBinder() {
        }
        
        internal override oracle.jdbc.driver.Binder copyingBinder() {
            return this;
        }
        
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                208, 65, 188, 131, 146, 244, 69, 150, 182})]
        internal override void bind(oracle.jdbc.driver.OraclePreparedStatement ps, int nRow, int offset, int nColumn, byte[] buf, char[] charBuf, short[] indicators, int requiredBytes, int maxLength, int maxBytes, int charbytes, int bytelen, int bOff, bool delta) {
            // Slot 0 has no earlier slot to copy from, so its datum and otype come from the
            // statement's last bound type bytes and otypes for this row.
            if ((offset == 0)) {
                ps.parameterDatum[0][nRow] = ps.lastBoundTypeBytes[nRow];
                ps.parameterOtype[0][nRow] = ps.lastBoundTypeOtypes[nRow];
            }
            else {
                // Other offsets copy from slot offset-1 of the same row, so slots must be filled
                // in increasing order. For example, offset 3 and row 2 take parameterDatum[2][2]
                // and parameterOtype[2][2]. No indicator is written here.
                ps.parameterDatum[offset][nRow] = ps.parameterDatum[(offset - 1)][nRow];
                ps.parameterOtype[offset][nRow] = ps.parameterOtype[(offset - 1)][nRow];
            }
        }
    }
    
    #line 7132 "oracle.jdbc.driver.NamedTypeCopyingBinder"
    [global::IKVM.Attributes.SourceFileAttribute("OraclePreparedStatement.java")]
    [global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Super)]
    internal sealed class NamedTypeCopyingBinder : oracle.jdbc.driver.TypeCopyingBinder {
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                208, 65, 233, 104, 102})]
        internal NamedTypeCopyingBinder() {
            oracle.jdbc.driver.NamedTypeBinder.init(this);
        }
    }
    
    #line 7152 "oracle.jdbc.driver.NamedTypeNullBinder"
    /// <summary>
    /// bind writes -1 at bOff without looking at parameterDatum. copyingBinder returns this
    /// instance rather than a shared copying binder, so a copied null row stays null instead of
    /// picking up a stored datum.
    /// </summary>
    [global::IKVM.Attributes.SourceFileAttribute("OraclePreparedStatement.java")]
    [global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Super)]
    internal sealed class NamedTypeNullBinder : oracle.jdbc.driver.NamedTypeBinder {
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                208, 65, 243, 102})]
        internal NamedTypeNullBinder() {
        }
        
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                208, 65, 252, 102})]
        internal override void bind(oracle.jdbc.driver.OraclePreparedStatement ps, int nRow, int offset, int nColumn, byte[] buf, char[] charBuf, short[] indicators, int requiredBytes, int maxLength, int maxBytes, int charbytes, int bytelen, int bOff, bool delta) {
            indicators[bOff] = -1;
        }
        
        internal override oracle.jdbc.driver.Binder copyingBinder() {
            return this;
        }
    }
    
    #line 7205 "oracle.jdbc.driver.Namespace"
    /// <summary>
    /// keys[i] pairs with values[i] for i from 0 to nbPairs-1, and nbPairs is also the index the
    /// next setAttribute writes to.
    /// </summary>
    [global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Super)]
    internal sealed class Namespace : object {
        
        internal const int ATTRIBUTE_MAX_LENGTH = 30;
        
        internal const int VALUE_MAX_LENGTH = 4000;
        
        internal string name;
        
        internal bool dxs;
        
        internal string[] keys;
        
        internal string[] values;
        
        internal int nbPairs;
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                159, 190, 104, 99, 139, 103, 103, 103, 108, 108})]
        internal Namespace(string name) {
            // A null name raises NullPointerException, while an empty name is accepted.
            if ((name == null)) {
                throw new java.lang.NullPointerException();
            }
            this.name = name;
            this.dxs = false;
            this.nbPairs = 0;
            this.keys = new string[5];
            this.values = new string[5];
        }
        
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                11, 135, 139, 105, 233, 61, 230, 69, 103})]
        internal void clear() {
            // Marks the namespace as cleared, then nulls only the used slots. The arrays keep the
            // capacity earlier growth reached, and writing starts again at index 0.
            this.dxs = true;
            {
                int i = 0;
                for (; i < this.nbPairs; i += 1) {
                    this.keys[i] = null;
                    this.values[i] = null;
                }
            }
            this.nbPairs = 0;
        }
        
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
                23, 115, 139, 143, 111, 111, 117, 117, 103, 135, 110, 110, 110})]
        internal void setAttribute(string attribute, string value) {
            // A null attribute, a null value or an empty attribute raises NullPointerException; an
            // empty value is allowed. Keys are not checked for duplicates, so setting one key
            // twice stores two pairs.
            if (((attribute == null) 
                        || (value == null)) 
                        || global::java.lang.String.instancehelper_equals(attribute, "")) {
                throw new java.lang.NullPointerException();
            }
            // Grows by doubling when full: with five pairs stored, the sixth call allocates arrays
            // of 10, copies the five pairs and writes at index 5. Both new arrays are sized from
            // keys.Length, so they stay the same length.
            if ((this.nbPairs == this.keys.Length)) {
                string[] newKeys = new string[(this.keys.Length * 2)];
                string[] newValues = new string[(this.keys.Length * 2)];
                global::IKVM.Runtime.ByteCodeHelper.arraycopy_fast(((global::System.Array)(this.keys)), 0, ((global::System.Array)(newKeys)), 0, this.keys.Length);
                global::IKVM.Runtime.ByteCodeHelper.arraycopy_fast(((global::System.Array)(this.values)), 0, ((global::System.Array)(newValues)), 0, this.values.Length);
                this.keys = newKeys;
                this.values = newValues;
            }
            this.keys[this.nbPairs] = attribute;
            this.values[this.nbPairs] = value;
            this.nbPairs = (this.nbPairs + 1);
        }
    }
}
