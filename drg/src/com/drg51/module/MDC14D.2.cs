/*
 * Holds per-record state with no logic of its own: eleven proc flags, eleven sdx flags and seven
 * sbyte position fields. Each field is read and written through its own accessor. Flags start
 * false and positions start at -1. Setting a flag never touches its matching position, so a caller
 * that records a match has to call both setters.
 */
using System;
using com.drg5.model.util;
using com.drg5.model;

namespace com.drg51.module
{
	#region MDC14D
	sealed class MDC14D : java.lang.Object //MDC14D = Module DATA
	{
		/// <summary>
		/// Each proc flag is a standalone bool with no position field, and only the constructor
		/// resets it. An instance therefore reflects every value set on it since creation.
		/// </summary>
		private bool procAx14PBX;
		private bool procAx14PCX;
		private bool procAx14PDX;
		private bool procAx14PEX;
		private bool procAx14PFX;
		private bool procAx14PGX;
		private bool procAx14PHX;
		private bool procAx14PJX;
		private bool procOrp;
		private bool procAx99PCX;
		private bool procAx99PDX;
		/// <summary>
		/// Only seven of these sdx flags have a num field below: BX, CX_1, CX_2, DX, EX, FX and KX.
		/// GX, JX, HX and Mdc14 carry the flag alone.
		/// </summary>
		private bool sdxAx14BX;
		private bool sdxAx14CX_1;
		private bool sdxAx14CX_2;
		private bool sdxAx14DX;
		private bool sdxAx14EX;
		private bool sdxAx14FX;
		private bool sdxAx14KX;
		private bool sdxAx14GX;
		private bool sdxAx14JX;
		private bool sdxAx14HX;
		private bool sdxMdc14;
		/// <summary>
		/// Positions are stored as sbyte, so they hold values from -128 to 127. The constructor's
		/// -1 marks a position that has not been set.
		/// </summary>
		private sbyte numSdxAx14BX;
		private sbyte numSdxAx14CX_1;
		private sbyte numSdxAx14CX_2;
		private sbyte numSdxAx14DX;
		private sbyte numSdxAx14EX;
		private sbyte numSdxAx14FX;
		private sbyte numSdxAx14KX;
		/// <summary>
		/// Every accessor here reads or writes exactly one field with no check. Any combination of
		/// flag and position values can therefore be stored, including a true flag with position
		/// -1.
		/// </summary>
		internal bool isSdxAx14BX()
		{
			return this.sdxAx14BX;
		}
		
		internal  void setSdxAx14BX(bool value)
		{
			this.sdxAx14BX = value;
		}
		
		/// <summary>
		/// The value goes to int and back to sbyte unchanged, since every sbyte fits in an int. For
		/// example, 5 is stored as 5 and -1 as -1. The other setNum methods work the same way.
		/// </summary>
		internal  void  setNumSdxAx14BX(sbyte value)
		{
			int index = value;
			this.numSdxAx14BX = (sbyte) index;
		}
		
		internal bool isSdxAx14CX_1()
		{
			return this.sdxAx14CX_1;
		}
		
		internal bool isSdxAx14CX_2()
		{
			return this.sdxAx14CX_2;
		}
		
		internal  void setSdxAx14CX_2(bool value)
		{
			this.sdxAx14CX_2 = value;
		}
		
		internal  void  setNumSdxAx14CX_2(sbyte value)
		{
			int index = value;
			this.numSdxAx14CX_2 = (sbyte) index;
		}
		
		/// <summary>
		/// The CX_1 and CX_2 pairs are independent. Setting one flag or position leaves the other
		/// pair unchanged.
		/// </summary>
		internal  void setSdxAx14CX_1(bool value)
		{
			this.sdxAx14CX_1 = value;
		}
		
		internal  void  setNumSdxAx14CX_1(sbyte value)
		{
			int index = value;
			this.numSdxAx14CX_1 = (sbyte) index;
		}
		
		internal bool isSdxAx14DX()
		{
			return this.sdxAx14DX;
		}
		
		internal  void setSdxAx14DX(bool value)
		{
			this.sdxAx14DX = value;
		}
		
		internal  void  setNumSdxAx14DX(sbyte value)
		{
			int index = value;
			this.numSdxAx14DX = (sbyte) index;
		}
		
		internal bool isSdxAx14EX()
		{
			return this.sdxAx14EX;
		}
		
		internal  void setSdxAx14EX(bool value)
		{
			this.sdxAx14EX = value;
		}
		
		internal  void  setNumSdxAx14EX(sbyte value)
		{
			int index = value;
			this.numSdxAx14EX = (sbyte) index;
		}
		
		internal bool isSdxAx14FX()
		{
			return this.sdxAx14FX;
		}
		
		internal  void setSdxAx14FX(bool value)
		{
			this.sdxAx14FX = value;
		}
		
		internal  void  setNumSdxAx14FX(sbyte value)
		{
			int index = value;
			this.numSdxAx14FX = (sbyte) index;
		}
		
		internal bool isSdxAx14KX()
		{
			return this.sdxAx14KX;
		}
		
		internal  void setSdxAx14KX(bool value)
		{
			this.sdxAx14KX = value;
		}
		
		internal  void  setNumSdxAx14KX(sbyte value)
		{
			int index = value;
			this.numSdxAx14KX = (sbyte) index;
		}
		
		internal bool isSdxAx14GX()
		{
			return this.sdxAx14GX;
		}
		
		internal  void setSdxAx14GX(bool value)
		{
			this.sdxAx14GX = value;
		}
		
		internal bool isSdxAx14JX()
		{
			return this.sdxAx14JX;
		}
		
		internal  void setSdxAx14JX(bool value)
		{
			this.sdxAx14JX = value;
		}
		
		internal bool isSdxAx14HX()
		{
			return this.sdxAx14HX;
		}
		
		internal  void setSdxAx14HX(bool value)
		{
			this.sdxAx14HX = value;
		}
		
		internal bool isSdxMdc14()
		{
			return this.sdxMdc14;
		}
		
		internal  void setSdxMdc14(bool value)
		{
			this.sdxMdc14 = value;
		}
		
		internal bool isProcOrp()
		{
			return this.procOrp;
		}
		
		internal  void setProcOrp(bool value)
		{
			this.procOrp = value;
		}
		
		internal bool isProcAx14PBX()
		{
			return this.procAx14PBX;
		}
		
		internal  void setProcAx14PBX(bool value)
		{
			this.procAx14PBX = value;
		}
		
		internal bool isProcAx14PCX()
		{
			return this.procAx14PCX;
		}
		
		internal  void setProcAx14PCX(bool value)
		{
			this.procAx14PCX = value;
		}
		
		internal bool isProcAx14PDX()
		{
			return this.procAx14PDX;
		}
		
		internal  void setProcAx14PDX(bool value)
		{
			this.procAx14PDX = value;
		}
		
		internal bool isProcAx14PEX()
		{
			return this.procAx14PEX;
		}
		
		internal  void setProcAx14PEX(bool value)
		{
			this.procAx14PEX = value;
		}
		
		internal bool isProcAx14PFX()
		{
			return this.procAx14PFX;
		}
		
		internal  void setProcAx14PFX(bool value)
		{
			this.procAx14PFX = value;
		}
		
		internal bool isProcAx14PGX()
		{
			return this.procAx14PGX;
		}
		
		internal  void setProcAx14PGX(bool value)
		{
			this.procAx14PGX = value;
		}
		
		internal bool isProcAx14PHX()
		{
			return this.procAx14PHX;
		}
		
		internal  void setProcAx14PHX(bool value)
		{
			this.procAx14PHX = value;
		}
		
		internal bool isProcAx14PJX()
		{
			return this.procAx14PJX;
		}
		
		internal  void setProcAx14PJX(bool value)
		{
			this.procAx14PJX = value;
		}
		
		internal bool isProcAx99PCX()
		{
			return this.procAx99PCX;
		}
		
		internal  void setProcAx99PCX(bool value)
		{
			this.procAx99PCX = value;
		}
		
		internal bool isProcAx99PDX()
		{
			return this.procAx99PDX;
		}
		
		internal  void setProcAx99PDX(bool value)
		{
			this.procAx99PDX = value;
		}
		
		/// <summary>
		/// The num getters return -1 until the matching setNum call has run. This lets a caller
		/// tell an unrecorded position from a recorded one, including 0.
		/// </summary>
		internal sbyte getNumSdxAx14BX()
		{
			return this.numSdxAx14BX;
		}
		
		internal sbyte getNumSdxAx14EX()
		{
			return this.numSdxAx14EX;
		}
		
		internal sbyte getNumSdxAx14KX()
		{
			return this.numSdxAx14KX;
		}
		
		internal sbyte getNumSdxAx14CX_1()
		{
			return this.numSdxAx14CX_1;
		}
		
		internal sbyte getNumSdxAx14CX_2()
		{
			return this.numSdxAx14CX_2;
		}
		
		internal sbyte getNumSdxAx14DX()
		{
			return this.numSdxAx14DX;
		}
		
		internal sbyte getNumSdxAx14FX()
		{
			return this.numSdxAx14FX;
		}
		/// <summary>
		/// The false values equal the C# field defaults. The -1 values differ from the default of
		/// 0, and they are what let 0 serve as a real position.
		/// </summary>
		internal MDC14D()
		{
			procAx14PBX = false;
			procAx14PCX = false;
			procAx14PDX = false;
			procAx14PEX = false;
			procAx14PFX = false;
			procAx14PGX = false;
			procAx14PHX = false;
			procAx14PJX = false;
			procOrp = false;
			procAx99PCX = false;
			procAx99PDX = false;
			sdxAx14BX = false;
			sdxAx14CX_1 = false;
			sdxAx14CX_2 = false;
			sdxAx14DX = false;
			sdxAx14EX = false;
			sdxAx14FX = false;
			sdxAx14KX = false;
			sdxAx14GX = false;
			sdxAx14JX = false;
			sdxAx14HX = false;
			sdxMdc14 = false;
			numSdxAx14BX = - 1;
			numSdxAx14CX_1 = - 1;
			numSdxAx14CX_2 = - 1;
			numSdxAx14DX = - 1;
			numSdxAx14EX = - 1;
			numSdxAx14FX = - 1;
			numSdxAx14KX = - 1;
		}
	}
	#endregion
}
