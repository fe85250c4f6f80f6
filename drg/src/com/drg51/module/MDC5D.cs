/*
 * Records, for one case, which procedure codes and attributes occur among its procedures, and
 * which secondary diagnosis is chosen for attributes 5CX and 5DX, so the grouping rules in MDC5
 * can test them as plain flags. initSdx and initProc fill a fresh instance before innerProcess
 * reads any field. The shown callers pass only true to the flag setters, so a flag never returns
 * to false within one case. For each secondary attribute, a flag, a byte index and a CC value are
 * written together in initSdx.
 */
using System;
using IKVM.Attributes;

namespace com.drg51.module
{
    
    [IKVM.Attributes.SourceFileAttribute("MDC5.java")]
    [IKVM.Attributes.ModifiersAttribute((IKVM.Attributes.Modifiers)32)]
    internal sealed class MDC5D : java.lang.Object
    {
        /// <summary>
        /// initSdx accepts a 5CX diagnosis only when its CC is strictly greater than this value, so
        /// after the scan this holds the highest such CC, or -1 if none matched.
        /// </summary>
        public int getNumSdxCc5CX()
        {
            return numSdxCc5CX;
        }
        
        /// <summary>
        /// Set to true in the same step that stores the index and CC. Once true, the 5A stage can
        /// give 0550 or 0552 and mark that diagnosis as used.
        /// </summary>
        public void setSdxAx5CX(bool value)
        {
            sdxAx5CX = value;
        }
        
        /// <summary>
        /// The round trip through sbyte and int keeps the same 8 bits, so the byte is stored
        /// unchanged. For example, 255 stays 255.
        /// </summary>
        public void setNumSdxAx5CX(byte value)
        {
            int index = (sbyte)value;
            numSdxAx5CX = (byte)index;
        }
        
        public void setNumSdxCc5CX(int value)
        {
            numSdxCc5CX = value;
        }
        
        /// <summary>
        /// Works like the 5CX counterpart: strict comparison, so on a tie the earlier diagnosis
        /// keeps its place.
        /// </summary>
        public int getNumSdxCc5DX()
        {
            return numSdxCc5DX;
        }
        
        public void setSdxAx5DX(bool value)
        {
            sdxAx5DX = value;
        }
        
        /// <summary>
        /// The index stored here is passed to setSdxUsed after the procedure loop, but only when
        /// the case ends on 0521 and the principal lacks 5DX.
        /// </summary>
        public void setNumSdxAx5DX(byte value)
        {
            int index = (sbyte)value;
            numSdxAx5DX = (byte)index;
        }
        
        public void setNumSdxCc5DX(int value)
        {
            numSdxCc5DX = value;
        }
        
        /// <summary>
        /// True if any procedure code matched 5PK. In the 5A stage, which tests 5PEX first, it
        /// gives 0510 with rank 5.
        /// </summary>
        public bool isProcPdc5PK()
        {
            return procPdc5PK;
        }
        
        public void setProcPdc5PK(bool value)
        {
            procPdc5PK = value;
        }
        
        /// <summary>
        /// Read in the 5PC branch, where it selects 0504 when 5PCX is absent.
        /// </summary>
        public bool isProcPdc5PT()
        {
            return procPdc5PT;
        }
        
        public void setProcPdc5PT(bool value)
        {
            procPdc5PT = value;
        }
        
        /// <summary>
        /// Splits 0532 from 0533 for procedure code 5PV, and 0501 from 0502 for code 5PA.
        /// </summary>
        public bool isProcAx5PBX()
        {
            return procAx5PBX;
        }
        
        public void setProcAx5PBX(bool value)
        {
            procAx5PBX = value;
        }
        
        /// <summary>
        /// Chooses 0525 over 0526 in the 5A stage, and 0503 in the 5PC procedure branch.
        /// </summary>
        public bool isProcAx5PCX()
        {
            return procAx5PCX;
        }
        
        public void setProcAx5PCX(bool value)
        {
            procAx5PCX = value;
        }
        
        /// <summary>
        /// Splits 0527/0528 and 0529/0530 in the 5A stage, and 0523/0524 for procedure code 5PG.
        /// </summary>
        public bool isProcAx5PDX()
        {
            return procAx5PDX;
        }
        
        public void setProcAx5PDX(bool value)
        {
            procAx5PDX = value;
        }
        
        public bool isProcAx5PEX()
        {
            return procAx5PEX;
        }
        
        public void setProcAx5PEX(bool value)
        {
            procAx5PEX = value;
        }
        
        public bool isProcAx5PFX()
        {
            return procAx5PFX;
        }
        
        public void setProcAx5PFX(bool value)
        {
            procAx5PFX = value;
        }
        
        public bool isProcAx5PGX()
        {
            return procAx5PGX;
        }
        
        public void setProcAx5PGX(bool value)
        {
            procAx5PGX = value;
        }
        
        public bool isProcAx5PHX()
        {
            return procAx5PHX;
        }
        
        public void setProcAx5PHX(bool value)
        {
            procAx5PHX = value;
        }
        
        /// <summary>
        /// Read only in the 5PS branch, where it gives 0531 instead of 0515.
        /// </summary>
        public bool isProcAx5PJX()
        {
            return procAx5PJX;
        }
        
        public void setProcAx5PJX(bool value)
        {
            procAx5PJX = value;
        }
        
        public bool isProcAx99PBX()
        {
            return procAx99PBX;
        }
        
        public void setProcAx99PBX(bool value)
        {
            procAx99PBX = value;
        }
        
        /// <summary>
        /// Inside the long-stay stage it picks 0534 with rank 1, and its absence picks 0535.
        /// </summary>
        public bool isProcAx99PCX()
        {
            return procAx99PCX;
        }
        
        public void setProcAx99PCX(bool value)
        {
            procAx99PCX = value;
        }
        
        /// <summary>
        /// Together with a stay of 21 days or more, this gates the first, long-stay stage.
        /// </summary>
        public bool isProcAx99PDX()
        {
            return procAx99PDX;
        }
        
        public void setProcAx99PDX(bool value)
        {
            procAx99PDX = value;
        }
        
        public bool isProcAx99PEX()
        {
            return procAx99PEX;
        }
        
        public void setProcAx99PEX(bool value)
        {
            procAx99PEX = value;
        }
        
        public bool isProcAx99PFX()
        {
            return procAx99PFX;
        }
        
        public void setProcAx99PFX(bool value)
        {
            procAx99PFX = value;
        }
        
        /// <summary>
        /// All flags start as false so that a case with no diagnoses or procedures matches none of
        /// the attribute rules.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [IKVM.Attributes.LineNumberTableAttribute(new byte[] { 159, 155, 104, 103, 103, 103, 103, 103, 103, 103, 
        103, 103, 103, 103, 103, 103, 103, 135, 103, 103, 103, 103, 103, 231, 42 })]
        internal MDC5D()
        {
            procPdc5PK = false;
            procPdc5PT = false;
            procAx5PBX = false;
            procAx5PCX = false;
            procAx5PDX = false;
            procAx5PEX = false;
            procAx5PFX = false;
            procAx5PGX = false;
            procAx5PHX = false;
            procAx5PJX = false;
            procAx99PBX = false;
            procAx99PCX = false;
            procAx99PDX = false;
            procAx99PEX = false;
            procAx99PFX = false;
            sdxAx5CX = false;
            sdxAx5DX = false;
            // 255, stored as the byte form of -1, marks that no secondary diagnosis has been
            // chosen yet. It is replaced only together with setting the matching flag to true.
            numSdxAx5CX = unchecked((byte)-1);
            // -1 lies below any real CC value, so the first matching diagnosis is always accepted,
            // even one with CC 0.
            numSdxCc5CX = -1;
            numSdxAx5DX = unchecked((byte)-1);
            numSdxCc5DX = -1;
        }
        
        /// <summary>
        /// True once at least one secondary diagnosis carries attribute 5CX, whatever its CC.
        /// </summary>
        public bool isSdxAx5CX()
        {
            return sdxAx5CX;
        }
        
        /// <summary>
        /// Returns the stored byte unchanged. The value is meaningful only when isSdxAx5CX() is
        /// true; otherwise it is 255.
        /// </summary>
        public byte getNumSdxAx5CX()
        {
            int index = (sbyte)numSdxAx5CX;
            return (byte)index;
        }
        
        /// <summary>
        /// In the 5PT branch, either this flag or 5DX on the principal diagnosis leads to 0521.
        /// </summary>
        public bool isSdxAx5DX()
        {
            return sdxAx5DX;
        }
        
        /// <summary>
        /// Returns the stored byte unchanged. The value is meaningful only when isSdxAx5DX() is
        /// true; otherwise it is 255.
        /// </summary>
        public byte getNumSdxAx5DX()
        {
            int index = (sbyte)numSdxAx5DX;
            return (byte)index;
        }
        
        /// <summary>
        /// initProc sets the procPdc flags from a procedure's code and the procAx flags from its
        /// attribute.
        /// </summary>
        bool procPdc5PK;
        bool procPdc5PT;
        bool procAx5PBX;
        bool procAx5PCX;
        bool procAx5PDX;
        bool procAx5PEX;
        bool procAx5PFX;
        bool procAx5PGX;
        bool procAx5PHX;
        bool procAx5PJX;
        bool procAx99PBX;
        bool procAx99PCX;
        bool procAx99PDX;
        bool procAx99PEX;
        bool procAx99PFX;
        /// <summary>
        /// Set only by initSdx, from the secondary diagnoses.
        /// </summary>
        bool sdxAx5CX;
        bool sdxAx5DX;
        /// <summary>
        /// Only the low 8 bits of the diagnosis's real index are kept here, so an index of 300
        /// reads back as 44.
        /// </summary>
        byte numSdxAx5CX;
        int numSdxCc5CX;
        byte numSdxAx5DX;
        int numSdxCc5DX;
    }
}
