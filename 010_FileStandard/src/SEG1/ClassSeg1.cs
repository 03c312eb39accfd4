using System;
using System.Collections.Generic;
using System.IO;
using FileStandard.SEG2;

namespace FileStandard.SEG1
{
    /// <summary>
    /// Reader of the BISON-2 .dat recorder files. Their layout is not documented in this project,
    /// so the import reports that the format can't be read.
    /// </summary>
    [Serializable]
    public class ClassSeg1
    {
        public List<ClassTracciaSeg2> Tracce = new List<ClassTracciaSeg2>();

        public void Estrai(string fileName)
        {
            throw new NotSupportedException("Formato BISON-2 non supportato: " + Path.GetFileName(fileName));
        }
    }
}
