/*
 * Gives callers one shared entry point for DRG lookups and calculations served by the DRGDAO that
 * DRGDAOFactory.getDRGDAO returns. getInstance creates the instance lazily. The data methods ask
 * the factory for a DAO on every call instead of caching one, forward their arguments unchanged
 * and return the DAO's answer. When the factory returns null they do not throw: object lookups
 * give null, the two-argument and code checks give false, adjRw gives 0, and the two DRGM methods
 * return the record they were given. getCCL is the one method that does more than forward, picking
 * a single character out of a string matrix.
 */
namespace com.drg51.@delegate
{
    public class BusinessDelegate : global::java.lang.Object
    {
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 158, 134
        })]
        private BusinessDelegate()
        {
        }

        /// <summary>
        /// Holds the single shared instance. It stays null until the first getInstance call, and
        /// the private constructor leaves getInstance as the only place that creates one.
        /// </summary>
        private static global::com.drg51.@delegate.BusinessDelegate businessDelegate = null;

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 163, 103, 170
        })]
        public static global::com.drg51.@delegate.BusinessDelegate getInstance()
        {
            // Creates the instance on first use. Later calls return that same object, so all
            // callers share one delegate, which carries no other state.
            if (object.ReferenceEquals(businessDelegate, null))
            {
                businessDelegate = new global::com.drg51.@delegate.BusinessDelegate();
            }
            return businessDelegate;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 171, 98, 134, 99, 168
        })]
        public virtual global::com.drg5.model.ManPdxM getManPdxM(global::System.String pdx)
        {
            global::com.drg5.model.ManPdxM manPdxM = null;
            // The DAO is looked up afresh on every call, so a change in what the factory returns
            // takes effect on the next call.
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            // With no DAO the result keeps its initial null, which callers see the same way as a
            // lookup that found nothing.
            if (object.ReferenceEquals(someDAO, null)) { }
            else
            {
                manPdxM = someDAO.manPdx(pdx);
            }
            return manPdxM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 182, 98, 134, 99, 168
        })]
        public virtual global::com.drg5.model.ManProcM manProc(global::System.String proc)
        {
            global::com.drg5.model.ManProcM manProcM = null;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (object.ReferenceEquals(someDAO, null)) { }
            else
            {
                manProcM = someDAO.manProc(proc);
            }
            return manProcM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.Signature("()Ljava/util/Vector<Lcom/drg5/model/DRGM;>;")]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            1, 98, 134, 99, 167
        })]
        public virtual global::java.util.Vector getAllDRG()
        {
            // Callers get null if no DAO is available. Otherwise the DAO's Vector is passed
            // straight back.
            global::java.util.Vector vector = null;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (object.ReferenceEquals(someDAO, null)) { }
            else
            {
                vector = someDAO.getAllDRG();
            }
            return vector;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 121, 132, 98, 134, 99, 169
        })]
        public virtual global::com.drg5.model.ManPdxM getPdxMDC(global::System.String pdx, global::System.Byte sex)
        {
            // The sex byte is widened to an int and narrowed back before the call. The round trip
            // keeps every Byte value from 0 to 255 unchanged, so 2 stays 2.
            global::System.Int32 sexByte = sex;
            global::com.drg5.model.ManPdxM manPdxM = null;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (object.ReferenceEquals(someDAO, null)) { }
            else
            {
                manPdxM = someDAO.PdxMdc(pdx, (global::System.Byte)sexByte);
            }
            return manPdxM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            47, 134, 99, 169
        })]
        public virtual global::com.drg5.model.DRGM getPdxMDC(global::com.drg5.model.DRGM drgM)
        {
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (!object.ReferenceEquals(someDAO, null))
            {
                // The DAO's returned record replaces the caller's reference. Without a DAO the
                // same record comes back untouched, so the return value alone does not show which
                // case happened.
                drgM = someDAO.PdxMdc(drgM);
            }
            return drgM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            57, 98, 134, 99, 169
        })]
        public virtual global::System.String findCombination(global::System.String code1, global::System.String code2)
        {
            global::System.String results = null;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (!object.ReferenceEquals(someDAO, null))
            {
                // The two codes are passed in the order given. The result is null when no DAO is
                // available.
                results = someDAO.findCombination(code1, code2);
            }
            return results;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            68, 98, 134, 99, 168
        })]
        public virtual global::com.drg5.model.ManSdxM getManSdxM(global::System.String sdx)
        {
            global::com.drg5.model.ManSdxM manSdxM = null;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (object.ReferenceEquals(someDAO, null)) { }
            else
            {
                manSdxM = someDAO.manSdx(sdx);
            }
            return manSdxM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            79, 103, 134, 99, 170
        })]
        public virtual global::com.drg5.model.ManSdxM[] getSdxMDC(global::System.String[] sdx, global::System.String mdc, global::System.String pdc)
        {
            // default makes the array result null, not an empty array, when no DAO is available.
            global::com.drg5.model.ManSdxM[] manSdxM = default;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (object.ReferenceEquals(someDAO, null)) { }
            else
            {
                manSdxM = someDAO.SdxMdc(sdx, mdc, pdc);
            }
            return manSdxM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            90, 103, 134, 99, 170
        })]
        public virtual global::com.drg5.model.ManProcM[] getProcMDC(global::System.String[] proc, global::System.String mdc, global::System.String pdxPdc)
        {
            // This array overload passes the whole procedure array, mdc and pdxPdc through to the
            // DAO's array form of ProcMdc and returns the array it gets back.
            global::com.drg5.model.ManProcM[] manProcM = default;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (object.ReferenceEquals(someDAO, null)) { }
            else
            {
                manProcM = someDAO.ProcMdc(proc, mdc, pdxPdc);
            }
            return manProcM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            101, 98, 134, 99, 170
        })]
        public virtual global::com.drg5.model.ManProcM getProcMDC(global::System.String proc, global::System.String mdc, global::System.String pdxPdc)
        {
            // This single-code overload of getProcMDC has the same null fallback when there is no
            // DAO.
            global::com.drg5.model.ManProcM manProcM = null;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (object.ReferenceEquals(someDAO, null)) { }
            else
            {
                manProcM = someDAO.ProcMdc(proc, mdc, pdxPdc);
            }
            return manProcM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            112, 98, 134, 99, 169
        })]
        public virtual global::System.String manDa(global::System.String pdx, global::System.String sdx)
        {
            global::System.String results = null;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (!object.ReferenceEquals(someDAO, null))
            {
                // pdx and sdx are passed to the DAO in that order. The result is null without a
                // DAO.
                results = someDAO.manDa(pdx, sdx);
            }
            return results;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            123, 102, 103, 130, 99, 103, 104, 211
        })]
        public virtual global::System.String getCCL(global::System.Int32 dcCol, global::System.Int32 ccRow)
        {
            // The CCL matrix is read from the DAO on each call. results stays null unless a DAO
            // exists, it returns a non-null matrix and the requested row exists.
            global::com.drg51.dao.DRGDAO daoInstance = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            global::System.String results = null;
            if (!object.ReferenceEquals(daoInstance, null))
            {
                global::System.String[] tmpArrCCL = daoInstance.getCCLMatrix();
                // ccRow is 1-based, so a matrix of 5 rows accepts ccRow values 1 to 5. A larger
                // ccRow yields null rather than an index error.
                if (!object.ReferenceEquals(tmpArrCCL, null) && tmpArrCCL.Length >= ccRow)
                {
                    // Both indexes are 1-based. For example, ccRow 2 and dcCol 3 return the third
                    // character of the second matrix string, as a one-character string.
                    results = global::java.lang.String.valueOf(
                        global::java.lang.String.instancehelper_charAt(tmpArrCCL[ccRow - 1], dcCol - 1));
                }
            }
            return results;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 74, 98, 134, 99, 168
        })]
        public virtual global::System.String getDcCol(global::System.String dc)
        {
            global::System.String out_x = null;
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (object.ReferenceEquals(someDAO, null)) { }
            else
            {
                out_x = someDAO.getDcCol(dc);
            }
            return out_x;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 85, 102, 130, 99, 169
        })]
        public virtual global::System.Boolean inExclusionList(global::System.String mainCC, global::System.String pdx)
        {
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            // The DAO's boolean is held as 1 or 0 and turned back into a boolean on return.
            // Without a DAO the answer is false.
            global::System.Int32 inclusionC10 = 0;
            if (!object.ReferenceEquals(someDAO, null))
            {
                inclusionC10 = someDAO.inExclusionList(mainCC, pdx) ? 1 : 0;
            }
            return inclusionC10 != 0;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 96, 134, 99, 169
        })]
        public virtual global::com.drg5.model.DRGM readRw(global::com.drg5.model.DRGM drgM)
        {
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (!object.ReferenceEquals(someDAO, null))
            {
                // This follows the same contract as getPdxMDC(DRGM): the DAO's returned record
                // replaces the argument, and without a DAO the argument comes back as is.
                drgM = someDAO.readRw(drgM);
            }
            return drgM;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 106, 102, 134, 99, 172
        })]
        public virtual global::System.Double adjRw(global::System.String caseAdj, global::System.String dcType, global::System.Double losOt)
        {
            // Zero is the result when no DAO is available, so a caller cannot tell a missing DAO
            // from a real result of 0.
            global::System.Double out_x = 0f;
            global::com.drg51.dao.DRGDAO Dao = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            if (!object.ReferenceEquals(Dao, null))
            {
                // caseAdj, dcType and losOt are passed straight through. The casts do not change
                // their values.
                out_x = (global::System.Double)Dao.adjRw(caseAdj, dcType, (global::System.Double)losOt);
            }
            return out_x;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 117, 102, 98, 99, 136
        })]
        public virtual global::System.Boolean isC50I10(global::System.String code)
        {
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            global::System.Int32 out_x = 0;
            if (!object.ReferenceEquals(someDAO, null))
            {
                // Forwards to the DAO's isC51I10 check. The result is false when no DAO is
                // available.
                out_x = someDAO.isC51I10(code) ? 1 : 0;
            }
            return out_x != 0;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 126, 102, 98, 99, 136
        })]
        public virtual global::System.Boolean isProc(global::System.String code)
        {
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
            global::System.Int32 out_x = 0;
            if (!object.ReferenceEquals(someDAO, null))
            {
                // The result is false when no DAO is available; otherwise it is the DAO's verdict
                // for the code.
                out_x = someDAO.isProc(code) ? 1 : 0;
            }
            return out_x != 0;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            160, 135, 230, 79
        })]
        public virtual void getAll()
        {
            global::com.drg51.dao.DRGDAO someDAO = global::com.drg51.dao.DRGDAOFactory.getDRGDAO();
        }
    }
}
