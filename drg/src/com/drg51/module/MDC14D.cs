/*
 * Holds the state for one MDC 14 grouping pass: innerProcess creates a fresh instance, initSdx
 * fills the secondary-diagnosis flags and indices, initProc fills the procedure flags, and
 * isDrg26529, path1, path2, path3 and path1drg then only read it. Each flag starts false and is
 * only ever set to true, so once set it stays set for that instance. AssignSdx and AssignProc copy
 * one half of the state from another instance and leave the other half alone.
 */
using com.drg5.model;
namespace com.drg51.module
{
    /// <summary>
    /// dodatkowe elementy dla algorytmu
    /// </summary>
    public class MDC14D : java.lang.Object
  {
    /// <summary>
    /// Paired with a 14D, 14E, 14G, 14H, 14K, 14L or 14J principal category, this flag sends the
    /// stay to error group 26529. With a 14B or 14C principal, it sends the stay to path1 instead.
    /// </summary>
    private bool sdxAx14BX;
    /// <summary>
    /// Set by the first 14CX secondary diagnosis. path1drg reads it to choose subgroup digit 2 or
    /// 3.
    /// </summary>
    private bool sdxAx14CX_1;
    /// <summary>
    /// Set only after sdxAx14CX_1, from a later secondary diagnosis.
    /// </summary>
    private bool sdxAx14CX_2;
    private bool sdxAx14DX;
    /// <summary>
    /// For a 14B principal without 14BX, this flag picks path2 over path3.
    /// </summary>
    private bool sdxAx14EX;
    private bool sdxAx14FX;
    /// <summary>
    /// The 14GX, 14HX and 14JX flags are read only by isDrg26529, which is why they have no index
    /// fields.
    /// </summary>
    private bool sdxAx14GX;
    private bool sdxAx14HX;
    private bool sdxAx14JX;
    /// <summary>
    /// A 14F principal with a 14PDX procedure gets subgroup 14121 instead of 14120 when this flag
    /// is set.
    /// </summary>
    private bool sdxAx14KX;
    /// <summary>
    /// True when any secondary diagnosis belongs to MDC 14, whatever its category.
    /// </summary>
    private bool sdxMdc14;
    /// <summary>
    /// Index fields are valid only while their matching flag is true; zero otherwise, which can
    /// also be a real index.
    /// </summary>
    private byte numSdxAx14BX;
    /// <summary>
    /// Filled together with sdxAx14CX_1 in initSdx. path1drg passes it to setSdxUsed when it marks
    /// the diagnosis as used.
    /// </summary>
    private byte numSdxAx14CX_1;
    private byte numSdxAx14CX_2;
    private byte numSdxAx14DX;
    private byte numSdxAx14EX;
    private byte numSdxAx14FX;
    private byte numSdxAx14KX;
    /// <summary>
    /// True when any procedure has a group above zero.
    /// </summary>
    private bool procOrp;
    /// <summary>
    /// In path1 this flag outranks every other procedure flag and gives group 1401. isDrg26529 also
    /// pairs it with the 14HX flags.
    /// </summary>
    private bool procAx14PBX;
    private bool procAx14PCX;
    /// <summary>
    /// Read in three places: path2 and path3 give 1404 when it is set, and a 14F principal goes to
    /// 1412 instead of 1453.
    /// </summary>
    private bool procAx14PDX;
    /// <summary>
    /// For 14H, 14K and 14L principals, this flag picks 1405, 1410 or 1411, but only when 14PFX is
    /// not set.
    /// </summary>
    private bool procAx14PEX;
    private bool procAx14PFX;
    private bool procAx14PGX;
    /// <summary>
    /// path1 checks this flag only after procOrp, so an OR procedure without 14PBX, 14PCX, 14PGX or
    /// 14PJX takes precedence over 1408.
    /// </summary>
    private bool procAx14PHX;
    private bool procAx14PJX;
    /// <summary>
    /// 99PCX and 99PDX together with a stay of 21 days or more pick the long-stay group.
    /// </summary>
    private bool procAx99PCX;
    /// <summary>
    /// If this flag is set without 99PCX and the stay is at least 21 days, the group is 1414.
    /// </summary>
    private bool procAx99PDX;

    /// <summary>
    /// Copies only the secondary-diagnosis flags and indices, leaving the procedure flags of this
    /// instance as they are.
    /// </summary>
    public void AssignSdx(MDC14D sdx)
    {
      // Each index is copied together with its flag, so an index still counts only while its flag
      // is true.
      sdxAx14BX = sdx.isSdxAx14BX();
      sdxAx14CX_1 = sdx.isSdxAx14CX_1();
      sdxAx14CX_2 = sdx.isSdxAx14CX_2();
      sdxAx14DX = sdx.isSdxAx14DX();
      sdxAx14EX = sdx.isSdxAx14EX();
      sdxAx14FX = sdx.isSdxAx14FX();
      sdxAx14GX = sdx.isSdxAx14GX();
      sdxAx14HX = sdx.isSdxAx14HX();
      sdxAx14JX = sdx.isSdxAx14JX();
      sdxAx14KX = sdx.isSdxAx14KX();
      sdxMdc14 = sdx.isSdxMdc14();
      numSdxAx14BX = sdx.getNumSdxAx14BX();
      numSdxAx14CX_1 = sdx.getNumSdxAx14CX_1();
      numSdxAx14CX_2 = sdx.getNumSdxAx14CX_2();
      numSdxAx14DX = sdx.getNumSdxAx14DX();
      numSdxAx14EX = sdx.getNumSdxAx14EX();
      numSdxAx14FX = sdx.getNumSdxAx14FX();
      numSdxAx14KX = sdx.getNumSdxAx14KX();
    }

    /// <summary>
    /// Copies only the procedure flags, leaving the secondary-diagnosis flags and indices
    /// untouched.
    /// </summary>
    public void AssignProc(MDC14D proc)
    {
      // procOrp is copied here as well, so path1 and path2 see the same OR decision as in the
      // source instance.
      procOrp = proc.isProcOrp();
      procAx14PBX = proc.isProcAx14PBX();
      procAx14PCX = proc.isProcAx14PCX();
      procAx14PDX = proc.isProcAx14PDX();
      procAx14PEX = proc.isProcAx14PEX();
      procAx14PFX = proc.isProcAx14PFX();
      procAx14PGX = proc.isProcAx14PGX();
      procAx14PHX = proc.isProcAx14PHX();
      procAx14PJX = proc.isProcAx14PJX();
      procAx99PCX = proc.isProcAx99PCX();
      procAx99PDX = proc.isProcAx99PDX();
    }

    public bool isProcOrp()
    {
      return procOrp;
    }

    /// <summary>
    /// initProc only ever passes true, and it sets this once any procedure has a group above zero.
    /// </summary>
    public void setProcOrp(bool procOrp)
    {
      this.procOrp = procOrp;
    }

    public bool isProcAx14PBX()
    {
      return procAx14PBX;
    }

    public void setProcAx14PBX(bool procAx14PBX)
    {
      this.procAx14PBX = procAx14PBX;
    }

    public bool isProcAx14PCX()
    {
      return procAx14PCX;
    }

    public void setProcAx14PCX(bool procAx14PCX)
    {
      this.procAx14PCX = procAx14PCX;
    }

    public bool isProcAx14PDX()
    {
      return procAx14PDX;
    }

    public void setProcAx14PDX(bool procAx14PDX)
    {
      this.procAx14PDX = procAx14PDX;
    }

    public bool isProcAx14PEX()
    {
      return procAx14PEX;
    }

    public void setProcAx14PEX(bool procAx14PEX)
    {
      this.procAx14PEX = procAx14PEX;
    }

    public bool isProcAx14PFX()
    {
      return procAx14PFX;
    }

    public void setProcAx14PFX(bool procAx14PFX)
    {
      this.procAx14PFX = procAx14PFX;
    }

    public bool isProcAx99PCX()
    {
      return procAx99PCX;
    }

    public void setProcAx99PCX(bool procAx99PCX)
    {
      this.procAx99PCX = procAx99PCX;
    }

    public bool isProcAx99PDX()
    {
      return procAx99PDX;
    }

    public void setProcAx99PDX(bool procAx99PDX)
    {
      this.procAx99PDX = procAx99PDX;
    }

    public bool isProcAx14PGX()
    {
      return procAx14PGX;
    }

    public void setProcAx14PGX(bool procAx14PGX)
    {
      this.procAx14PGX = procAx14PGX;
    }

    public bool isProcAx14PHX()
    {
      return procAx14PHX;
    }

    public void setProcAx14PHX(bool procAx14PHX)
    {
      this.procAx14PHX = procAx14PHX;
    }

    public bool isProcAx14PJX()
    {
      return procAx14PJX;
    }

    public void setProcAx14PJX(bool procAx14PJX)
    {
      this.procAx14PJX = procAx14PJX;
    }

    public bool isSdxAx14BX()
    {
      return sdxAx14BX;
    }

    public void setSdxAx14BX(bool sdxAx14BX)
    {
      this.sdxAx14BX = sdxAx14BX;
    }

    public bool isSdxAx14CX_1()
    {
      return sdxAx14CX_1;
    }

    public void setSdxAx14CX_1(bool sdxAx14CX_1)
    {
      this.sdxAx14CX_1 = sdxAx14CX_1;
    }

    public bool isSdxAx14CX_2()
    {
      return sdxAx14CX_2;
    }

    /// <summary>
    /// initSdx calls this only when sdxAx14CX_1 is already true, from a later diagnosis than the
    /// one that set slot one.
    /// </summary>
    public void setSdxAx14CX_2(bool sdxAx14CX_2)
    {
      this.sdxAx14CX_2 = sdxAx14CX_2;
    }

    public bool isSdxAx14DX()
    {
      return sdxAx14DX;
    }

    public void setSdxAx14DX(bool sdxAx14DX)
    {
      this.sdxAx14DX = sdxAx14DX;
    }

    public bool isSdxAx14EX()
    {
      return sdxAx14EX;
    }

    public void setSdxAx14EX(bool sdxAx14EX)
    {
      this.sdxAx14EX = sdxAx14EX;
    }

    public bool isSdxAx14FX()
    {
      return sdxAx14FX;
    }

    public void setSdxAx14FX(bool sdxAx14FX)
    {
      this.sdxAx14FX = sdxAx14FX;
    }

    public bool isSdxAx14KX()
    {
      return sdxAx14KX;
    }

    public void setSdxAx14KX(bool sdxAx14KX)
    {
      this.sdxAx14KX = sdxAx14KX;
    }

    public bool isSdxAx14GX()
    {
      return sdxAx14GX;
    }

    public void setSdxAx14GX(bool sdxAx14GX)
    {
      this.sdxAx14GX = sdxAx14GX;
    }

    public bool isSdxAx14HX()
    {
      return sdxAx14HX;
    }

    public void setSdxAx14HX(bool sdxAx14HX)
    {
      this.sdxAx14HX = sdxAx14HX;
    }

    public bool isSdxAx14JX()
    {
      return sdxAx14JX;
    }

    public void setSdxAx14JX(bool sdxAx14JX)
    {
      this.sdxAx14JX = sdxAx14JX;
    }

    public bool isSdxMdc14()
    {
      return sdxMdc14;
    }

    /// <summary>
    /// Set from an MDC field equal to "14", not from a category test. Any MDC 14 secondary, with
    /// any category, therefore counts toward the 14BX error rule.
    /// </summary>
    public void setSdxMdc14(bool sdxMdc14)
    {
      this.sdxMdc14 = sdxMdc14;
    }
    public byte getNumSdxAx14BX()
    {
      return numSdxAx14BX;
    }
    /// <summary>
    /// The value comes from getRealIndex narrowed to a byte, so a real index of 300 is stored as
    /// 44.
    /// </summary>
    public void setNumSdxAx14BX(byte numSdxAx14BX)
    {
      this.numSdxAx14BX = numSdxAx14BX;
    }
    public byte getNumSdxAx14CX_1()
    {
      return numSdxAx14CX_1;
    }
    public void setNumSdxAx14CX_1(byte numSdxAx14CX_1)
    {
      this.numSdxAx14CX_1 = numSdxAx14CX_1;
    }
    public byte getNumSdxAx14CX_2()
    {
      return numSdxAx14CX_2;
    }
    public void setNumSdxAx14CX_2(byte numSdxAx14CX_2)
    {
      this.numSdxAx14CX_2 = numSdxAx14CX_2;
    }
    public byte getNumSdxAx14DX()
    {
      return numSdxAx14DX;
    }
    public void setNumSdxAx14DX(byte numSdxAx14DX)
    {
      this.numSdxAx14DX = numSdxAx14DX;
    }
    public byte getNumSdxAx14EX()
    {
      return numSdxAx14EX;
    }
    public void setNumSdxAx14EX(byte numSdxAx14EX)
    {
      this.numSdxAx14EX = numSdxAx14EX;
    }
    public byte getNumSdxAx14FX()
    {
      return numSdxAx14FX;
    }
    public void setNumSdxAx14FX(byte numSdxAx14FX)
    {
      this.numSdxAx14FX = numSdxAx14FX;
    }
    public byte getNumSdxAx14KX()
    {
      return numSdxAx14KX;
    }
    public void setNumSdxAx14KX(byte numSdxAx14KX)
    {
      // Like every setter here, it only assigns and does not update the matching flag, so callers
      // must set that flag themselves.
      this.numSdxAx14KX = numSdxAx14KX;
    }
  }
}
