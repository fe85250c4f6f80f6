/*
 * Assigns a code starting with '03' to a case record. process builds a fresh MDC3D flag set from
 * the secondary diagnoses and procedures, then tries three stages in order. Each stage runs only
 * while no earlier stage has set a rank in drgHierar: the first handles records flagged 99PDX, the
 * second ranks each procedure by its pdc, and the third falls back on the principal diagnosis.
 * When the code is non-empty and the record is not marked as a next record, the record is handed
 * to PCCL. The same DRGM object is changed in place and returned.
 */
using System;
using IKVM.Runtime;

namespace com.drg51.module {
	public class MDC3 : java.lang.Object, MasterModule {
		
		// analysis only for:
		// ManDx.getAx() = '99BX', '99CX'
		//                                                            
		// generate sdx initial condition
		//                                                           
		internal static MDC3D initSdx(com.drg5.model.ManDxM[] manSdxDesc, MDC3D mdc3dIn) {
			// A null or empty list leaves mdc3dIn as it was passed in; the same object is returned
			// either way, so callers may ignore or reassign the result.
			if ((((manSdxDesc != null) && (manSdxDesc.Length > 0)))) {
				for (sbyte i = ((sbyte)0); i < manSdxDesc.Length; i++) {
					// The !isSdxAx99BX() guard keeps only the first match. If the entries at i=2
					// and i=5 both match '99BX', numSdxAx99BX holds the getRealIndex() of the
					// entry at i=2.
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manSdxDesc[i].getAx(), "99BX") && !mdc3dIn.isSdxAx99BX())) {
						mdc3dIn.setSdxAx99BX(true);
						// getRealIndex() is narrowed to byte; innerProcess later passes it to
						// Condition.setSdxUsed to mark that secondary diagnosis as used.
						mdc3dIn.setNumSdxAx99BX(((byte)manSdxDesc[i].getRealIndex()));
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manSdxDesc[i].getAx(), "99CX") && !mdc3dIn.isSdxAx99CX())) {
						mdc3dIn.setSdxAx99CX(true);
						mdc3dIn.setNumSdxAx99CX(((byte)manSdxDesc[i].getRealIndex()));
					}
				}
			}
			
			return mdc3dIn;
		}
		
		// analysis only for:
		// ManProc.getAx() = '3PBX', '3PCX','3PDX','3PEX', '99PBX', '99PCX','99PDX','99PEX','99PFX'
		//                                                            
		// generate proc initial condition
		//                                                           
		internal static MDC3D initProc(com.drg5.model.ManProcM[] manProc, MDC3D mdc3dIn) {
			// Each flag becomes true once any procedure's ax matches its code under
			// Condition.chkAxAndPdc. The ! guards only skip setting a flag that is already true,
			// so the order of procedures does not change the outcome.
			if ((((manProc != null) && (manProc.Length > 0)))) {
				for (sbyte i = ((sbyte)0); i < manProc.Length; i++) {
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manProc[i].getAx(), "3PBX") && !mdc3dIn.isProcAx3PBX())) {
						mdc3dIn.setProcAx3PBX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manProc[i].getAx(), "3PCX") && !mdc3dIn.isProcAx3PCX())) {
						mdc3dIn.setProcAx3PCX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manProc[i].getAx(), "3PDX") && !mdc3dIn.isProcAx3PDX())) {
						mdc3dIn.setProcAx3PDX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manProc[i].getAx(), "3PEX") && !mdc3dIn.isProcAx3PEX())) {
						mdc3dIn.setProcAx3PEX(true);
					}
					// These checks are independent ifs rather than else-ifs, so a single procedure
					// can set more than one flag.
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manProc[i].getAx(), "99PBX") && !mdc3dIn.isProcAx99PBX())) {
						mdc3dIn.setProcAx99PBX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manProc[i].getAx(), "99PCX") && !mdc3dIn.isProcAx99PCX())) {
						mdc3dIn.setProcAx99PCX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manProc[i].getAx(), "99PDX") && !mdc3dIn.isProcAx99PDX())) {
						mdc3dIn.setProcAx99PDX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manProc[i].getAx(), "99PEX") && !mdc3dIn.isProcAx99PEX())) {
						mdc3dIn.setProcAx99PEX(true);
					}
					if ((com.drg5.model.util.Condition.chkAxAndPdc(manProc[i].getAx(), "99PFX") && !mdc3dIn.isProcAx99PFX())) {
						mdc3dIn.setProcAx99PFX(true);
					}
				}
			}
			
			return mdc3dIn;
		}
		
		//
		// process in MDC
		// 
		private static com.drg5.model.DRGM innerProcess(com.drg5.model.DRGM drgM) {
			
			//
			// local variable
			//
			MDC3D drgM3D = new MDC3D();
			// drgHierar stays 0 while no rule has fired; otherwise it holds the rank of the rule
			// that set the code. In the second stage a lower rank replaces a higher one.
			short drgHierar = 0;
			
			//
			// initialize standard condition
			//
			drgM3D = initSdx(drgM.getManSdxDesc(), drgM3D);
			// Both flag passes must finish before the stages below, which read their flags only
			// through drgM3D.
			drgM3D = initProc(drgM.getManProc(), drgM3D);
			
			//
			// first, deal with the case : 'del or end to Treat'
			//
			if (drgM3D.isProcAx99PDX()) {
				if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getAx(), "3BX")) {
					if (drgM3D.isProcAx3PDX()) {
						// drgHierar is still 0 at this point, so every (drgHierar >= n) ||
						// (drgHierar == 0) guard in this stage passes and the branches alone
						// choose the code.
						if ((drgHierar >= 1) || (drgHierar == 0)) {
							drgM.setDc("0322");
							drgHierar = ((short)1);
						}
					}
					else {
						if ((drgHierar >= 2) || (drgHierar == 0)) {
							drgM.setDc("0323");
							drgHierar = ((short)2);
						}
					}
				}
				else {
					// Without an ax match on the principal diagnosis, only a length of stay of 21
					// or more sets a code. For example, getLos() of 20 leaves drgHierar at 0, so
					// control moves on to the procedure stage.
					if (drgM.getLos() >= 21) {
						if (drgM3D.isProcAx99PCX()) {
							if ((drgHierar >= 3) || (drgHierar == 0)) {
								drgM.setDc("0318");
								drgHierar = ((short)3);
							}
						}
						else {
							if ((drgHierar >= 4) || (drgHierar == 0)) {
								drgM.setDc("0319");
								drgHierar = ((short)4);
							}
						}
					}
				}
			}
			
			//
			// second, deal with the case : overlap
			//
			if (((drgHierar == 0)) && ((drgM.getManProc() != null))) {
				// Each procedure may replace the code when the current rank is not better than its
				// own. A 3PR procedure sets 0316 with rank 8; a later 3PA without 3PEX sets 0301
				// because 8 >= 7; a later 3PC (rank 9) is then ignored because 7 >= 9 fails.
				for (short i = ((short)0); i < drgM.getManProc().Length; i++) {
					if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PT")) {
						if ((drgHierar >= 5) || (drgHierar == 0)) {
							drgM.setDc("0320");
							drgHierar = ((short)5);
							// The loop stops as soon as 3PT matches, so no later procedure is
							// looked at.
							break;
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PA")) {
						if (drgM3D.isProcAx3PEX()) {
							if ((drgHierar >= 6) || (drgHierar == 0)) {
								drgM.setDc("0321");
								drgHierar = ((short)6);
							}
						}
						else {
							if ((drgHierar >= 7) || (drgHierar == 0)) {
								drgM.setDc("0301");
								drgHierar = ((short)7);
							}
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PR")) {
						if ((drgHierar >= 8) || (drgHierar == 0)) {
							drgM.setDc("0316");
							drgHierar = ((short)8);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PC")) {
						if ((drgHierar >= 9) || (drgHierar == 0)) {
							drgM.setDc("0303");
							drgHierar = ((short)9);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PQ")) {
						if ((drgHierar >= 10) || (drgHierar == 0)) {
							drgM.setDc("0315");
							drgHierar = ((short)10);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PP")) {
						if ((drgHierar >= 11) || (drgHierar == 0)) {
							drgM.setDc("0314");
							drgHierar = ((short)11);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PD")) {
						if ((drgHierar >= 12) || (drgHierar == 0)) {
							drgM.setDc("0304");
							drgHierar = ((short)12);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PL")) {
						if ((drgHierar >= 13) || (drgHierar == 0)) {
							drgM.setDc("0310");
							drgHierar = ((short)13);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PE")) {
						if ((drgHierar >= 14) || (drgHierar == 0)) {
							drgM.setDc("0305");
							drgHierar = ((short)14);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PJ")) {
						if ((drgHierar >= 15) || (drgHierar == 0)) {
							drgM.setDc("0308");
							drgHierar = ((short)16);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PN")) {
						if ((drgHierar >= 17) || (drgHierar == 0)) {
							drgM.setDc("0313");
							drgHierar = ((short)17);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PB")) {
						if ((drgHierar >= 18) || (drgHierar == 0)) {
							drgM.setDc("0302");
							drgHierar = ((short)18);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PH")) {
						if ((drgHierar >= 19) || (drgHierar == 0)) {
							drgM.setDc("0307");
							drgHierar = ((short)19);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PG")) {
						if ((drgHierar >= 20) || (drgHierar == 0)) {
							drgM.setDc("0306");
							drgHierar = ((short)20);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PK")) {
						if ((drgHierar >= 21) || (drgHierar == 0)) {
							drgM.setDc("0309");
							drgHierar = ((short)21);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PS")) {
						if ((drgHierar >= 22) || (drgHierar == 0)) {
							drgM.setDc("0317");
							drgHierar = ((short)22);
						}
					}
					else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "3PM")) {
						if ((drgHierar >= 23) || (drgHierar == 0)) {
							drgM.setDc("0311");
							drgHierar = ((short)23);
						}
					}
					else {
						com.drg5.model.Result26 result26;
						// Procedures matching none of the listed pdc codes go to
						// Condition.calProc26 with the current rank, the value 23 and the current
						// code. Its result replaces both the code and drgHierar, and later
						// procedures in the loop compare against that.
						result26 = com.drg5.model.util.Condition.calProc26(drgM.getManProc()[i], ((byte)drgHierar), 23, drgM.getDc());
						drgM.setDc(result26.getCurDC());
						drgHierar = ((short)result26.getCurHierar());
					}
				}
			}
			
			//
			// third: basic
			//
			if (drgHierar == 0) {
				
				// Reached only while drgHierar is still 0. The principal diagnosis pdc picks the
				// code, and only the '3A' and '3H' branches also consult the flags from initSdx
				// and initProc.
				if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "3A")) {
					
					// Branches are tried from most conditions to fewest. With 99BX and 99CX
					// secondaries plus 99PEX and 99PFX procedures, the result is 0358, even though
					// the 0359 and 0360 tests would also pass.
					if (drgM3D.isSdxAx99BX() && drgM3D.isSdxAx99CX() && drgM3D.isProcAx99PEX() && drgM3D.isProcAx99PFX()) {
						drgM.setDc("0358");
						// The indices recorded by initSdx tell setSdxUsed which secondary
						// diagnoses to mark. They are read only when their flag is true, so the
						// 255 default from MDC3D never reaches this call.
						drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), ((byte)drgM3D.getNumSdxAx99BX()), ((byte)drgM3D.getNumSdxAx99CX())));
					}
					else if (drgM3D.isSdxAx99CX() && drgM3D.isProcAx99PFX()) {
						drgM.setDc("0359");
						drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), ((byte)drgM3D.getNumSdxAx99CX())));
					}
					else if (drgM3D.isSdxAx99BX() && drgM3D.isProcAx99PEX()) {
						drgM.setDc("0360");
						drgM.setManSdxUsed(com.drg5.model.util.Condition.setSdxUsed(drgM.getManSdx(), ((byte)drgM3D.getNumSdxAx99BX())));
					}
					else if (drgM3D.isProcAx3PCX()) {
						drgM.setDc("0361");
					}
					else if (drgM3D.isProcAx99PBX()) {
						drgM.setDc("0362");
					}
					else {
						drgM.setDc("0350");
					}
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "3B")) {
					drgM.setDc("0351");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "3C")) {
					drgM.setDc("0352");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "3D")) {
					drgM.setDc("0353");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "3E")) {
					drgM.setDc("0354");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "3F")) {
					drgM.setDc("0355");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "3G")) {
					drgM.setDc("0356");
				}
				else if (com.drg5.model.util.Condition.chkAxAndPdc(drgM.getManPdx().getPdc(), "3H")) {
					if (drgM3D.isProcAx3PBX()) {
						drgM.setDc("0312");
					}
					else {
						drgM.setDc("0357");
					}
				}
				else {
					// When no pdc matches, setDrg is called instead of setDc, so this branch
					// leaves the code field untouched.
					drgM.setDrg("26509");
				}
			}
			
			//
			// further: PCCL
			//
			if (!com.drg5.model.util.Condition.isEmpty(drgM.getDc()) && !drgM.isNextRecord()) {
				// A new PCCL is created on each call and receives the same drgM. Its return value
				// is ignored, so only changes PCCL makes to drgM itself carry through.
				MasterModule PCCL_process = new PCCL();
				PCCL_process.process(drgM);
			}
			return drgM;
			}
		
		
		/// <summary>
		/// MasterModule entry point; it returns the same drgM instance it was given, as changed by
		/// innerProcess.
		/// </summary>
		public virtual com.drg5.model.DRGM process(com.drg5.model.DRGM drgM) {
			return innerProcess(drgM);
		}
	}
}
