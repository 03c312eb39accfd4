using System;
using System.Collections.Generic;
using System.IO;

namespace FileStandard.SU
{
    /// <summary>
    /// A Seismic Unix file: SEG-Y traces (240-byte header and float samples) one after the other,
    /// with no file header.
    /// </summary>
    [Serializable]
    public class ClassSU
    {
        public List<ClassTracciaSU> Tracce = new List<ClassTracciaSU>();

        public ClassSU(string fileName)
        {
            using (BinaryReader reader = new BinaryReader(File.OpenRead(fileName)))
            {
                if (reader.BaseStream.Length < 240)
                    throw new InvalidDataException("File SU non valido: " + Path.GetFileName(fileName));
                while (reader.BaseStream.Position < reader.BaseStream.Length)
                    Tracce.Add(new ClassTracciaSU(reader));
            }
        }
    }
}
