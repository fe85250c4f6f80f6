/*
 * Reads grouping reference data and patient records and writes status values for DRGDAOImpl.
 * manProc, findCombination and PdxMdc query record sources held in fields, passing a HashMap of
 * column filters and a CODE sort order, and copy the returned GenericRecord values into model
 * objects. getAllDRG, updateWarn and updateErr take a JDBC connection from ServiceLocator for
 * Constant.CURRENTDB and close it in a finally block. Every method catches exceptions and logs
 * them, so callers see null, a partly built value or 0 rather than an exception.
 */
using System;

using java.util;
using java.sql;

using com.drg5.model;
using com.drg5.model.util;
using com.drg51.constant;
using com.drg51.util;

using gov.brivavik.tools.data;

using StringBuffer = java.lang.StringBuffer;
using Condition = com.drg51.util.Condition;

namespace com.drg51.dao {

	public partial class DRGDAOImpl: java.lang.Object, DRGDAO
	{
		
		/*
		 * (non-Javadoc)
		 * @see com.drg51.dao.DRGDAO#manProc(java.lang.String)
		 */
		public virtual ManProcM manProc(String proc) {
		    // Stays null when no record matches or the lookup throws before a ManProcM is built.
		    ManProcM result = null;
		    
		    try{
			    HashMap	map		= new HashMap();
			    map.put("CODE", proc);
			    List	list	= c51proc.getRecords(map, new SortOrdering("CODE"));
			    
			    // Each record replaces result, so when several records come back the last one in
			    // CODE order is returned.
			    for(int i = 0; i < list.size(); i++){
			        GenericRecord record = (GenericRecord)list.get(i);
			        // Null or empty columns become "", so the first-character reads below fall
			        // back to a space; for example SITE " A " gives 'A' and a null SITE gives ' '.
			        String orp = (!Condition.isEmpty(record.stringValueForKey("ORP")) ? record.stringValueForKey("ORP") : "").Trim();
			        String site = (!Condition.isEmpty(record.stringValueForKey("SITE")) ? record.stringValueForKey("SITE") : "").Trim();
			        String sexValue = (!Condition.isEmpty(record.stringValueForKey("SEX")) ? record.stringValueForKey("SEX") : "").Trim();
			   
			        result = new ManProcM();
			        result.setCode( record.stringValueForKey("CODE") );
			        result.setOrp( !Condition.isEmpty(orp) ? orp[0] : ' ' );
			        result.setSite( !Condition.isEmpty(site) ? site[0] : ' ' );
			        result.setProcGr( record.intValueForKey("PROCGR") );
			        result.setSex( !Condition.isEmpty(sexValue) ? sexValue[0] : ' ' );
			        result.setPcPart( record.intValueForKey("PCPART") );
			        result.setExtLv( record.intValueForKey("EXTLEV") );
			    }
				map.clear();
				list.clear();
		    }catch(Exception e){
		    	// The failure is logged and swallowed, and whatever result holds at this point is
		    	// returned.
		    	log.error("Exception : ",e);
		    }
		    
		    return result;
		}

		/*
		 * (non-Javadoc)
		 * @see com.drg51.dao.DRGDAO#getAllDRG()
		 */
		public virtual Vector getAllDRG() {
			// Remains null if no connection is obtained or a failure occurs before rows are read;
			// after that it holds the rows read so far.
			Vector vector = null;
			
			ServiceLocator 	svc 		= ServiceLocator.getInstance();
			Connection		connection	= null;
			StringBuffer	insertSQL	= new StringBuffer();
			
			insertSQL.append("SELECT IPACC,DOB, SEX, ADM_W, DATEADM, DATEDSC, TIMEADM, TIMEDSC, DISCHT, DISCHS, ADMWT \n");
			insertSQL.append("FROM CHIIPD1 \n");
			try
			{
				connection = svc.getConnection(Constant.CURRENTDB);
				if(connection != null){
					connection.getAutoCommit();
					PreparedStatement 	ps 	= connection.prepareStatement(insertSQL.toString());
					ResultSet			rs	= ps.executeQuery();
					if(rs != null){
						vector = new Vector();			//vector초기화 
						// Each CHIIPD1 row becomes one DRGM added to the vector.
						while(rs.next()){
							DRGM 			drgm	= new DRGM();
							
							drgm.setDob(rs.getDate("DOB"));
							drgm.setSex(rs.getByte("SEX"));
							drgm.setAdmW(rs.getString("ADM_W"));
							drgm.setDateAdm(rs.getDate("DATEADM"));
							drgm.setDateDsc(rs.getDate("DATEDSC"));
							drgm.setTimeAdm(rs.getString("TIMEADM"));
							drgm.setTimeDsc(rs.getString("TIMEDSC"));
							drgm.setDischT(rs.getString("DISCHT"));
							drgm.setDischS(rs.getString("DISCHS"));
							drgm.setPdx(rs.getString("PDX"));
							
							// Only the code is set here; PdxMdc is the method that fills the
							// remaining ManPdxM fields.
							ManPdxM 		manPdxM = new ManPdxM();
							manPdxM.setCode( drgm.getPdx() );
							drgm.setManPdx( manPdxM );
							
							int				procCounter	= 0;
							StringBuffer	select2SQL	= new StringBuffer();
							
							select2SQL.append("SELECT CODE,CLASS,SUBCLASS,AVAILABLE \n");
							select2SQL.append("FROM DXOP \n");
							select2SQL.append("WHERE IPACC=? \n");
							
							PreparedStatement	ps2	= connection.prepareStatement(select2SQL.toString());
							ResultSet 			rs2	= ps2.executeQuery();
							if(rs2 != null){
								while(rs2.next());
							}

							// Counts the non-empty columns among SDX1 to SDX12.
							for(int j = 1; j <= 12; j++){
								if(!Condition.isEmpty(rs.getString("SDX"+j))){
									procCounter++;
								}
							}
							if(procCounter > 0){
								// Takes as many columns as were counted, starting at SDX1, then
								// sorts them; for example SDX1 "B" and SDX2 "A" with the rest
								// empty give a count of 2 and the array ["A","B"].
								String [] sdxArray = new String[procCounter];
								for(int j = 0; j < procCounter; j++){
									sdxArray[j] = rs.getString("SDX"+(j+1));
								}
								Arrays.sort(sdxArray);
								drgm.setSdxArray(sdxArray);
							}
							
							int procArray = 0;
							// The same count, copy and sort is done for PROC1 to PROC20, producing
							// the procedure array.
							for(int j = 1; j <= 20; j++){
								if(!Condition.isEmpty(rs.getString("PROC"+j))){
									procArray++;
								}
							}
							if(procArray > 0){
								String [] procsArray = new String[procArray];
								for(int j = 0; j < procArray; j++){
									procsArray[j] = rs.getString("PROC"+(j+1));
								}
								Arrays.sort(procsArray);
								drgm.setProcArray(procsArray);
							}
							vector.addElement(drgm);
						}
					}
					rs.close();

				}
			}catch(Exception e){
				log.error("Exception : ",e);
			}finally{
			
				try {
					// The connection is closed whether or not the query succeeded, and a failure
					// to close is logged separately.
					if(connection != null)connection.close();
				} catch (SQLException e) {
	    			log.error("Exception : ",e);
				}
			}
			return vector;
		}

		/*
		 * (non-Javadoc)
		 * @see com.drg51.dao.DRGDAO#updateWarn(java.lang.String)
		 */
		public virtual int updateWarn(String warn) {
			ServiceLocator 	svc 		= ServiceLocator.getInstance();
			Connection		connection	= null;
			StringBuffer	updateSQL	= new StringBuffer();
			// Stays 0 when no connection is obtained or the update fails; otherwise it holds the
			// row count from executeUpdate.
			int				result		= 0;
			
			updateSQL.append("UPDATE SAMDAT \n");
			// The statement has one parameter, the new WARN value, bound at index 1 below.
			updateSQL.append("SET WARN = ? \n");

			try
			{
				connection = svc.getConnection(Constant.CURRENTDB);
				if(connection != null){
					connection.getAutoCommit();
					
					PreparedStatement 	ps 	= connection.prepareStatement(updateSQL.toString());
					
					ps.setString(1, warn);
					result = ps.executeUpdate();
					ps.close();
				}
			}catch(Exception e){
				log.error("Exception : ",e);
			}finally{
			
				try {
					if(connection != null)connection.close();
				} catch (SQLException e) {
	    			log.error("Exception : ",e);
				}
			}
			return result;
		}

		/*
		 * (non-Javadoc)
		 * @see com.drg51.dao.DRGDAO#updateErr(java.lang.String)
		 */
		public virtual int updateErr(String err) {
			ServiceLocator 	svc 		= ServiceLocator.getInstance();
			Connection		connection	= null;
			StringBuffer	updateSQL	= new StringBuffer();
			// Same flow as updateWarn, but the single parameter sets the ERR column.
			int				result		= 0;

			updateSQL.append("UPDATE SAMDAT \n");
			updateSQL.append("SET ERR = ? \n");

			try
			{
				connection = svc.getConnection(Constant.CURRENTDB);
				if(connection != null){
					connection.getAutoCommit();
					
					PreparedStatement ps = connection.prepareStatement( updateSQL.toString() );

					ps.setString(1, err);
					result = ps.executeUpdate();
					ps.close();
				}
			}catch(Exception e){
				log.error("Exception : ",e);
			}finally{
			
				try {
					if(connection != null)connection.close();
				} catch (SQLException e) {
	    			log.error("Exception : ",e);
				}
			}
			return result;
		}

		/*
		 * (non-Javadoc)
		 * @see com.drg51.dao.DRGDAO#findCombination(java.lang.String, java.lang.String)
		 */
		public virtual String findCombination(String code1, String code2) {
			// Null is returned when neither ordering of the two codes yields a record.
			String result = null;
			
			try{
				HashMap	map	= new HashMap();
				map.put("CODE1", code1);
				map.put("CODE2", code2);
				// The first lookup uses the codes in the order given.
				List list = c51pcom.getRecords( map, new SortOrdering("CODE") );
				
				if(list != null && list.size() > 0){
					// Each record overwrites result, so the last CODE in sort order wins.
					for( int i=0; i<list.size(); i++ ){
	  					GenericRecord record = (GenericRecord)list.get(i);
	  					result = record.stringValueForKey("CODE");
	  				}
				}else{
					// With no match, the same map is reused with the codes swapped, so a call with
					// (A, B) also finds a record stored as (B, A).
					map.put("CODE1", code2);
					map.put("CODE2", code1);
					List reversedList = c51pcom.getRecords( map, new SortOrdering("CODE") );
					if(reversedList != null){
						for( int i=0; i<reversedList.size(); i++ ){
	  						GenericRecord record = (GenericRecord)reversedList.get(i);
	  						result = record.stringValueForKey("CODE");
	  					}
					}
				}
			}catch(Exception e){
				log.error("Exception : ",e);
			}
			return result;
		}

		/*
		 * (non-Javadoc)
		 * @see com.drg51.dao.DRGDAO#PdxMdc(com.drg5.model.DRGM)
		 */
		public virtual DRGM PdxMdc(DRGM drgM) {
			// If the PDX code is not found, manPdx stays null and is still assigned to drgM at the
			// end, replacing any ManPdxM set earlier, such as the code-only one from getAllDRG.
			ManPdxM manPdx = null;
			
			try{
				
				HashMap	map = new HashMap();
				map.put("CODE", drgM.getPdx());
				List list = c51i10.getRecords( map, new SortOrdering("CODE") );
				
				bool skip;
				
				if( list != null && list.size() > 0 ){
				    manPdx = new ManPdxM();
				    
				    manPdx.setCode(drgM.getPdx());
				    
				    // Only the first record is read, even when several are returned.
				    GenericRecord record = (GenericRecord)list.get(0);
				    manPdx.setCode(record.stringValueForKey("CODE"));
				    // Each single-character field takes the first character of the value from
				    // FormatUtil.replaceNull, called with a space as default.
				    manPdx.setSex( FormatUtil.replaceNull(record.stringValueForKey("SEX"), " ")[0] );
				    manPdx.setAccPdx( FormatUtil.replaceNull(record.stringValueForKey("ACCPDX"), " ")[0] );
				    manPdx.setAgedUse( FormatUtil.replaceNull(record.stringValueForKey("AGEDUSE"), " ")[0] );
				    manPdx.setAgedMin(record.intValueForKey("AGEDMIN"));
				    manPdx.setAgeMin(record.intValueForKey("AGEMIN"));
				    manPdx.setAgeMax(record.intValueForKey("AGEMAX"));
				    manPdx.setMainCC(record.stringValueForKey("MAINCC"));
				    manPdx.setCcRow(record.intValueForKey("CCROW"));
				    if(manPdx.getMainCC() == null){
				        manPdx.setMainCC("");
				    }
				    // While skip is true, the MDC and PDC columns of this record are used; the
				    // sex-specific branch below clears it.
				    skip = true;
				    
				    String mdc		= record.stringValueForKey("MDC");
				    String pdc		= record.stringValueForKey("PDC");
				    String trauma	= record.stringValueForKey("TRAUMA");
				    if(mdc == null){
				        mdc = "";
				    }
				    if(pdc == null){
				        pdc = "";
				    }
				    if(trauma == null){
				        trauma = "";
				    }
				    // For MDC values 11, 12 or 13, a c51bmdc record found with the same CODE
				    // filter supplies the MDC and PDC instead, choosing the male or female
				    // columns.
				    if(mdc.Equals("11") || mdc.Equals("12") || mdc.Equals("13") ){
				        if(skip){
				            //BMDC
				            List bmdcTemp = c51bmdc.getRecords( map, new SortOrdering("CODE") );
				            if(bmdcTemp != null && bmdcTemp.size() > 0){
				                GenericRecord temp = (GenericRecord)bmdcTemp.get(0);
				                // The patient's sex is tested against 'M' first, then 'F'; when
				                // neither matches, the record gets the E_UNGROUP_SEX error, DRG
				                // "26509" and setNextRecord(true), and MDC and PDC are left unset.
				                if( Condition.isValidSex( 'M', drgM.getSexNC() ) ){
				                    manPdx.setMdc(temp.stringValueForKey("MDCMALE"));
				                    manPdx.setPdc(temp.stringValueForKey("PDCMALE"));
				                    manPdx.setTrauma(trauma);
				                }else if( Condition.isValidSex( 'F', drgM.getSexNC() ) ){
				                    manPdx.setMdc(temp.stringValueForKey("MDCFEM"));
				                    manPdx.setPdc(temp.stringValueForKey("PDCFEM"));
				                    manPdx.setTrauma(trauma);
				                }else{
				                    //OPTION ERROR
				                    drgM.setErr(Constant.E_UNGROUP_SEX);
				                    drgM.setDrg("26509");
				                    drgM.setNextRecord(true);
				                }
				                // Cleared once any c51bmdc record is found, including the error
				                // case, so the null check below handles unset values.
				                skip = false;
				            }
				        }
				    }
				    
				    if( skip ){
				        manPdx.setMdc(mdc);
				        manPdx.setPdc(pdc);
				        manPdx.setTrauma(trauma);
				    }
				    // When both are still null, for example after the sex error or when both
				    // sex-specific columns are empty, the values from the first record are used.
				    if( manPdx.getMdc() == null && manPdx.getPdc() == null){
				        manPdx.setMdc(mdc);
				        manPdx.setPdc(pdc);
				        manPdx.setTrauma(trauma);
				    }
				    
				    // All AX values for the code are joined with ":"; rows "X" then "Y" give
				    // "X:Y".
				    List listTemp = c51ax.getRecords( map, new SortOrdering("CODE") );
				    
				    for( int i=0; i<listTemp.size(); i++ ){
				        GenericRecord row = (GenericRecord)listTemp.get(i);
				        String ax = row.stringValueForKey("AX");
				        if( manPdx.getAx() == null ){
				            manPdx.setAx(ax);
				        }else{
				            manPdx.setAx(manPdx.getAx()+":"+ax);
				        }
				    }
				    map.clear();
				    listTemp.clear();
				    // Remaining nulls are replaced with "", so later string use of these fields
				    // does not meet null.
				    if(manPdx.getMdc() == null){
				        manPdx.setMdc("");
				    }
				    if(manPdx.getPdc() == null){
				        manPdx.setPdc("");
				    }
				    if(manPdx.getTrauma() == null){
				        manPdx.setTrauma("");
				    }
				    if(manPdx.getAx() == null){
				        manPdx.setAx("");
				    }
				}
				
			}catch(Exception e){
				log.error("Exception : ",e);
			}
			// Set even when the lookup failed, so callers read the outcome from drgM.getManPdx().
			drgM.setManPdx(manPdx);
			
			return drgM;
		}
	}
}
