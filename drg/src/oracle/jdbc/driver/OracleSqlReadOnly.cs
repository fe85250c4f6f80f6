/*
 * Builds two static lookup tables for a state machine that reads SQL text one character at a time.
 * TRANSITION[state][c] gives the next state and ACTION[state][c] the action to take, for states 0
 * to 104 and character codes 0 to 127. The base states skip quoted strings, quoted names and
 * comments while reading the first word. Prefix states such as B_EGIN or SE_LECT match leading
 * keywords in either case and report the statement kind. Once the kind is known, the K_ states
 * still skip literals and comments, track parameters and look for WHERE, ORDER BY and FOR UPDATE.
 * The static constructor fills every row once, and many rows share one array instance, so a write
 * into one row can show up in others.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using ikvm.@internal;
using ikvm.runtime;
using java.lang;

namespace oracle.jdbc.driver {
    /// <summary>
    /// Holds no instance state; everything it provides is the two static tables and the constants
    /// that index them.
    /// </summary>
    [Modifiers(Modifiers.Super)]
    [SourceFile("OracleSql.java")]
    internal sealed class OracleSqlReadOnly : java.lang.Object {
        /// <summary>
        /// State numbers index the first dimension of both tables. BASE is where scanning starts.
        /// BASE_1 and BASE_2 follow a lone column 47 or 45, in case a comment starts there.
        /// </summary>
        private const int BASE = 0;

        private const int BASE_1 = 1;

        private const int BASE_2 = 2;

        /// <summary>
        /// B_STRING and B_NAME run until their closing column, 39 or 34. B_C_COMMENT and
        /// B_C_COMMENT_1 run until 42 is followed by 47. B_COMMENT runs until column 10.
        /// </summary>
        private const int B_STRING = 3;

        private const int B_NAME = 4;

        private const int B_C_COMMENT = 5;

        private const int B_C_COMMENT_1 = 6;

        private const int B_COMMENT = 7;

        /// <summary>
        /// PARAMETER keeps taking identifier columns. TOKEN is a word that matched no keyword; its
        /// row is the template that most other rows are copied from.
        /// </summary>
        private const int PARAMETER = 8;

        private const int TOKEN = 9;

        /// <summary>
        /// A prefix state puts an underscore after the letters already read, so B_EGIN means B has
        /// matched. A name ending in an underscore means the whole word has been read, and its
        /// action row reports the statement kind.
        /// </summary>
        private const int B_EGIN = 10;

        private const int BE_GIN = 11;

        private const int BEG_IN = 12;

        private const int BEGI_N = 13;

        private const int BEGIN_ = 14;

        private const int C_ALL = 15;

        private const int CA_LL = 16;

        private const int CAL_L = 17;

        private const int CALL_ = 18;

        /// <summary>
        /// D_Eetc and DE_etc cover the start shared by DECLARE and DELETE; from DE_etc the next
        /// letter picks DEC_LARE or DEL_ETE.
        /// </summary>
        private const int D_Eetc = 19;

        private const int DE_etc = 20;

        private const int DEC_LARE = 21;

        private const int DECL_ARE = 22;

        private const int DECLA_RE = 23;

        private const int DECLAR_E = 24;

        private const int DECLARE_ = 25;

        private const int DEL_ETE = 26;

        private const int DELE_TE = 27;

        private const int DELET_E = 28;

        private const int DELETE_ = 29;

        private const int I_NSERT = 30;

        private const int IN_SERT = 31;

        private const int INS_ERT = 32;

        private const int INSE_RT = 33;

        private const int INSER_T = 34;

        private const int INSERT_ = 35;

        private const int S_ELECT = 36;

        private const int SE_LECT = 37;

        private const int SEL_ECT = 38;

        private const int SELE_CT = 39;

        private const int SELEC_T = 40;

        private const int SELECT_ = 41;

        private const int U_PDATE = 42;

        private const int UP_DATE = 43;

        private const int UPD_ATE = 44;

        private const int UPDA_TE = 45;

        private const int UPDAT_E = 46;

        private const int UPDATE_ = 47;

        private const int M_ERGE = 48;

        private const int ME_RGE = 49;

        private const int MER_GE = 50;

        private const int MERG_E = 51;

        private const int MERGE_ = 52;

        private const int W_ITH = 53;

        private const int WI_TH = 54;

        private const int WIT_H = 55;

        private const int WITH_ = 56;

        /// <summary>
        /// KNOW_KIND is the general state once the kind is decided, and identifier columns stay in
        /// it. KNOW_KIND_1 and KNOW_KIND_2 follow columns 47 and 45 in case a comment starts.
        /// </summary>
        private const int KNOW_KIND = 57;

        private const int KNOW_KIND_1 = 58;

        private const int KNOW_KIND_2 = 59;

        /// <summary>
        /// K_STRING and K_NAME return to KNOW_KIND on their closing column. The K_ comment states
        /// return to TOKEN_KK.
        /// </summary>
        private const int K_STRING = 60;

        private const int K_NAME = 61;

        private const int K_C_COMMENT = 62;

        private const int K_C_COMMENT_1 = 63;

        private const int K_COMMENT = 64;

        private const int K_PARAMETER = 65;

        /// <summary>
        /// TOKEN_KK follows whitespace or column 61 in a statement of known kind; its W, O and F
        /// columns start the WHERE, ORDER BY and FOR UPDATE chains.
        /// </summary>
        private const int TOKEN_KK = 66;

        private const int W_HERE = 67;

        private const int WH_ERE = 68;

        private const int WHE_RE = 69;

        private const int WHER_E = 70;

        private const int WHERE_ = 71;

        /// <summary>
        /// ORDER__BY is reached after ORDER, and ORDER_xBY after the gap before BY. The _CC_ states
        /// handle a block comment in that gap and the _C_ states a line comment; the FOR UPDATE
        /// states below follow the same pattern.
        /// </summary>
        private const int O_RDER_BY = 72;

        private const int OR_DER_BY = 73;

        private const int ORD_ER_BY = 74;

        private const int ORDE_R_BY = 75;

        private const int ORDER__BY = 76;

        private const int ORDER_xBY = 77;

        private const int ORDER_B_Y = 78;

        private const int ORDER_BY_ = 79;

        private const int ORDER_xBY_CC_1 = 80;

        private const int ORDER_xBY_CC_2 = 81;

        private const int ORDER_xBY_CC_3 = 82;

        private const int ORDER_xBY_C_1 = 83;

        private const int ORDER_xBY_C_2 = 84;

        private const int F_OR_UPDATE = 84;

        private const int FO_R_UPDATE = 85;

        private const int FOR__UPDATE = 86;

        private const int FOR_xUPDATE = 87;

        private const int FOR_U_PDATE = 88;

        private const int FOR_UP_DATE = 89;

        private const int FOR_UPD_ATE = 90;

        private const int FOR_UPDA_TE = 91;

        private const int FOR_UPDAT_E = 92;

        private const int FOR_UPDATE_ = 93;

        private const int FOR_xUPDATE_CC_1 = 94;

        private const int FOR_xUPDATE_CC_2 = 95;

        private const int FOR_xUPDATE_CC_3 = 96;

        private const int FOR_xUPDATE_C_1 = 97;

        private const int FOR_xUPDATE_C_2 = 98;

        /// <summary>
        /// B_N_tick and K_N_tick follow a column 78 or 110. A column 39 next opens an N-prefixed
        /// literal, B_NCHAR or K_NCHAR.
        /// </summary>
        private const int B_N_tick = 99;

        private const int B_NCHAR = 100;

        private const int K_N_tick = 101;

        private const int K_NCHAR = 102;

        private const int K_NCHAR_tick = 103;

        /// <summary>
        /// SKIP_PARAMETER_WHITESPACE follows column 58 in a statement of known kind and loops on
        /// columns 32, 9, 10 and 13 before the parameter name.
        /// </summary>
        private const int SKIP_PARAMETER_WHITESPACE = 104;

        /// <summary>
        /// Equals the number of rows allocated in both tables, so valid states run from 0 to 104.
        /// </summary>
        private const int LAST_STATE = 105;

        /// <summary>
        /// Each row has 128 columns. Several states hold the same array object, so writing one cell
        /// changes every state that shares that row.
        /// </summary>
        [Modifiers(Modifiers.Static | Modifiers.Final)]
        internal static int[][] TRANSITION;

        /// <summary>
        /// Action codes stored in ACTION; 0 means nothing is reported for that character.
        /// </summary>
        internal const int NO_ACTION = 0;

        /// <summary>
        /// The kind actions, 1 to 5, fire on the first column that ends a leading word.
        /// WHERE_ACTION through FOR_UPDATE_ACTION fire the same way after those clause words.
        /// </summary>
        internal const int DML_ACTION = 1;

        internal const int PLSQL_ACTION = 2;

        internal const int CALL_ACTION = 3;

        internal const int SELECT_ACTION = 4;

        internal const int OTHER_ACTION = 5;

        internal const int WHERE_ACTION = 6;

        internal const int ORDER_ACTION = 7;

        internal const int ORDER_BY_ACTION = 8;

        internal const int FOR_ACTION = 9;

        internal const int FOR_UPDATE_ACTION = 10;

        /// <summary>
        /// QUESTION_ACTION is set at column 63 in rows 0-2, 57-59, 66 and 87. A character that
        /// keeps a named parameter going gets PARAMETER_ACTION, and the one that ends it gets
        /// END_PARAMETER_ACTION.
        /// </summary>
        internal const int QUESTION_ACTION = 11;

        internal const int PARAMETER_ACTION = 12;

        internal const int END_PARAMETER_ACTION = 13;

        internal const int START_NCHAR_LITERAL_ACTION = 14;

        internal const int END_NCHAR_LITERAL_ACTION = 15;

        /// <summary>
        /// Looked up with the same state and column as TRANSITION. Rows are shared between states
        /// in the same way.
        /// </summary>
        [Modifiers(Modifiers.Static | Modifiers.Final)]
        internal static int[][] ACTION;

        /// <summary>
        /// cMax is the highest character code covered. cMaxLength, one more, is the length of every
        /// row.
        /// </summary>
        internal const int cMax = 127;

        private const int cMaxLength = 128;

        [MethodImpl(MethodImplOptions.NoInlining)]
        [SpecialName]
        public static void ebp() { }

        /// <summary>
        /// Returns a new array as long as a, in which every element equal to b becomes c and the
        /// rest are copied unchanged; a is not modified. For example, {9, 57, 9} with b = 9 and c =
        /// 8 gives {8, 57, 8}.
        /// </summary>
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        [LineNumberTable(new byte[] { 166, 246, 136, 135, 132, 100, 134, 228, 57, 230, 74 })]
        private static int[] copyReplacing(int[] a, int b, int c) {
            int[] array = new int[a.Length];
            int num = 0;
            while (true) {
                if (num >= array.Length) {
                    break;
                }

                int num2 = a[num];
                if (num2 == b) {
                    array[num] = c;
                } else {
                    array[num] = num2;
                }

                num++;
            }

            return array;
        }

        /// <summary>
        /// Returns a fresh copy of a, so later writes to the copy leave the source row untouched.
        /// This is the difference between a row built with copy and a row that shares an instance.
        /// </summary>
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        [LineNumberTable(new byte[] { 166, 227, 136, 139 })]
        private static int[] copy(int[] a) {
            int[] array = new int[a.Length];
            ByteCodeHelper.arraycopy_primitive_4(a, 0, array, 0, a.Length);
            return array;
        }

        /// <summary>
        /// Returns an array of length a with every element set to b. It serves states that stay put
        /// on nearly every column; the exit columns are overwritten afterwards.
        /// </summary>
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        [LineNumberTable(new byte[] { 166, 236, 135, 102, 36, 166 })]
        private static int[] newArray(int a, int b) {
            int[] array = new int[a];
            int num = 0;
            while (true) {
                if (num >= a) {
                    break;
                }

                array[num] = b;
                num++;
            }

            return array;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(1722)]
        internal OracleSqlReadOnly() { }

        /// <summary>
        /// Fills the tables in dependency order: template rows first, then every TRANSITION row,
        /// then the ACTION rows, some of which are computed from finished TRANSITION rows. Rows are
        /// shared and derived from one another, so moving a statement changes which rows see a
        /// later write.
        /// </summary>
        [LineNumberTable(new byte[] {
            166, 202, 236, 84, 236, 110, 255, 162, 158, 101, 138, 102, 102, 102, 102, 102, 102, 102, 102, 102, 102, 102,
            102, 102, 102, 102, 102, 102, 166, 135, 102, 102, 102, 102, 102, 134, 107, 102, 102, 102, 102, 166, 104,
            109, 107, 109, 107, 114, 107, 110, 109, 116, 108, 114, 107, 114, 107, 114, 107, 107, 114, 107, 112, 105,
            110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 105,
            110, 109, 109, 110, 109, 109, 110, 109, 109, 105,
            110, 109, 109, 110, 109, 109, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 105,
            110, 109, 109, 110, 109, 109, 110, 109, 109, 105,
            110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 105,
            110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 105,
            110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 105,
            110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 105,
            110, 109, 109, 110, 109, 109, 110, 109, 109, 105, 105,
            110, 109, 110, 109, 116, 109, 116, 109, 109, 116, 109, 116, 109, 116, 109, 114, 114, 109, 109, 109, 237, 69, 104, 170,
            109, 109, 109, 109, 141, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 137,
            109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 115, 109, 141, 115, 109, 110, 109,
            116, 109, 116, 141, 109, 110, 109, 116, 173, 109, 109, 110, 109, 109, 137,
            109, 109, 110, 109, 109, 110, 109, 109, 115, 109, 141, 115, 109, 110, 109, 116, 109, 116, 141, 109, 110,
            109, 116, 173, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 110, 109, 109, 137,
            109, 109, 109, 109, 110, 109, 116, 141, 116, 141, 141, 137, 135, 140, 106, 109, 137, 231, 60, 232, 70,
            140, 106, 111, 137, 231, 60, 232, 70, 105, 134, 137, 106, 104, 6, 200, 107, 107, 107, 139, 139, 106,
            104, 6, 232, 69, 107, 107, 108, 172, 105, 135, 108, 134,
            105, 105, 105, 105, 105, 105, 105, 105, 105,
            106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106,
            106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106,
            106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106, 106,
            138, 138, 106, 106, 106, 106, 138, 106, 106, 106, 106, 138, 106, 106, 138, 106, 106, 106, 106, 138, 106,
            106, 138, 106, 106, 106, 106, 106, 106, 138, 106, 106, 106, 106, 138
        })]
        static OracleSqlReadOnly() {
            TRANSITION = new int[105][];
            ACTION = new int[105][];
            // Template row, also used for TOKEN. Digits, letters and columns 35, 36, 64 and 95
            // stay in TOKEN (9). Columns 34, 39, 45, 47 and 58 lead to B_NAME, B_STRING, BASE_2,
            // BASE_1 and PARAMETER. Every other column goes to KNOW_KIND (57), which ends the
            // leading word.
            int[] array = new int[128]
            {
                57, 57, 57, 57, 57, 57, 57, 57, 57, 57,
                57, 57, 57, 57, 57, 57, 57, 57, 57, 57,
                57, 57, 57, 57, 57, 57, 57, 57, 57, 57,
                57, 57, 57, 57, 4, 9, 9, 57, 57, 3,
                57, 57, 57, 57, 57, 2, 57, 1, 9, 9,
                9, 9, 9, 9, 9, 9, 9, 9, 8, 57,
                57, 57, 57, 57, 9, 9, 9, 9, 9, 9,
                9, 9, 9, 9, 9, 9, 9, 9, 9, 9,
                9, 9, 9, 9, 9, 9, 9, 9, 9, 9,
                9, 57, 57, 57, 57, 9, 57, 9, 9, 9,
                9, 9, 9, 9, 9, 9, 9, 9, 9, 9,
                9, 9, 9, 9, 9, 9, 9, 9, 9, 9,
                9, 9, 9, 57, 57, 57, 57, 57
            };
            // BASE row: columns that would settle the kind stay in BASE instead, so leading
            // whitespace is skipped. Each keyword's first letter, in both cases, starts its chain,
            // e.g. column 83 or 115 goes to S_ELECT (36). Other letters still go to TOKEN.
            int[] array2 = copyReplacing(array, 57, 0);
            array2[66] = 10;
            array2[98] = 10;
            array2[67] = 15;
            array2[99] = 15;
            array2[68] = 19;
            array2[100] = 19;
            array2[73] = 30;
            array2[105] = 30;
            array2[78] = 99;
            array2[110] = 99;
            array2[83] = 36;
            array2[115] = 36;
            array2[85] = 42;
            array2[117] = 42;
            array2[109] = 48;
            array2[77] = 48;
            array2[87] = 53;
            array2[119] = 53;
            // Row for a completed keyword. Identifier columns still go to TOKEN, so SELECTED is
            // not taken as SELECT. Quotes, comment starters, column 58 and column 32 move straight
            // into the known-kind states.
            int[] array3 = copy(array);
            array3[34] = 61;
            array3[39] = 60;
            array3[45] = 59;
            array3[47] = 58;
            array3[58] = 104;
            array3[32] = 66;
            // KNOW_KIND row: array3 with every TOKEN target changed to KNOW_KIND, so later words
            // are passed over. Columns 32, 9, 10, 13 and 61 then lead to TOKEN_KK, where clause
            // keywords are looked for.
            int[] array4 = copyReplacing(array3, 9, 57);
            array4[32] = 66;
            array4[9] = 66;
            array4[10] = 66;
            array4[13] = 66;
            array4[61] = 66;
            TRANSITION[0] = array2;
            // BASE_1 and BASE_2 act as BASE, except that column 42 after 47 opens a block comment
            // and a second 45 opens a line comment.
            TRANSITION[1] = copy(array2);
            TRANSITION[1][42] = 5;
            TRANSITION[2] = copy(array2);
            TRANSITION[2][45] = 7;
            // Inside a string, only column 39 leaves, back to BASE. A doubled quote re-enters at
            // once, because BASE[39] is B_STRING (3).
            TRANSITION[3] = newArray(128, 3);
            TRANSITION[3][39] = 0;
            // After a leading N, column 39 opens an N-literal; any other column acts as in the
            // template, so N followed by A (65) goes to TOKEN.
            TRANSITION[99] = copy(array);
            TRANSITION[99][39] = 100;
            TRANSITION[100] = newArray(128, 100);
            TRANSITION[100][39] = 0;
            TRANSITION[4] = newArray(128, 4);
            TRANSITION[4][34] = 0;
            // In a block comment, column 42 moves to B_C_COMMENT_1. That state stays put on more
            // 42s, returns to BASE on 47 and falls back to B_C_COMMENT on anything else.
            TRANSITION[5] = newArray(128, 5);
            TRANSITION[5][42] = 6;
            TRANSITION[6] = newArray(128, 5);
            TRANSITION[6][42] = 6;
            TRANSITION[6][47] = 0;
            TRANSITION[7] = newArray(128, 7);
            TRANSITION[7][10] = 0;
            // Identifier columns stay in PARAMETER, and the rest follow the template, so a space
            // (template value 57) ends the parameter in KNOW_KIND.
            TRANSITION[8] = copyReplacing(array, 9, 8);
            TRANSITION[9] = array;
            // Each prefix row is the template with one letter pair, upper and lower case 32 apart,
            // leading to the next state. For B then X, column 88 stays TOKEN, so the word is
            // ordinary.
            TRANSITION[10] = copy(array);
            TRANSITION[10][69] = 11;
            TRANSITION[10][101] = 11;
            TRANSITION[11] = copy(array);
            TRANSITION[11][71] = 12;
            TRANSITION[11][103] = 12;
            TRANSITION[12] = copy(array);
            TRANSITION[12][73] = 13;
            TRANSITION[12][105] = 13;
            TRANSITION[13] = copy(array);
            TRANSITION[13][78] = 14;
            TRANSITION[13][110] = 14;
            // The completed rows for BEGIN, CALL, DECLARE, DELETE, INSERT, SELECT, UPDATE, MERGE
            // and WITH are all this one array3 instance.
            TRANSITION[14] = array3;
            TRANSITION[15] = copy(array);
            TRANSITION[15][65] = 16;
            TRANSITION[15][97] = 16;
            TRANSITION[16] = copy(array);
            TRANSITION[16][76] = 17;
            TRANSITION[16][108] = 17;
            TRANSITION[17] = copy(array);
            TRANSITION[17][76] = 18;
            TRANSITION[17][108] = 18;
            TRANSITION[18] = array3;
            TRANSITION[19] = copy(array);
            TRANSITION[19][69] = 20;
            TRANSITION[19][101] = 20;
            // From DE_etc, column 67 or 99 continues DECLARE and column 76 or 108 continues
            // DELETE.
            TRANSITION[20] = copy(array);
            TRANSITION[20][67] = 21;
            TRANSITION[20][99] = 21;
            TRANSITION[20][76] = 26;
            TRANSITION[20][108] = 26;
            TRANSITION[21] = copy(array);
            TRANSITION[21][76] = 22;
            TRANSITION[21][108] = 22;
            TRANSITION[22] = copy(array);
            TRANSITION[22][65] = 23;
            TRANSITION[22][97] = 23;
            TRANSITION[23] = copy(array);
            TRANSITION[23][82] = 24;
            TRANSITION[23][114] = 24;
            TRANSITION[24] = copy(array);
            TRANSITION[24][69] = 25;
            TRANSITION[24][101] = 25;
            TRANSITION[25] = array3;
            TRANSITION[26] = copy(array);
            TRANSITION[26][69] = 27;
            TRANSITION[26][101] = 27;
            TRANSITION[27] = copy(array);
            TRANSITION[27][84] = 28;
            TRANSITION[27][116] = 28;
            TRANSITION[28] = copy(array);
            TRANSITION[28][69] = 29;
            TRANSITION[28][101] = 29;
            TRANSITION[29] = array3;
            TRANSITION[30] = copy(array);
            TRANSITION[30][78] = 31;
            TRANSITION[30][110] = 31;
            TRANSITION[31] = copy(array);
            TRANSITION[31][83] = 32;
            TRANSITION[31][115] = 32;
            TRANSITION[32] = copy(array);
            TRANSITION[32][69] = 33;
            TRANSITION[32][101] = 33;
            TRANSITION[33] = copy(array);
            TRANSITION[33][82] = 34;
            TRANSITION[33][114] = 34;
            TRANSITION[34] = copy(array);
            TRANSITION[34][84] = 35;
            TRANSITION[34][116] = 35;
            TRANSITION[35] = array3;
            TRANSITION[36] = copy(array);
            TRANSITION[36][69] = 37;
            TRANSITION[36][101] = 37;
            TRANSITION[37] = copy(array);
            TRANSITION[37][76] = 38;
            TRANSITION[37][108] = 38;
            TRANSITION[38] = copy(array);
            TRANSITION[38][69] = 39;
            TRANSITION[38][101] = 39;
            TRANSITION[39] = copy(array);
            TRANSITION[39][67] = 40;
            TRANSITION[39][99] = 40;
            TRANSITION[40] = copy(array);
            TRANSITION[40][84] = 41;
            TRANSITION[40][116] = 41;
            TRANSITION[41] = array3;
            TRANSITION[42] = copy(array);
            TRANSITION[42][80] = 43;
            TRANSITION[42][112] = 43;
            TRANSITION[43] = copy(array);
            TRANSITION[43][68] = 44;
            TRANSITION[43][100] = 44;
            TRANSITION[44] = copy(array);
            TRANSITION[44][65] = 45;
            TRANSITION[44][97] = 45;
            TRANSITION[45] = copy(array);
            TRANSITION[45][84] = 46;
            TRANSITION[45][116] = 46;
            TRANSITION[46] = copy(array);
            TRANSITION[46][69] = 47;
            TRANSITION[46][101] = 47;
            TRANSITION[47] = array3;
            TRANSITION[48] = copy(array);
            TRANSITION[48][69] = 49;
            TRANSITION[48][101] = 49;
            TRANSITION[49] = copy(array);
            TRANSITION[49][82] = 50;
            TRANSITION[49][114] = 50;
            TRANSITION[50] = copy(array);
            TRANSITION[50][71] = 51;
            TRANSITION[50][103] = 51;
            TRANSITION[51] = copy(array);
            TRANSITION[51][69] = 52;
            TRANSITION[51][101] = 52;
            TRANSITION[52] = array3;
            TRANSITION[53] = copy(array);
            TRANSITION[53][73] = 54;
            TRANSITION[53][105] = 54;
            TRANSITION[54] = copy(array);
            TRANSITION[54][84] = 55;
            TRANSITION[54][116] = 55;
            TRANSITION[55] = copy(array);
            TRANSITION[55][72] = 56;
            TRANSITION[55][104] = 56;
            TRANSITION[56] = array3;
            // KNOW_KIND holds array4 itself, the same instance later assigned to WHERE_, ORDER_BY_
            // and FOR_UPDATE_.
            TRANSITION[57] = array4;
            // Known-kind counterparts of BASE_1 and BASE_2: a following 42 or 45 opens a comment,
            // and anything else acts as KNOW_KIND.
            TRANSITION[58] = copy(array4);
            TRANSITION[58][42] = 62;
            TRANSITION[59] = copy(array4);
            TRANSITION[59][45] = 64;
            // These comment states exit to TOKEN_KK rather than KNOW_KIND, so a clause word right
            // after a comment is still matched.
            TRANSITION[62] = newArray(128, 62);
            TRANSITION[62][42] = 63;
            TRANSITION[63] = newArray(128, 62);
            TRANSITION[63][42] = 63;
            TRANSITION[63][47] = 66;
            TRANSITION[64] = newArray(128, 64);
            TRANSITION[64][10] = 66;
            TRANSITION[61] = newArray(128, 61);
            TRANSITION[61][34] = 57;
            TRANSITION[60] = newArray(128, 60);
            TRANSITION[60][39] = 57;
            // Two separate calls, so the whitespace loops added to row 104 do not reach row 65.
            // Both send identifier columns to K_PARAMETER.
            TRANSITION[65] = copyReplacing(array3, 9, 65);
            TRANSITION[104] = copyReplacing(array3, 9, 65);
            TRANSITION[104][32] = 104;
            TRANSITION[104][10] = 104;
            TRANSITION[104][13] = 104;
            TRANSITION[104][9] = 104;
            // array5 is TOKEN_KK's own copy. It stays put on whitespace and column 61, starts
            // WHERE on column 87 or 119, and starts ORDER on 79 or 111.
            int[] array5 = copy(array4);
            TRANSITION[66] = array5;
            TRANSITION[66][32] = 66;
            TRANSITION[66][9] = 66;
            TRANSITION[66][10] = 66;
            TRANSITION[66][13] = 66;
            TRANSITION[66][61] = 66;
            TRANSITION[66][87] = 67;
            TRANSITION[66][119] = 67;
            TRANSITION[67] = copy(array4);
            TRANSITION[67][72] = 68;
            TRANSITION[67][104] = 68;
            TRANSITION[68] = copy(array4);
            TRANSITION[68][69] = 69;
            TRANSITION[68][101] = 69;
            TRANSITION[69] = copy(array4);
            TRANSITION[69][82] = 70;
            TRANSITION[69][114] = 70;
            TRANSITION[70] = copy(array4);
            TRANSITION[70][69] = 71;
            TRANSITION[70][101] = 71;
            TRANSITION[71] = array4;
            TRANSITION[66][79] = 72;
            TRANSITION[66][111] = 72;
            TRANSITION[72] = copy(array4);
            TRANSITION[72][82] = 73;
            TRANSITION[72][114] = 73;
            TRANSITION[73] = copy(array4);
            TRANSITION[73][68] = 74;
            TRANSITION[73][100] = 74;
            TRANSITION[74] = copy(array4);
            TRANSITION[74][69] = 75;
            TRANSITION[74][101] = 75;
            TRANSITION[75] = copy(array4);
            TRANSITION[75][82] = 76;
            TRANSITION[75][114] = 76;
            // The row after ORDER is TOKEN_KK's row as it stands at this point, with each TOKEN_KK
            // target turned into ORDER_xBY (77). Columns 47 and 45 lead into the ORDER BY comment
            // states. The F and N entries are added to row 66 only later, so they are absent here.
            int[] array6 = copyReplacing(array5, 66, 77);
            array6[47] = 80;
            array6[45] = 83;
            TRANSITION[76] = array6;
            int[] array7 = copyReplacing(array5, 66, 77);
            array7[47] = 80;
            TRANSITION[77] = array7;
            // Block comment between ORDER and BY: 42 leads to 81, which waits for 42 and then 47
            // to return to ORDER_xBY.
            TRANSITION[80] = copy(array4);
            TRANSITION[80][42] = 81;
            TRANSITION[81] = newArray(128, 81);
            TRANSITION[81][42] = 82;
            TRANSITION[82] = newArray(128, 81);
            TRANSITION[82][47] = 77;
            TRANSITION[77][45] = 83;
            TRANSITION[83] = copy(array4);
            TRANSITION[83][45] = 84;
            TRANSITION[84] = newArray(128, 84);
            TRANSITION[84][10] = 77;
            // B or b after the gap goes to ORDER_B_Y, then Y or y goes to ORDER_BY_, whose row is
            // the shared array4.
            TRANSITION[77][66] = 78;
            TRANSITION[77][98] = 78;
            TRANSITION[78] = copy(array4);
            TRANSITION[78][89] = 79;
            TRANSITION[78][121] = 79;
            TRANSITION[79] = array4;
            // Column 70 or 102 in TOKEN_KK leads to state 84. Row 84 gets a fresh copy of array4,
            // whose column 79 or 111 leads to FO_R_UPDATE (85).
            TRANSITION[66][70] = 84;
            TRANSITION[66][102] = 84;
            TRANSITION[84] = copy(array4);
            TRANSITION[84][79] = 85;
            TRANSITION[84][111] = 85;
            TRANSITION[85] = copy(array4);
            TRANSITION[85][82] = 86;
            TRANSITION[85][114] = 86;
            // The rows after FOR mirror ORDER BY: whitespace goes to FOR_xUPDATE (87), and columns
            // 47 and 45 lead to the FOR comment states. These copies include row 66's F entries
            // but not its N entries.
            int[] array8 = copyReplacing(array5, 66, 87);
            array8[47] = 94;
            array8[45] = 97;
            TRANSITION[86] = array8;
            int[] array9 = copyReplacing(array5, 66, 87);
            array9[47] = 94;
            TRANSITION[87] = array9;
            TRANSITION[94] = copy(array4);
            TRANSITION[94][42] = 95;
            TRANSITION[95] = newArray(128, 95);
            TRANSITION[95][42] = 96;
            TRANSITION[96] = newArray(128, 95);
            TRANSITION[96][47] = 87;
            TRANSITION[87][45] = 97;
            TRANSITION[97] = copy(array4);
            TRANSITION[97][45] = 98;
            TRANSITION[98] = newArray(128, 98);
            TRANSITION[98][10] = 87;
            TRANSITION[87][85] = 88;
            TRANSITION[87][117] = 88;
            // The UPDATE letters after FOR follow the same prefix pattern, ending in the shared
            // array4.
            TRANSITION[88] = copy(array4);
            TRANSITION[88][80] = 89;
            TRANSITION[88][112] = 89;
            TRANSITION[89] = copy(array4);
            TRANSITION[89][68] = 90;
            TRANSITION[89][100] = 90;
            TRANSITION[90] = copy(array4);
            TRANSITION[90][65] = 91;
            TRANSITION[90][97] = 91;
            TRANSITION[91] = copy(array4);
            TRANSITION[91][84] = 92;
            TRANSITION[91][116] = 92;
            TRANSITION[92] = copy(array4);
            TRANSITION[92][69] = 93;
            TRANSITION[92][101] = 93;
            TRANSITION[93] = array4;
            // N or n in KNOW_KIND and TOKEN_KK leads to K_N_tick. Row 57 is array4, so this write
            // also reaches WHERE_, ORDER_BY_ and FOR_UPDATE_. Rows copied from array4 earlier do
            // not get it.
            TRANSITION[57][78] = 101;
            TRANSITION[57][110] = 101;
            TRANSITION[66][78] = 101;
            TRANSITION[66][110] = 101;
            // Column 39 opens K_NCHAR, where the next 39 moves to K_NCHAR_tick. There another 39
            // re-enters the literal as a doubled quote, and anything else lands in TOKEN_KK.
            TRANSITION[101] = copy(array4);
            TRANSITION[101][39] = 102;
            TRANSITION[102] = newArray(128, 102);
            TRANSITION[102][39] = 103;
            TRANSITION[103] = newArray(128, 66);
            TRANSITION[103][39] = 102;
            // array10 is the all-NO_ACTION row; array11 adds QUESTION_ACTION at column 63.
            int[] array10 = newArray(128, 0);
            int[] array11 = copy(array10);
            array11[63] = 11;
            // Derived from the finished PARAMETER row, so it must run after TRANSITION[8] is set.
            // For column 65, TRANSITION[8][65] is 8, giving PARAMETER_ACTION (12). For column 32
            // it is 57, giving END_PARAMETER_ACTION (13).
            int[] array12 = new int[128];
            int num = 0;
            while (true) {
                if (num >= array12.Length) {
                    break;
                }

                if (TRANSITION[8][num] == 8) {
                    array12[num] = 12;
                } else {
                    array12[num] = 13;
                }

                num++;
            }

            // Same derivation for K_PARAMETER, which needs TRANSITION[65] set above.
            int[] array13 = new int[128];
            int num2 = 0;
            while (true) {
                if (num2 >= array13.Length) {
                    break;
                }

                if (TRANSITION[65][num2] == 65) {
                    array13[num2] = 12;
                } else {
                    array13[num2] = 13;
                }

                num2++;
            }

            // TRANSITION[65][32] is 66, so array13 holds END_PARAMETER_ACTION at column 32.
            // Clearing that cell means a space after the colon gives no action in
            // SKIP_PARAMETER_WHITESPACE.
            int[] array14 = copy(array13);
            array14[32] = 0;
            // Sets PLSQL_ACTION on every column that array3 does not send to TOKEN, i.e. on the
            // character that ends a complete keyword. After BEGIN, column 32 maps to 66 and gets
            // 2; column 88 maps to 9 and gets 0.
            int[] array15 = copy(array10);
            int num3 = 0;
            while (true) {
                if (num3 >= array15.Length) {
                    break;
                }

                if (array3[num3] != 9) {
                    array15[num3] = 2;
                }

                num3++;
            }

            // Same trigger columns, different codes: CALL_ACTION, DML_ACTION, SELECT_ACTION,
            // OTHER_ACTION and ORDER_ACTION.
            int[] array16 = copyReplacing(array15, 2, 3);
            int[] array17 = copyReplacing(array15, 2, 1);
            int[] array18 = copyReplacing(array15, 2, 4);
            int[] array19 = copyReplacing(array15, 2, 5);
            int[] array20 = copyReplacing(array15, 2, 7);
            int num4 = 0;
            while (true) {
                if (num4 >= array20.Length) {
                    break;
                }

                if (array20[num4] == 5) {
                    array20[num4] = 0;
                }

                num4++;
            }

            // ORDER_BY_ACTION, WHERE_ACTION, FOR_ACTION and FOR_UPDATE_ACTION on those same
            // trigger columns.
            int[] array21 = copyReplacing(array20, 7, 8);
            int[] array22 = copyReplacing(array20, 7, 6);
            int[] array23 = copyReplacing(array20, 7, 9);
            int[] array24 = copyReplacing(array20, 7, 10);
            // array25 reports START_NCHAR_LITERAL_ACTION only at column 39. array26 reports
            // END_NCHAR_LITERAL_ACTION at every column except 39.
            int[] array25 = copy(array10);
            array25[39] = 14;
            int[] array26 = copyReplacing(array10, 0, 15);
            array26[39] = 0;
            // Base states report only column 63. Strings, names and comments report nothing.
            ACTION[0] = array11;
            ACTION[1] = array11;
            ACTION[2] = array11;
            ACTION[3] = array10;
            ACTION[4] = array10;
            ACTION[5] = array10;
            ACTION[6] = array10;
            ACTION[7] = array10;
            ACTION[8] = array12;
            ACTION[104] = array14;
            ACTION[99] = array25;
            ACTION[100] = array26;
            // A partial keyword cut short, such as B then E then a space, gets OTHER_ACTION:
            // ACTION[11][32] is array19[32], which is 5.
            ACTION[9] = array19;
            ACTION[10] = array19;
            ACTION[11] = array19;
            ACTION[12] = array19;
            ACTION[13] = array19;
            // BEGIN and DECLARE map to PLSQL_ACTION, CALL to CALL_ACTION, DELETE, INSERT, UPDATE
            // and MERGE to DML_ACTION, and SELECT and WITH to SELECT_ACTION.
            ACTION[14] = array15;
            ACTION[15] = array19;
            ACTION[16] = array19;
            ACTION[17] = array19;
            ACTION[18] = array16;
            ACTION[19] = array19;
            ACTION[20] = array19;
            ACTION[21] = array19;
            ACTION[22] = array19;
            ACTION[23] = array19;
            ACTION[24] = array19;
            ACTION[25] = array15;
            ACTION[26] = array19;
            ACTION[27] = array19;
            ACTION[28] = array19;
            ACTION[29] = array17;
            ACTION[30] = array19;
            ACTION[31] = array19;
            ACTION[32] = array19;
            ACTION[33] = array19;
            ACTION[34] = array19;
            ACTION[35] = array17;
            ACTION[36] = array19;
            ACTION[37] = array19;
            ACTION[38] = array19;
            ACTION[39] = array19;
            ACTION[40] = array19;
            // In SELECT_, column 32 gives array18[32] = 4 (SELECT_ACTION), while TRANSITION moves
            // to TOKEN_KK.
            ACTION[41] = array18;
            ACTION[42] = array19;
            ACTION[43] = array19;
            ACTION[44] = array19;
            ACTION[45] = array19;
            ACTION[46] = array19;
            ACTION[47] = array17;
            ACTION[48] = array19;
            ACTION[49] = array19;
            ACTION[50] = array19;
            ACTION[51] = array19;
            ACTION[52] = array17;
            ACTION[53] = array19;
            ACTION[54] = array19;
            ACTION[55] = array19;
            ACTION[56] = array18;
            // In states of known kind, only KNOW_KIND, its lookahead states, TOKEN_KK and
            // FOR_xUPDATE report column 63.
            ACTION[57] = array11;
            ACTION[58] = array11;
            ACTION[59] = array11;
            ACTION[60] = array10;
            ACTION[61] = array10;
            ACTION[62] = array10;
            ACTION[63] = array10;
            ACTION[64] = array10;
            ACTION[65] = array13;
            ACTION[101] = array25;
            ACTION[102] = array10;
            ACTION[103] = array26;
            ACTION[66] = array11;
            ACTION[67] = array10;
            ACTION[68] = array10;
            ACTION[69] = array10;
            ACTION[70] = array10;
            // Clause chains stay silent until their last state, whose row fires on the first
            // column that ends the word.
            ACTION[71] = array22;
            ACTION[72] = array10;
            ACTION[73] = array10;
            ACTION[74] = array10;
            ACTION[75] = array10;
            // ORDER_ACTION fires once ORDER is complete, and ORDER_BY_ACTION once BY is.
            ACTION[76] = array20;
            ACTION[77] = array10;
            ACTION[78] = array10;
            ACTION[79] = array21;
            ACTION[80] = array10;
            ACTION[81] = array10;
            ACTION[82] = array10;
            ACTION[83] = array10;
            ACTION[84] = array10;
            ACTION[84] = array10;
            ACTION[85] = array10;
            ACTION[86] = array23;
            ACTION[87] = array11;
            ACTION[88] = array10;
            ACTION[89] = array10;
            ACTION[90] = array10;
            ACTION[91] = array10;
            ACTION[92] = array10;
            ACTION[93] = array24;
            ACTION[94] = array10;
            ACTION[95] = array10;
            ACTION[96] = array10;
            ACTION[97] = array10;
            ACTION[98] = array10;
        }
    }
}
