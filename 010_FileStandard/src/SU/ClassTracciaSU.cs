/*
 * Builds a trace from a reader, setting a non-reversing ClassUtility before the base extraction
 * runs with argument 1.
 */
using System;
using System.IO;
using FileStandard.Utility;
using FileStandard.SEGY;

namespace FileStandard.SU
{
    [Serializable]
    public class ClassTracciaSU : ClassTracciaSEGY
    {
        public ClassTracciaSU(BinaryReader reader)
        {
            U = new ClassUtility(false);
            base.Estrai(reader, 1);
        }
    }
}
