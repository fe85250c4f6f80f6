// Stand-in for ExpTreeLib.CProcDataObject (builds the Windows shell's "Shell IDList Array" drag
// data in the ExpTreeLib library, not to be had as a package). Off Windows items have no shell ID
// lists, so there is none to build: the program then drags the files' paths alone.
using System.Collections;
using System.IO;

namespace ExpTreeLib
{
    public class CProcDataObject
    {
        /// <summary>No shell ID list exists off Windows; gives Nothing, which the callers test for.</summary>
        public static MemoryStream MakeShellIDArray(ArrayList CSIList)
        {
            return null;
        }
    }
}
