/*
 * Holds the per-call state that MDC3.innerProcess fills through initSdx and initProc and then
 * reads. It keeps one bool per checked ax code and, for the two secondary-diagnosis codes, the
 * index of the first matching entry.
 */
using System;
using IKVM.Runtime;

namespace com.drg51.module {
	internal sealed class MDC3D : java.lang.Object {
		/// <summary>
		/// Each of these bools backs exactly one is/set pair below; for example, apt is read by
		/// isSdxAx99BX and apk by isProcAx3PBX.
		/// </summary>
		private bool apk;
		private bool apl;
		private bool apm;
		private bool apn;
		private bool apo;
		private bool app;
		private bool apq;
		private bool apr;
		private bool aps;
		private bool apt;
		private bool apu;
		/// <summary>
		/// Holds the getRealIndex() of the first secondary diagnosis that matched 99BX; it is
		/// meaningful only while isSdxAx99BX() is true.
		/// </summary>
		private byte numSdxAx99BX;
		private byte numSdxAx99CX;
		
		//
		// access method
		//
		public bool isSdxAx99BX() {
			return apt;
		}
		public void setSdxAx99BX(bool b) {
			apt = b;
		}
		public void setNumSdxAx99BX(byte b) {
			numSdxAx99BX = b;
		}
		public byte getNumSdxAx99BX() {
			return numSdxAx99BX;
		}
		public bool isSdxAx99CX() {
			return apu;
		}
		public void setSdxAx99CX(bool b) {
			apu = b;
		}
		public void setNumSdxAx99CX(byte b) {
			numSdxAx99CX = b;
		}
		public byte getNumSdxAx99CX() {
			return numSdxAx99CX;
		}
		
		public bool isProcAx3PBX() {
			return apk;
		}
		public void setProcAx3PBX(bool b) {
			apk = b;
		}
		public bool isProcAx3PCX() {
			return apl;
		}
		public void setProcAx3PCX(bool b) {
			apl = b;
		}
		public bool isProcAx3PDX() {
			return apm;
		}
		public void setProcAx3PDX(bool b) {
			apm = b;
		}
		public bool isProcAx3PEX() {
			return apn;
		}
		public void setProcAx3PEX(bool b) {
			apn = b;
		}
		public bool isProcAx99PBX() {
			return apo;
		}
		public void setProcAx99PBX(bool b) {
			apo = b;
		}
		public bool isProcAx99PCX() {
			return app;
		}
		public void setProcAx99PCX(bool b) {
			app = b;
		}
		public bool isProcAx99PDX() {
			return apq;
		}
		public void setProcAx99PDX(bool b) {
			apq = b;
		}
		public bool isProcAx99PEX() {
			return apr;
		}
		public void setProcAx99PEX(bool b) {
			apr = b;
		}
		public bool isProcAx99PFX() {
			return aps;
		}
		public void setProcAx99PFX(bool b) {
			aps = b;
		}
		
		//
		// constructor
		//
		internal MDC3D() {
			apk = false;
			apl = false;
			apm = false;
			apn = false;
			apo = false;
			app = false;
			apq = false;
			apr = false;
			aps = false;
			apt = false;
			apu = false;
			// unchecked((byte)(-1)) stores 255, which stays in place when no secondary diagnosis
			// matched. The bool fields would already default to false, so the assignments above
			// only make that explicit.
			numSdxAx99BX = unchecked((byte)(-1));
			numSdxAx99CX = unchecked((byte)(-1));
		}
	}
}
